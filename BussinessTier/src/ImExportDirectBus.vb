' Two classes of shared functions sit between callers and the data-access layer. Each method picks
' a stored-action name from myConst, packs its arguments into SqlParamValueEntity items (or into
' an ImExportDirectEntity), and calls HistoryVoucherDataAccess or ImExportDirectDataAccess. It
' then reshapes the returned DataSet into a DataTable, ArrayList, Hashtable, entity, Boolean or
' string. HistoryVoucherBus lists voucher history by month and year, or by root ID and table name.
' ImExportDirectBus reads, searches, writes, updates status and generates the next voucher number.
' Every call first overwrites a class-wide shared field (strAction or procName), so that field
' only ever holds the name used by the latest call from any caller.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Imports System.Data
''' <summary>
''' Each function has the same shape: set strAction, send two named parameters through
''' GetActionByAr, and return the first table, or a new DataTable with no columns when the data
''' layer returns Nothing. Exceptions go back to the caller through Throw ex, so their stack trace
''' starts in the method that rethrew them.
''' </summary>
Public Class HistoryVoucherBus
     ''' <summary>
    ''' Dùng để lấy danh sách ImportOrder theo ngày truyền vào và có trạng thái ActionStatus
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns> tùy thuộc vào từng mục đích hiển thị mà chỉnh sữa hàm</returns>
    ''' <remarks>2 kết quả ListAllHisroty là DataTable: dự thảo và  ListHisroty lịch sử </remarks>
    Private Shared strAction As String = String.Empty
    'ImportRequest
    Public Shared Function ListAll(ByVal month As Integer, ByVal year As Integer) As DataTable
        ' A DataSet that has no tables makes Tables(0) throw. That exception lands in this Catch
        ' and is rethrown like any other failure.
        Try
            ' strAction is shared by every method of this class, so it only reflects the latest
            ' call and is read back nowhere else in this class.
            strAction = myConst.HistoryVoucher.ListAll
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            ' The parameter list is positional in an ArrayList, but each entry carries its own
            ' parameter name from myConst.SqlParamvalue.
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            ' Reached only when the data layer returns Nothing, so callers get an empty table with
            ' no columns instead of a null.
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
     ''' <summary>
    ''' Dùng để lấy danh sách ListExportImport theo ngày truyền vào và có trạng thái ActionStatus
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns> tùy thuộc vào từng mục đích hiển thị mà chỉnh sữa hàm</returns>
    ''' <remarks>2 kết quả ListAllHisroty là DataTable: dự thảo và  ListHisroty lịch sử </remarks>
    'ImportRequest
    Public Shared Function ListReceipt(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Same month/year pattern as ListAll, only with the ListReceipt action name.
            strAction = myConst.HistoryVoucher.ListReceipt
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
     ''' <summary>
     ''' Payment history for the month and year, built the same way as ListReceipt.
     ''' </summary>
     Public Shared Function ListPayment(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            strAction = myConst.HistoryVoucher.ListPayment
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
     ''' <summary>
    ''' Dùng để lấy danh sách ImportOrder theo ngày truyền vào và có trạng thái ActionStatus
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns> tùy thuộc vào từng mục đích hiển thị mà chỉnh sữa hàm</returns>
    ''' <remarks>2 kết quả ListAllHisroty là DataTable: dự thảo và  ListHisroty lịch sử </remarks>
    'ImportRequest
    Public Shared Function ListImport(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Import history for the month and year, using the ListImport action.
            strAction = myConst.HistoryVoucher.ListImport
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
      ''' <summary>
    ''' Dùng để lấy danh sách ListExportImport theo ngày truyền vào và có trạng thái ActionStatus
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns> tùy thuộc vào từng mục đích hiển thị mà chỉnh sữa hàm</returns>
    ''' <remarks>2 kết quả ListAllHisroty là DataTable: dự thảo và  ListHisroty lịch sử </remarks>
    'ImportRequest
    Public Shared Function ListExport(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Export history for the month and year, using the ListExport action.
            strAction = myConst.HistoryVoucher.ListExport
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
  'ListOrder
    Public Shared Function ListOrder(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Order history for the month and year, using the ListOrder action.
            strAction = myConst.HistoryVoucher.ListOrder
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
Public Shared Function ListAddDebitVendor(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Vendor debit additions for the month and year, using the same two-parameter call.
            strAction = myConst.HistoryVoucher.ListAddDebitVendor
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
 Public Shared Function ListAddDebitCustomer(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Customer debit additions for the month and year, using the same two-parameter call.
            strAction = myConst.HistoryVoucher.ListAddDebitCustomer
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
 Public Shared Function ListSaleReturn(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Sale-return history for the month and year.
            strAction = myConst.HistoryVoucher.ListSaleReturn
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
 Public Shared Function ListExportVendor(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            ' Vendor export history for the month and year.
            strAction = myConst.HistoryVoucher.ListExportVendor
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
'ListVoucher
    Public Shared Function ListVoucherModifyByRootID_TableName(ByVal rootID As String, ByVal tableName As String) As DataTable
        ' This is the only query here not keyed by month and year: it filters by rootID and
        ' tableName, which go in as strings under the RootID and tableName parameter names.
        Try
            strAction = myConst.HistoryVoucher.ListVoucherModifyByRootID_TableName
            Dim arrParam As New ArrayList
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.RootID, rootID))
            arrParam.Add(New SqlParamValueEntity(myConst.SqlParamvalue.tableName, tableName))
            Dim dst As DataSet = HistoryVoucherDataAccess.GetActionByAr(strAction, arrParam)
            If Not dst Is Nothing Then
                Return dst.Tables(0)
            End If
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
''' <summary>
''' Works with ImExportDirectEntity records through ImExportDirectDataAccess. Two call styles are
''' used: GetAction takes a whole entity (or Nothing), while GetActionByAr takes a list of named
''' parameters.
''' </summary>
Public Class ImExportDirectBus
#Region "Query"
    ''' <summary>
    ''' Scratch entity reused by GetItemByKey, UpdateStatus and UpdateStatusByRootID to carry only
    ''' the key and status fields. Each of those calls replaces it with a fresh instance.
    ''' </summary>
    Private Shared ImExportDirect As ImExportDirectEntity
    ''' <summary>
    ''' Overwritten by nearly every method before its data call. Some methods pass a myConst name
    ''' directly, so this field does not always match the action actually sent.
    ''' </summary>
    Private Shared procName As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        procName = myConst.ImExportDirect.ListAll
        ' Nothing is passed as the entity because the ListAll action takes no input.
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(procName, Nothing)
        If Not ds Is Nothing Then
            ' Unlike GetListTable, there is no Tables.Count check, so a DataSet with no tables
            ' throws here. Rows are wrapped in the order the data layer returned them.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim item As New ImExportDirectEntity(dr)
                arr.Add(item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        procName = myConst.ImExportDirect.ListAll
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(procName, Nothing)
        ' When the DataSet is Nothing or empty, the method falls through and returns the blank
        ' DataTable created above.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' Gives the returned table the myConst.Table.ImExportDirect name instead of the
            ' default name it had inside the DataSet.
            dt.TableName = myConst.Table.ImExportDirect
            Return dt
        End If
        Return dt
    End Function
#Region "IM_ImExportDirect_ListInTimePeriod"
    ''' <summary>
    ''' Both dates are sent as Date values under the fromDate and toDate names. Whether the range is
    ''' inclusive is decided by the stored action.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        procName = myConst.ImExportDirect.ListInTimePeriod
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.fromDate, fromDate))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.toDate, toDate))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = myConst.Table.ImExportDirect
            Return dt
        End If
        Return dt
    End Function
#End Region
    Public Shared Function GetListHash() As Hashtable
        Dim has As New Hashtable
        procName = myConst.ImExportDirect.ListAll
        ' Passes the ListAll constant directly, so the procName assignment above has no effect on
        ' this call.
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(myConst.ImExportDirect.ListAll, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim item As New ImExportDirectEntity(dr)
                ' Hashtable.Add throws ArgumentException on a repeated key, so two rows with the
                ' same ID make this method throw. Nothing here catches it.
                has.Add(item.ID, item)
            Next
        End If
        Return has
    End Function

    ''' <summary>
    ''' Same as GetListArr, but with the ListActive action.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        procName = myConst.ImExportDirect.ListActive
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(procName, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim item As New ImExportDirectEntity(dr)
                arr.Add(item)
            Next
        End If

        Return arr
    End Function

#Region "ListByMonth_Year"
    ''' <summary>
    ''' Returns entities rather than a DataTable, built from the rows for the given month and year.
    ''' </summary>
    Public Shared Function ListByMonth_Year(ByVal month As Integer, ByVal year As Integer) As ArrayList
        Dim lst As New ArrayList
        procName = myConst.ImExportDirect.ListByMonth_Year
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim s As New ImExportDirectEntity(dr)
                lst.Add(s)
            Next
        End If
        Return lst
    End Function
#End Region
    ''' <summary>
    ''' Same action as GetArrListActive, but returns the raw first table without renaming it.
    ''' Returns an empty table when nothing comes back.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim lstImExportDirect As New ArrayList
        procName = myConst.ImExportDirect.ListActive
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(procName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    ''' <summary>
    ''' Builds an entity with only ID set and hands the whole object to the GetData action. Only the
    ''' first returned row is used, and Nothing means no match.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As ImExportDirectEntity
        ImExportDirect = New ImExportDirectEntity
        ImExportDirect.ID = ID
        Dim ds As DataSet = ImExportDirectDataAccess.GetAction(myConst.ImExportDirect.GetData, ImExportDirect)
        ' Assumes at least one table whenever the DataSet is not Nothing, because Tables(0) is
        ' read before Rows.Count.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ImExportDirectEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
#End Region
    ''' <summary>
    ''' True when the action returns at least one row for this number within the given month and
    ''' year. The number is compared within that period only.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer) As Boolean
        procName = myConst.ImExportDirect.IsExistNumber
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.ImExportDirect_Number, Number))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
#Region "Add,update,save"
    ''' <summary>
    ''' AddNew, Update, Save and Delete all return 1 once GetAction returns. The DataSet it produces
    ''' is discarded, so a write that affects no rows still reports 1. Exceptions propagate to the
    ''' caller.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ImExportDirectEntity) As Integer
        procName = myConst.ImExportDirect.Add
        ImExportDirectDataAccess.GetAction(procName, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ImExportDirectEntity) As Integer
        procName = myConst.ImExportDirect.Update
        ImExportDirectDataAccess.GetAction(procName, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ImExportDirectEntity) As Integer
        procName = myConst.ImExportDirect.Save
        ImExportDirectDataAccess.GetAction(procName, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Sends the whole entity to the Delete action. Which of its fields identify the record is up
    ''' to the data layer.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As ImExportDirectEntity) As Integer
        procName = myConst.ImExportDirect.Delete
        ImExportDirectDataAccess.GetAction(procName, obj)
        Return 1
    End Function
#End Region

    ''' <summary>
    ''' Status is typed Object, so any value reaches the entity's Status property. Only ID and
    ''' Status are set on the fresh entity.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        procName = myConst.ImExportDirect.UpdateStatus
        ImExportDirect = New ImExportDirectEntity
        ImExportDirect.ID = ID
        ImExportDirect.Status = Status
        ' Uses the constant directly, which is the same value just stored in procName.
        ImExportDirectDataAccess.GetAction(myConst.ImExportDirect.UpdateStatus, ImExportDirect)
        Return 1
    End Function
    ''' <summary>
    ''' Targets records by RootID instead of ID, with Status set the same way as UpdateStatus.
    ''' </summary>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        procName = myConst.ImExportDirect.UpdateStatusByRootID
        ImExportDirect = New ImExportDirectEntity
        ImExportDirect.RootID = rootID
        ImExportDirect.Status = Status
        ImExportDirectDataAccess.GetAction(myConst.ImExportDirect.UpdateStatusByRootID, ImExportDirect)
        Return 1
    End Function
    ''' <summary>
    ''' Each call runs the full ListAll query and builds a Hashtable of every record just to test
    ''' one key. The ID must equal item.ID under Hashtable key equality.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
#Region "Auto Increase and Descrease Code"

#End Region
    ''' <summary>
    ''' Dùng để lấy về số hiện tại của Unit  để tạo code tự động tăng 1
    ''' </summary>
    ''' <returns>Trả về số phiếu của Unit </returns>
    ''' <remarks>Mỗi thành phần có độ dài là 3 ký tự</remarks>
    Public Shared Function GetNewNumberImExportDirect(ByVal month As Integer, ByVal year As Integer) As String
        ' Only a DataSet of Nothing returns String.Empty without going through the Catch. Any
        ' exception below, such as a missing table or a non-numeric suffix in CInt, shows a
        ' message box and also returns String.Empty.
        Try
            Dim code As String = String.Empty
            procName = myConst.ImExportDirect.GetNewNumberImExportDirect

            Dim arr As New ArrayList
            arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
            arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))

            Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
            If ds Is Nothing Then
                Return String.Empty
            End If
            Dim strID As String = String.Empty
            ' Only the first column of the first row is read. An empty result leaves strID empty,
            ' which leads to FirstCode below.
            If ds.Tables(0).Rows.Count > 0 Then
                strID = ds.Tables(0).Rows(0).Item(0).ToString()
            End If
            ' Values shorter than four characters, including no row at all, restart numbering at
            ' myConst.ImExportDirect.FirstCode.
            If strID.Length >= 4 Then
                strID = Microsoft.VisualBasic.Right(strID, 4)
                ' Example: "0042" gives 42 + 1 = 43, then "00043", then "0043" after the next
                ' Right. "0999" gives "0001000", then "1000". "9999" gives "00010000", then
                ' "0000". Any characters before the last four are dropped from the returned code.
                strID = "000" & CStr(CInt(strID) + 1)

                strID = Microsoft.VisualBasic.Right(strID, 4)

                code = strID
                Return code
            Else
                Return myConst.ImExportDirect.FirstCode
            End If
        Catch ex As Exception
            ' Shows the exception to the user from the business layer, then returns an empty
            ' string. Callers cannot tell this failure apart from a Nothing DataSet.
            MsgBox(ex.ToString())
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Unfiltered search within the month and year. The search methods below add one strSearch
    ''' value to the same two parameters.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchAll

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' strSearch is a Date here, but it is sent under the same strSearch parameter name that the
    ''' text searches use.
    ''' </summary>
    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByDate

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' The search text goes to the SearchByObjectName action as a string. Matching rules belong to
    ''' the stored action.
    ''' </summary>
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByObjectName

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Calls the SearchByTotal action, with the amount passed as text rather than a number.
    ''' </summary>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByTotal

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Calls the SearchByDetailMoney action, with the amount passed as text.
    ''' </summary>
    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByDetailMoney

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Searches by description text within the month and year.
    ''' </summary>
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByDescription

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Searches detail-line descriptions within the month and year.
    ''' </summary>
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.SearchByDetailDescription

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Month, month))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.Year, year))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.strSearch, strSearch))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' The single date is sent under the fromDate parameter name, together with the vendor ID.
    ''' </summary>
    Public Shared Function ListForExportVendor(ByVal [date] As DateTime, ByVal vendorID As String) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.GetDataForExportVendor

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.fromDate, [date]))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.VendorID, vendorID))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Returns the first cell of the first row as text, or an empty string when there is no table
    ''' or no row.
    ''' </summary>
    Public Shared Function GetExportVendorID(ByVal ID As String) As String

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.GetExportVendorID

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.ID, ID))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            ' Concatenating String.Empty turns the Object cell into a String. A DBNull value
            ' becomes an empty string.
            Return ds.Tables(0).Rows(0).Item(0) & String.Empty
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' Filters by the integer type ID alone, with no month or year.
    ''' </summary>
    Public Shared Function ListForApportion(ByVal ImExportDirectTypeID As Integer) As DataTable

        Dim lstRes As New ArrayList
        procName = myConst.ImExportDirect.ListForApportion

        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.ImExportDirectTypeID, ImExportDirectTypeID))
        Dim ds As DataSet = ImExportDirectDataAccess.GetActionByAr(procName, arr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    ''' <summary>
    ''' Sends both the old and the new order-vendor ID in one call. Like the other writes, it
    ''' returns 1 whatever the data layer returns.
    ''' </summary>
    Public Shared Function UpdateOrderVendorID(ByVal orderVendorID As String, ByVal NewOrderVendorID As String) As Integer
        procName = myConst.ImExportDirect.UpdateOrderVendorID
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.OrderVendorID, orderVendorID))
        arr.Add(New SqlParamValueEntity(myConst.SqlParamvalue.NewOrderVendorID, NewOrderVendorID))
        ImExportDirectDataAccess.GetActionByAr(procName, arr)
        Return 1
    End Function
End Class
