' Reads and writes AdjustInventory records through stored procedures. It maps results into
' AdjustInventoryEntity lists, a Hashtable keyed by ID, or raw DataTables, passes inserts,
' updates, saves, deletes and status changes to AdjustInventoryDataAccess, and runs a set of
' searches scoped by month, year and user. Every method is Shared: it sets the Shared strQuery,
' calls either GetAction with an entity (or Nothing) or GetActionByAr with an ArrayList of
' SqlParamValueEntity, and reads only the first table of the DataSet. The Shared
' objAdjustInventory is rebuilt by each method that needs a query entity, so no state carries
' between calls. Status changes can target one row by ID or go through a RootID, and
' GetNewNumberAdjustInventory works out the next four-digit number for a month, year and store.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class AdjustInventoryBus

#Region "Attributes"

    ''' <summary>
    ''' Scratch entity rebuilt by GetItemByKey, UpdateStatus, UpdateStatusByRootID and
    ''' ListForExportExcel to carry their key and status into GetAction. Its contents only reflect
    ''' the most recent such call.
    ''' </summary>
    Private Shared objAdjustInventory As AdjustInventoryEntity
    ''' <summary>
    ''' Procedure name shared by all methods. Each method assigns it before it is used, although
    ''' several pass a literal name to the data access call instead.
    ''' </summary>
    Private Shared strQuery As String = String.Empty

#End Region
#Region "Methods"

    ''' <summary>
    ''' Lấy dữ liệu tất cả AdjustInventory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListArr() As ArrayList
        Dim ar As New ArrayList
        strQuery = "Account_GetAdjustInventory"
        ' Nothing means no entity values go to the procedure. A Nothing DataSet yields an empty
        ' list, while a DataSet with no tables would make Tables(0) throw.
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction(strQuery, Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AdjustInventoryEntity(dr)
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
        strQuery = "Account_GetAdjustInventory"
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction(strQuery, Nothing)
        ' Checking both for Nothing and for the table count makes this return an empty DataTable
        ' instead of throwing when no result comes back.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The first table is renamed AdjustInventory, so callers see a fixed name whatever the
            ' DataSet called it.
            dt.TableName = "AdjustInventory"
            Return dt
        End If
        Return dt
    End Function

    ''' <summary>
    ''' lấy datatable theo thời gian
    ''' </summary>
    ''' <param name="fromDate">từ ngày</param>
    ''' <param name="toDate">đến ngày</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim dt As New DataTable
        strQuery = "Account_GetAdjustInventoryInTimePeriod"
        Dim ar0 As New ArrayList
        ' Both bounds go in as DateTime values. Whether the range includes its end points is
        ' decided by the procedure, not here.
        ar0.Add(New SqlParamValueEntity("@FromDate", fromDate))
        ar0.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        ' Same guard and rename as GetListTable, so an empty result gives an unnamed empty
        ' DataTable rather than an exception.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "AdjustInventory"
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim hasList As New Hashtable
        strQuery = "Account_GetAdjustInventory"
        ' The procedure name is passed as a literal, so the strQuery assignment just above has no
        ' effect on this call.
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction("Account_GetAdjustInventory", Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AdjustInventoryEntity(dr)
                ' Rows are keyed by entity ID. Hashtable.Add throws ArgumentException on a
                ' repeated ID, so the procedure must return each ID once.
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
        ' Same mapping as GetListArr, but it calls the procedure that returns only active records.
        strQuery = "Account_GetListAdjustInventoryActive"
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction(strQuery, Nothing)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AdjustInventoryEntity(dr)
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
    Public Shared Function ListByMonth_Year(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim ar As New ArrayList
        strQuery = "Account_GetListAdjustInventoryByMonthYear"
        Dim ar0 As New ArrayList
        ' Month and year go in as integers under @MONTH_ and @YEAR_, together with the user ID.
        ' These names must match the procedure's parameters exactly.
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AdjustInventoryEntity(dr)
                ar.Add(temp)
            Next
        End If
        Return ar
    End Function

    ''' <summary>
    ''' lấy theo trạng thái  đã nhập chưa nhập
    ''' </summary>
    ''' <param name="userID">user đang đăng nhập</param>
    ''' <param name="deliveryStatus">đã nhập chưa nhập</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListByDeliveryStatus(ByVal userID As String, ByVal deliveryStatus As Integer) As ArrayList
        Dim ar As New ArrayList
        strQuery = "Account_GetListAdjustInventoryByDeliveryStatus"
        Dim ar0 As New ArrayList
        ' The delivery status integer is passed through unchanged, and what each value selects is
        ' decided by the procedure.
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        ar0.Add(New SqlParamValueEntity("@DeliveryStatus", deliveryStatus))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim temp As New AdjustInventoryEntity(dr)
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
        strQuery = "Account_GetListAdjustInventoryActive"
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction(strQuery, Nothing)
        ' Returns the first table without renaming it, unlike GetListTable, or a new empty
        ' DataTable when no table comes back.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' /// lay chi tiet AdjustInventory
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="storeID">Kho</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByMonth_Year_StoreID(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As AdjustInventoryEntity
        ' No strQuery is set here; the procedure name goes straight to GetActionByAr. Only the
        ' first row for the month, year and store is turned into an entity, and Nothing is
        ' returned when there is no row.
        Dim arrPara As New ArrayList
        arrPara.Add(New SqlParamValueEntity("@month", month))
        arrPara.Add(New SqlParamValueEntity("@year", year))
        arrPara.Add(New SqlParamValueEntity("@storeID", storeID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr("Account_GetAdjustInventoryByMonth_Year_StoreID", arrPara)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AdjustInventoryEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' the key for entity AdjustInventory
    ''' </summary>
    ''' <param name="ID">key</param>
    ''' <returns>AdjustInventoryEntity</returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByKey(ByVal ID As String) As AdjustInventoryEntity
        objAdjustInventory = New AdjustInventoryEntity
        objAdjustInventory.ID = ID
        ' Only ID is set on the query entity. Zero rows or a Nothing DataSet gives Nothing, and
        ' extra rows beyond the first are ignored.
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction("Account_GetAdjustInventoryByKey", objAdjustInventory)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AdjustInventoryEntity(ds.Tables(0).Rows(0))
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
        strQuery = "Account_ExistAdjustInventoryNumber"
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@Number", Number))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@storeID", storeID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar)
        ' Any returned row, whatever it contains, means the number already exists for that month,
        ' year and store.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' insert new entity AdjustInventory
    ''' </summary>
    ''' <param name="obj">AdjustInventoryEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function AddNew(ByVal obj As AdjustInventoryEntity) As Integer
        strQuery = "Account_InsertAdjustInventory"
        ' The DataSet from GetAction is discarded and 1 is always returned. The return value
        ' therefore confirms nothing, and a failure only shows if the data access call raises it.
        AdjustInventoryDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' update entity AdjustInventory
    ''' </summary>
    ''' <param name="obj">AdjustInventoryEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Update(ByVal obj As AdjustInventoryEntity) As Integer
        strQuery = "Account_UpdateAdjustInventory"
        ' Same fixed return of 1 as AddNew, whether or not a row matched.
        AdjustInventoryDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' save entity AdjustInventory
    ''' </summary>
    ''' <param name="obj">AdjustInventoryEntity</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Save(ByVal obj As AdjustInventoryEntity) As Integer
        strQuery = "Account_SaveAdjustInventory"
        ' Uses a separate save procedure; whether it inserts or updates is decided in the
        ' database.
        AdjustInventoryDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' delete entity AdjustInventory
    ''' </summary>
    ''' <param name="obj">ID</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function Delete(ByVal obj As AdjustInventoryEntity) As Integer
        strQuery = "Account_DeleteAdjustInventory"
        ' The whole entity is sent, and the procedure decides which of its values identify the row
        ' to remove.
        AdjustInventoryDataAccess.GetAction(strQuery, obj)
        Return 1
    End Function

    ''' <summary>
    ''' update entity AdjustInventory
    ''' </summary>
    ''' <param name="ID">Key</param>
    ''' <param name="Status">Status</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strQuery = "Account_UpdateAdjustInventoryStatus"
        objAdjustInventory = New AdjustInventoryEntity
        objAdjustInventory.ID = ID
        ' Status arrives as Object and is converted with CInt before it reaches the entity, so a
        ' string such as "1" becomes 1. A value that CInt cannot convert throws here, before any
        ' database call is made.
        objAdjustInventory.Status = CInt(Status)
        AdjustInventoryDataAccess.GetAction("Account_UpdateAdjustInventoryStatus", objAdjustInventory)
        Return 1
    End Function

    ''' <summary>
    ''' /// Update trạng thái theo gốc Phiếu (theo phiếu gốc chứ ko theo dòng)
    ''' </summary>
    ''' <param name="rootID">Gốc Phiếu</param>
    ''' <param name="Status">Delete 0 hoặc 1</param>
    ''' <returns>1</returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        strQuery = "Account_UpdateAdjustInventoryStatusByRootID"
        objAdjustInventory = New AdjustInventoryEntity
        ' RootID is set instead of ID, so the procedure receives the root voucher key rather than
        ' a row key. Which rows change is decided by the procedure.
        objAdjustInventory.RootID = rootID
        objAdjustInventory.Status = CInt(Status)
        AdjustInventoryDataAccess.GetAction("Account_UpdateAdjustInventoryStatusByRootID", objAdjustInventory)
        Return 1
    End Function

    ''' <summary>
    ''' list for export excel
    ''' </summary>
    ''' <param name="ID">ID</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function ListForExportExcel(ByVal ID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryForExportExcel"
        objAdjustInventory = New AdjustInventoryEntity
        objAdjustInventory.ID = ID
        ' Only ID is set. The first table comes back unrenamed, or an empty DataTable when there
        ' is no result.
        Dim ds As DataSet = AdjustInventoryDataAccess.GetAction("Account_GetAdjustInventoryForExportExcel", objAdjustInventory)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' lay chung tu tu dong
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetNewNumberAdjustInventory(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim strNewCode As String = String.Empty
            strQuery = "Account_GetNewNumberAdjustInventory"
            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity("@month", month))
            ar.Add(New SqlParamValueEntity("@year", year))
            ar.Add(New SqlParamValueEntity("@storeID", storeID))
            Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar)
            ' A Nothing DataSet returns an empty string, which callers have to tell apart from a
            ' real number.
            If (ds Is Nothing) Then
                Return String.Empty
            End If
            Dim strNo As String = String.Empty
            ' strNo stays empty when no row comes back, which leads to the 0001 branch below.
            If ds.Tables(0).Rows.Count > 0 Then
                strNo = ds.Tables(0).Rows(0).Item(0).ToString()
            End If
            ' Only the last four characters count. For example, "0099" gives CInt 99, plus 1 is
            ' 100; "000" & "100" is "000100"; and Right keeps "0100". Any value with fewer than
            ' four characters, including empty, starts at 0001.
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
            ' message box and turned into an empty string. The call waits for the dialog to close.
            MsgBox(ex.ToString())
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Tìm kiếm tất cả các bảng ghi trong tháng NAM
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        ' The search procedures below share this shape: month, year and user are always sent, and
        ' the first table is returned unrenamed, or an empty DataTable when none comes back.
        strQuery = "Account_GetAdjustInventoryAll"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tìm kiếm theo ngày phiếu
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="strSearch">Tên ngày muốn tìm kiếm</param>
    ''' <param name="userID">User login</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByDate"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' The search value here is a Date, unlike the string criteria of the other searches, but
        ' it is sent under the same @Condition name.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tìm kiếm theo tên đối tượng
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="strSearch">Tên muốn tìm kiếm</param>
    ''' <param name="userID">User login</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByObjectName"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' The name text goes in as @Condition unchanged; how it is matched (exact or partial) is
        ' decided by the procedure.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tìm kiếm theo tổng tiền
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="strSearch">Tên muốn tìm kiếm</param>
    ''' <param name="userID">User login</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByTotalAmount"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' The amount criterion is passed as a string, so any numeric conversion or comparison
        ' happens in the procedure.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tim kiem theo tong tien chi tiet
    ''' </summary>
    ''' <param name="month">Thang</param>
    ''' <param name="year">Nam</param>
    ''' <param name="strSearch">Noi dung muon tim</param>
    ''' <param name="userID">User login</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByDetailAmount"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' Same as SearchByTotalAmount, but it calls the procedure that searches detail-line
        ' amounts instead of the document total.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tìm kiếm theo mô tả
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="strSearch">Tên mô tả muốn tìm kiếm</param>
    ''' <param name="userID">User login</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByDescription"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' The description text is sent unchanged as @Condition, alongside the month, year and user
        ' scope.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Tìm kiếm theo ghi chú chi tiêt
    ''' </summary>
    ''' <param name="month">Tháng</param>
    ''' <param name="year">Năm</param>
    ''' <param name="strSearch">Tên mô tả muốn tìm kiếm</param>
    ''' <param name="userID">User login</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strQuery = "Account_GetAdjustInventoryByDetailDescription"
        Dim ar0 As New ArrayList
        ar0.Add(New SqlParamValueEntity("@MONTH_", month))
        ar0.Add(New SqlParamValueEntity("@YEAR_", year))
        ' Same parameters as SearchByDescription, but it calls the procedure that searches the
        ' notes on detail lines.
        ar0.Add(New SqlParamValueEntity("@Condition", strSearch))
        ar0.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = AdjustInventoryDataAccess.GetActionByAr(strQuery, ar0)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

#End Region
End Class
