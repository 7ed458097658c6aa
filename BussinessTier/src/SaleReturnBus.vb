' Maps sale-return operations onto stored procedures. Each shared method names a procedure, hands
' it and its inputs to SaleReturnDataAccess, and reshapes the returned DataSet into an ArrayList
' or Hashtable of SaleReturnEntity, a DataTable, a text value or a Boolean. Inputs travel in one
' of two forms: a SaleReturnEntity with only the needed fields set (GetAction), or an ArrayList of
' SqlParamValueEntity name/value pairs (GetActionByAr). Reads that find nothing mostly return an
' empty list or table, while the single-item lookups return Nothing. GetNewNumberSaleReturn
' derives the next four-digit return number per store, month and year from the last one stored.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class SaleReturnBus
    ''' <summary>
    ''' strAction and objEntity are shared by every method and reassigned on each call. They carry no state from
    ''' one call to the next.
    ''' </summary>
    Private Shared strAction As String = String.Empty, objEntity As SaleReturnEntity
    ''' <summary>
    ''' Runs sp_SaleReturn_GetAll and wraps each row of the first table in a new SaleReturnEntity. A
    ''' Nothing DataSet yields an empty list, while a non-Nothing DataSet is assumed to hold at
    ''' least one table.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_GetAll"
        ds = SaleReturnDataAccess.GetAction(strAction, Nothing)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnEntity(dr)
                ar.Add(obj)
            Next
        End If
        Return ar
    End Function
    ''' <summary>
    ''' Runs the same query as GetListArr but returns the first table itself, renamed to SaleReturn.
    ''' When nothing comes back, the caller gets a new, empty, unnamed DataTable rather than
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim ds As DataSet, dt As New DataTable
        strAction = "sp_SaleReturn_GetAll"
        ds = SaleReturnDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "SaleReturn"
            Return dt
        Else
            Return dt
        End If

    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        strAction = "sp_SaleReturn_ListInTimePeriod"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
        arParams.Add(New SqlParamValueEntity("@toDate", toDate))
        Dim ds As DataSet = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "SaleReturn"
            Return dt
        Else
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Indexes every sale return by its ID. Hashtable.Add throws ArgumentException when two rows
    ''' share an ID, and a Nothing key throws ArgumentNullException, so the query must return
    ''' unique, non-null IDs for this and isExist to work.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim ht As New Hashtable, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_GetAll"
        ds = SaleReturnDataAccess.GetAction("sp_SaleReturn_GetAll", Nothing)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnEntity(dr)
                ht.Add(obj.ID, obj)
            Next
        End If
        Return ht
    End Function
    ''' <summary>
    ''' Follows the same row-to-entity path as GetListArr over sp_SaleReturn_GetActive. Which rows
    ''' count as active is decided inside that procedure.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_GetActive"
        ds = SaleReturnDataAccess.GetAction(strAction, Nothing)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnEntity(dr)
                ar.Add(obj)
            Next
        End If
        Return ar
    End Function
    ''' <summary>
    ''' Lists the returns for one month and year, scoped by userID, and converts each row of the
    ''' first table to an entity as GetListArr does.
    ''' </summary>
    Public Shared Function ListBy_Month_Year(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_ListBy_Month_Year"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnEntity(dr)
                ar.Add(obj)
            Next
        End If
        Return ar
    End Function
    ''' <summary>
    ''' Returns the active rows as the raw first table, keeping whatever name it arrived with rather
    ''' than renaming it as GetListTable does. It returns an empty DataTable when no table comes
    ''' back.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_GetActive"
        ds = SaleReturnDataAccess.GetAction(strAction, Nothing)
        If (ds IsNot Nothing AndAlso ds.Tables.Count > 0) Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Sets only ID on a blank entity before handing it to the data access. The first matching row
    ''' becomes a new SaleReturnEntity, and no match returns Nothing.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As SaleReturnEntity
        objEntity = New SaleReturnEntity
        objEntity.ID = ID
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction("sp_SaleReturn_GetItemByKey", objEntity)
        ' Reads Rows.Count on Tables(0) without checking Tables.Count, so a non-Nothing DataSet
        ' must carry at least one table.
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New SaleReturnEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Reports whether a return number is already used within a store for a given month and year.
    ''' Any returned row counts as a match, so only the presence of rows is read, never their
    ''' content.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        strAction = "sp_SaleReturn_IsExistByNumber"
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@Number", Number))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@storeID", storeID))

        Dim ds As DataSet = SaleReturnDataAccess.GetActionByAr(strAction, ar)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Sends the whole entity to sp_SaleReturn_Insert. The DataSet is not read, and 1 is returned
    ''' whenever the call completes, so the result is not a row count.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As SaleReturnEntity) As Integer
        strAction = "sp_SaleReturn_Insert"
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction(strAction, obj)

        Return 1
    End Function
    ''' <summary>
    ''' Works the same way as AddNew, but through sp_SaleReturn_Update.
    ''' </summary>
    Public Shared Function Update(ByVal obj As SaleReturnEntity) As Integer
        strAction = "sp_SaleReturn_Update"
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Works the same way as AddNew, but through sp_SaleReturn_Save. How Save differs from Insert
    ''' or Update is decided inside that procedure.
    ''' </summary>
    Public Shared Function Save(ByVal obj As SaleReturnEntity) As Integer
        strAction = "sp_SaleReturn_Save"
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Works the same way as AddNew, but through sp_SaleReturn_Delete, sending the whole entity.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As SaleReturnEntity) As Integer
        strAction = "sp_SaleReturn_Delete"
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Changes only the status: a blank entity gets just ID and Status before it is sent, so the
    ''' procedure sees no other field values. Status is typed Object and is passed through as given.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strAction = "sp_SaleReturn_UpdateStatus"
        Dim ds As DataSet
        objEntity = New SaleReturnEntity
        objEntity.ID = ID
        objEntity.Status = Status
        ds = SaleReturnDataAccess.GetAction("sp_SaleReturn_UpdateStatus", objEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Loads every sale return through GetListHash and tests the key. Each call therefore costs a
    ''' full read and inherits GetListHash's exception on duplicate IDs.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fetches the last stored number for the store, month and year. Any exception, such as an
    ''' empty result or a non-numeric prefix reaching CInt, shows the exception text in a message
    ''' box and returns an empty string.
    ''' </summary>
    Public Shared Function GetNewNumberSaleReturn(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim strNumber As String = String.Empty
            Dim dt As DataTable
            Dim ds As DataSet
            strAction = "sp_SaleReturn_GetLastNumber"
            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity("@month", month))
            ar.Add(New SqlParamValueEntity("@year", year))
            ar.Add(New SqlParamValueEntity("@storeID", storeID))
            ds = SaleReturnDataAccess.GetActionByAr(strAction, ar)
            If ds Is Nothing Then
                Return String.Empty
            End If

            ' Takes the first cell of the first row. An empty result throws here and lands in the
            ' Catch, while a DBNull cell turns into empty text and falls through to 0001.
            Dim Number = ds.Tables(0).Rows(0).Item(0).ToString

            ' Only the first four characters are counted. For example, "0042" gives CInt 42;
            ' because + binds tighter than &, 42 + 1 = 43 is computed first, "000" & 43 is
            ' "00043", and Right keeps "0043".
            If Number.Length >= 4 Then
                Number = Number.Substring(0, 4)
                Number = "000" & CInt(Number) + 1
                Number = Strings.Right(Number, 4)
                strNumber = Number
                Return strNumber
            End If
            ' Reached when the stored text is shorter than four characters, including the empty
            ' text from a DBNull cell, so numbering starts at 0001.
            Return "0001"
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Searches one month and year for strSearch, scoped by userID, with the matching rule left to
    ''' the procedure. Like the other search methods that follow, it returns the first table
    ''' unchanged or an empty DataTable, never Nothing.
    ''' </summary>
    Public Shared Function SearchByNumber(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByNumber"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Matches SearchByNumber except that the search value is a DateTime, so it reaches its
    ''' parameter as a date rather than as text.
    ''' </summary>
    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, strSearch As DateTime, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByDate"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' SearchByObjectName, SearchByTotalAmount, SearchByDetailAmount, SearchByDescription and
    ''' SearchByDetailDescription differ from SearchByNumber only in the procedure they name. The
    ''' amount searches still pass strSearch as text.
    ''' </summary>
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByObjectName"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByTotalAmount"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByDetailAmount"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByDescription"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, strSearch As String, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchByDetailDescription"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Lists everything for the month, year and user with no search text, returning the first table
    ''' or an empty DataTable.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnEntity
        strAction = "sp_SaleReturn_SearchAll"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@month", month))
        arParams.Add(New SqlParamValueEntity("@year", year))
        arParams.Add(New SqlParamValueEntity("@userID", userID))
        ds = SaleReturnDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, looked up by an entity carrying only ID.
    ''' No matching row returns Nothing, and CStr on a DBNull cell throws InvalidCastException.
    ''' </summary>
    Public Shared Function GetAmountByKey(ByVal ID As String) As String
        strAction = "sp_SaleReturn_GetAmountByKey"
        objEntity = New SaleReturnEntity
        objEntity.ID = ID
        Dim ds As DataSet
        ds = SaleReturnDataAccess.GetAction(strAction, objEntity)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return CStr(ds.Tables(0).Rows(0).Item(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Passes the current and replacement export IDs as named parameters to
    ''' sp_SaleReturn_UpdateExportID. Like the other writes, it returns 1 whenever the call
    ''' completes.
    ''' </summary>
    Public Shared Function UpdateExportID(ByVal exportID As String, ByVal newExportID As String) As Integer
        strAction = "sp_SaleReturn_UpdateExportID"
        Dim arParam As New ArrayList
        arParam.Add(New SqlParamValueEntity("@exportID", exportID))
        arParam.Add(New SqlParamValueEntity("@newExportID", newExportID))
        Dim ds As DataSet = SaleReturnDataAccess.GetActionByAr(strAction, arParam)
        Return 1
    End Function

End Class
