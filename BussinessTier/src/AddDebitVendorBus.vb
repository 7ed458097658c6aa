' Loads AddDebitVendor records through stored procedures and returns them as entity lists, a
' Hashtable keyed by ID, or DataTables. It also passes inserts, updates, saves, deletes and status
' changes to AddDebitVendorDataAccess. Every method is Shared and follows the same steps: set the
' procedure name, build either an entity (for GetAction) or an ArrayList of SqlParamValueEntity
' (for GetActionByAr), call the data access class, then read only the first table of the returned
' DataSet. The Shared fields strQuery and objAddDebitVendor are overwritten on each call and carry
' nothing from one call to the next. isExist is built on GetListHash, and
' GetNewNumberAddDebitVendor works out the next four-digit number from the last one stored for a
' month, year and store.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class AddDebitVendorBus

#Region "Attributes"

    ''' <summary>
    ''' Scratch entity used by GetItemByKey and UpdateStatus to carry the ID (and the status) into
    ''' GetAction. Each of those calls replaces it, so after a call it only holds that call's input.
    ''' </summary>
    Private Shared objAddDebitVendor As AddDebitVendorEntity
    ''' <summary>
    ''' Procedure name shared by every method. Each method assigns it before the call that uses it,
    ''' so its earlier value never matters.
    ''' </summary>
    Private Shared strQuery As String = String.Empty

#End Region
#Region "Methods"

    ''' <summary>
    ''' 取得資料表所有資料AddDebitVendor資料集合
    ''' </summary>
    ''' <returns>ArrayList</returns>
    ''' <remarks></remarks>
    Public Shared Function GetListArr() As ArrayList
        Dim ar As New ArrayList
        strQuery = "Account_GetAddDebitVendor"
        ' Passing Nothing calls the procedure without any entity values. A Nothing DataSet gives
        ' an empty list, but a DataSet with no tables would make Tables(0) throw.
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction(strQuery, Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AddDebitVendorEntity(dr)
                ar.Add(temp)
            Next
        End If
        Return ar
    End Function

    ''' <summary>
    ''' lấy datatable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        strQuery = "Account_GetAddDebitVendor"
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction(strQuery, Nothing)
        ' Checking both for Nothing and for a table count means this method returns an empty
        ' DataTable instead of throwing when no table comes back.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' Gives the first table a fixed name, whatever name the DataSet had assigned to it.
            dt.TableName = "AddDebitVendor"
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim hasList As New Hashtable
        strQuery = "Account_GetAddDebitVendor"
        ' The procedure name is passed as a literal here, so the value just assigned to strQuery
        ' is not the one used.
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction("Account_GetAddDebitVendor", Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AddDebitVendorEntity(dr)
                ' Entries are keyed by entity ID. Hashtable.Add throws ArgumentException when two
                ' rows share an ID, so the procedure must return distinct IDs.
                hasList.Add(temp.ID, temp)
            Next
        End If
        Return hasList
    End Function

    ''' <summary>
    ''' lấy tất cả đã active
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetArrListActive() As ArrayList
        Dim ar As New ArrayList
        ' Same row-to-entity mapping as GetListArr, but it calls the procedure for active records.
        strQuery = "Account_GetListAddDebitVendorActive"
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction(strQuery, Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AddDebitVendorEntity(dr)
                ar.Add(temp)
            Next
        End If
        Return ar
    End Function

    ''' <summary>
    ''' tìm kiếm theo tháng năm
    ''' </summary>
    ''' <param name="month">tháng</param>
    ''' <param name="year">năm</param>
    ''' <returns>ArrayList</returns>
    ''' <remarks></remarks>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim ar As New ArrayList
        strQuery = "Account_GetListAddDebitVendorByMonthYear"
        Dim ar0 As New ArrayList
        ' These parameter names must match the ones the procedure declares. Month and year go in
        ' as plain integers, and the user ID is passed through as given.
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AddDebitVendorDataAccess.GetActionByAr(strQuery, ar0)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AddDebitVendorEntity(dr)
                ar.Add(temp)
            Next
        End If
        Return ar
    End Function
    ''' <summary>
    ''' lấy datatable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetTableListActive() As DataTable
        Dim ar As New ArrayList
        strQuery = "Account_GetListAddDebitVendorActive"
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction(strQuery, Nothing)
        ' Returns the first table as it is, without the rename that GetListTable applies, or a new
        ' empty DataTable when nothing comes back.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' the key for entity AddDebitVendor
    ''' </summary>
    ''' <param name="ID">key</param>
    ''' <returns>AddDebitVendorEntity</returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByKey(ByVal ID As String) As AddDebitVendorEntity
        objAddDebitVendor = New AddDebitVendorEntity
        objAddDebitVendor.ID = ID
        ' Only ID is set on the query entity. A missing DataSet or zero rows returns Nothing, and
        ' when several rows come back only the first one is used.
        Dim ds As DataSet = AddDebitVendorDataAccess.GetAction("Account_GetAddDebitVendorByKey", objAddDebitVendor)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AddDebitVendorEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' kiem tra khoa chinh da ton tai chua
    ''' </summary>
    ''' <param name="Number">so bien ban</param>
    ''' <param name="month">tháng</param>
    ''' <param name="year">năm</param>
    ''' <returns>true or false</returns>
    ''' <remarks></remarks>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        strQuery = "Account_ExistAddDebitVendorNumber"
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@Number", Number))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@storeID", storeID))
        Dim ds As DataSet = AddDebitVendorDataAccess.GetActionByAr(strQuery, ar)
        ' Existence depends only on the row count. Any row returned for this number, month, year
        ' and store counts as the number being taken, whatever the row contains.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' insert new entity AddDebitVendor
    ''' </summary>
    ''' <param name="obj">AddDebitVendorEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function AddNew(ByVal obj As AddDebitVendorEntity) As Integer
        strQuery = "Account_InsertAddDebitVendor"
        ' The DataSet from GetAction is thrown away and 1 is returned every time. The return value
        ' therefore reports no outcome, and a failure only shows if the data access call raises
        ' it.
        AddDebitVendorDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' update entity AddDebitVendor
    ''' </summary>
    ''' <param name="obj">AddDebitVendorEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Update(ByVal obj As AddDebitVendorEntity) As Integer
        strQuery = "Account_UpdateAddDebitVendor"
        ' Same pattern as AddNew: the result is discarded and the fixed 1 says nothing about
        ' whether a row was matched.
        AddDebitVendorDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' save entity AddDebitVendor
    ''' </summary>
    ''' <param name="obj">AddDebitVendorEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Save(ByVal obj As AddDebitVendorEntity) As Integer
        strQuery = "Account_SaveAddDebitVendor"
        ' A separate save procedure; whether it inserts or updates is decided in the database, not
        ' here.
        AddDebitVendorDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' delete entity AddDebitVendor
    ''' </summary>
    ''' <param name="obj">ID</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Delete(ByVal obj As AddDebitVendorEntity) As Integer
        strQuery = "Account_DeleteAddDebitVendor"
        ' The whole entity is passed, and the delete procedure picks which of its values to use as
        ' the key.
        AddDebitVendorDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' update entity AddDebitVendor
    ''' </summary>
    ''' <param name="ID">Key</param>
    ''' <param name="Status">Status</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strQuery = "Account_UpdateAddDebitVendorStatus"
        ' A fresh entity carries only ID and Status. Status is assigned as the Object it arrives
        ' as, with no CInt conversion.
        objAddDebitVendor = New AddDebitVendorEntity
        objAddDebitVendor.ID = ID
        objAddDebitVendor.Status = Status
        AddDebitVendorDataAccess.GetAction("Account_UpdateAddDebitVendorStatus", objAddDebitVendor)
        Return 1
    End Function

    ''' <summary>
    ''' kiem tra ID da ton tai chua
    ''' </summary>
    ''' <param name="ID">key</param>
    ''' <returns>true or false</returns>
    ''' <remarks></remarks>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Loads every AddDebitVendor row into a Hashtable just to test one key, so the cost grows
        ' with the table size. The duplicate-ID exception from GetListHash can also surface here.
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' lay so chung tu ke tiep
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetNewNumberAddDebitVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim strNewCode As String = String.Empty
            strQuery = "Account_GetNewNumberAddDebitVendor"
            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity("@month", month))
            ar.Add(New SqlParamValueEntity("@year", year))
            ar.Add(New SqlParamValueEntity("@storeID", storeID))
            Dim ds As DataSet = AddDebitVendorDataAccess.GetActionByAr(strQuery, ar)
            ' A Nothing DataSet returns an empty string, which callers have to tell apart from a
            ' real number.
            If (ds Is Nothing) Then
                Return String.Empty
            End If
            Dim strNo As String = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                strNo = String.Empty
            Else
                strNo = ds.Tables(0).Rows(0).Item(0).ToString()
            End If
            ' Only the last four characters of the stored value are used. For example, "PN0041"
            ' gives "0041"; CInt makes 41, plus 1 is 42; "000" & "42" is "00042"; and Right keeps
            ' "0042". When no row comes back, or the value has fewer than four characters, the
            ' sequence starts at 0001.
            If (strNo.Length >= 4) Then
                strNo = Microsoft.VisualBasic.Right(strNo, 4)
                strNo = "000" & (CInt(strNo) + 1).ToString()
                strNo = Microsoft.VisualBasic.Right(strNo, 4)
                strNewCode = strNo
                Return strNewCode
            Else
                Return "0001"
            End If
        Catch ex As Exception
            ' Any exception, such as CInt failing on non-digit trailing characters, is shown in a
            ' message box and turned into an empty string. The call waits on that dialog before
            ' returning.
            MsgBox(ex.ToString())
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Same shape as GetListTable but limited to the from/to dates. The result table is also
    ''' renamed AddDebitVendor.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim dt As New DataTable
        strQuery = "Account_GetAddDebitVendorInTimePeriod"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@FromDate", fromDate))
        ar0.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = AddDebitVendorDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "AddDebitVendor"
            Return dt
        End If
        Return dt
    End Function

#End Region
End Class
