''' <summary>
''' All members are Shared. Each call names a PaymentBank stored procedure and hands it to
''' PaymentBankDataAccess, either inside an entity or as a list of named parameters. _spName and
''' _paymentBank keep only the values from the latest call.
''' </summary>
Public Class PaymentBankBus
    Private Shared _paymentBank As EntityTier.PaymentBankEntity
    Private Shared _spName As String = String.Empty

#Region "List"

    ''' <summary>
    ''' List PaymentBank And Return Arr
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        _spName = "PaymentBank_List"
        ' A Nothing result gives an empty list. A DataSet that is not Nothing must hold at least
        ' one table, because Tables(0) is read without a count check.
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction(_spName, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim paymentBank As New EntityTier.PaymentBankEntity(dr)
                arr.Add(paymentBank)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' List PaymentBank And Return Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _spName = "PaymentBank_List"
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The table is renamed PaymentBank only when data came back. Otherwise the caller gets
            ' a new, empty, unnamed table.
            dt.TableName = "PaymentBank"
            Return dt
        End If
        Return dt
    End Function
    ''' <summary>
    ''' List PaymentBank And Return Hashtable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListHash() As Hashtable
        Dim listHash As New Hashtable
        _spName = "PaymentBank_List"
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction("PaymentBank_List", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim paymentBank As New EntityTier.PaymentBankEntity(dr)
                ' Hashtable.Add throws ArgumentException when two rows share an ID, so the
                ' procedure must return unique IDs.
                listHash.Add(paymentBank.ID, paymentBank)
            Next
        End If
        Return listHash
    End Function
    '''' <summary>
    '''' List PaymentBank And Return Arr
    '''' </summary>
    '''' <returns></returns>
    '''' <remarks></remarks>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        _spName = "PaymentBank_ListActive"
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim paymentBank As New EntityTier.PaymentBankEntity(dr)
                arr.Add(paymentBank)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Get ArrayList PaymentBank by Month And Year
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arr As New ArrayList
        _spName = "PaymentBank_ListByMonthYear"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
        param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
        param.Add(New EntityTier.SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetActionByAr(_spName, param)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim paymentBank As New EntityTier.PaymentBankEntity(dr)
                arr.Add(paymentBank)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' List PaymentBank And Return Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetTableListActive() As DataTable
        Dim arr As New ArrayList
        _spName = "PaymentBank_ListActive"
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' The first table is returned under the name the data layer gave it, with no rename to
            ' PaymentBank as in GetListTable.
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
#End Region

#Region "GetItem"
    ''' <summary>
    '''get PaymentBank by key
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.PaymentBankEntity
        _paymentBank = New EntityTier.PaymentBankEntity
        _paymentBank.ID = ID
        ' Only ID is set on the entity sent to the procedure, and all other fields keep their
        ' defaults.
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetAction("PaymentBank_GetByID", _paymentBank)
        ' A DataSet with no tables throws here. When no row matches, the method returns Nothing.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.PaymentBankEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
#End Region
#Region "Exist Number"
    ''' <summary>
    ''' Checking Number exist in Table PaymentBank
    ''' </summary>
    ''' <param name="Number"></param>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <param name="storeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        _spName = "PaymentBank_isExistNumber"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@Number", Number))
        param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
        param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
        param.Add(New EntityTier.SqlParamValueEntity("@StoreID", storeID))
        _paymentBank = New EntityTier.PaymentBankEntity
        _paymentBank.Number = Number
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetActionByAr(_spName, param)
        ' Any returned row counts as a match. The check is scoped by the number, month, year and
        ' store sent as parameters.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True             ' is exist
        End If
        Return False
    End Function
#End Region
#Region "Insert"
    ''' <summary>
    ''' Insert New PaymentBank Into Table PaymentBank
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AddNew(ByVal obj As EntityTier.PaymentBankEntity) As Integer
        _spName = "PaymentBank_Add"
        DataAccessTier.PaymentBankDataAccess.GetAction(_spName, obj)
        ' This always returns 1. The DataSet from GetAction is discarded, so the value says
        ' nothing about whether the insert took effect.
        Return 1 ' AddNew Successfull
    End Function
#End Region
#Region "Update"
    ''' <summary>
    ''' Update PaymentBank Into Table PaymentBank
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Update(ByVal obj As EntityTier.PaymentBankEntity) As Integer
        _spName = "PaymentBank_Update"
        DataAccessTier.PaymentBankDataAccess.GetAction(_spName, obj)
        ' The return value is always 1, whatever the update did.
        Return 1 ' Update Successfull
    End Function
#End Region
#Region "Save"
    ''' <summary>
    ''' Save PaymentBank 
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Save(ByVal obj As EntityTier.PaymentBankEntity) As Integer
        _spName = "PaymentBank_Save"
        DataAccessTier.PaymentBankDataAccess.GetAction(_spName, obj)
        Return 1
    End Function
#End Region
#Region "Delete"
    ''' <summary>
    ''' Delete PaymentBank By Key In Table PaymentBank
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Delete(ByVal obj As EntityTier.PaymentBankEntity) As Integer
        _spName = "PaymentBank_Delete"
        ' Only the entity passed in is handed over, and the return value is always 1.
        DataAccessTier.PaymentBankDataAccess.GetAction(_spName, obj)
        Return 1 ' Update Successfull
    End Function

#End Region
#Region "UpdateStatus"
    ''' <summary>
    ''' Update Status PaymentBank By Key In Table PaymentBank
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        _spName = "PaymentBank_UpdateStatus"
        _paymentBank = New EntityTier.PaymentBankEntity
        _paymentBank.ID = ID
        ' Only ID and Status are set. Status is passed through as Object with no type check.
        _paymentBank.Status = Status
        DataAccessTier.PaymentBankDataAccess.GetAction("PaymentBank_UpdateStatus", _paymentBank)
        Return 1 ' Update Successfull
    End Function
#End Region
#Region "Update Status By Root ID"
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        _spName = "PaymentBank_UpdateStatusByRootID"
        _paymentBank = New EntityTier.PaymentBankEntity
        ' The key here is RootID, not ID. Only RootID and Status are set on the entity.
        _paymentBank.RootID = rootID
        _paymentBank.Status = Status
        DataAccessTier.PaymentBankDataAccess.GetAction("PaymentBank_UpdateStatusByRootID", _paymentBank)
        Return 1 ' Update Successfull
    End Function
#End Region
#Region "Exist"
    ''' <summary>
    '''IsExist PaymentBank by ID
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' This reloads the whole PaymentBank_List on every call and matches the ID by key
        ' equality. A duplicate ID in the list throws inside GetListHash before the lookup runs.
        If GetListHash.ContainsKey(ID) Then
            Return True ' is exist
        End If
        Return False
    End Function
#End Region
#Region "Auto Number Code"
    ''' <summary>
    ''' GetNewNumberPaymentBank Function Two Parameter
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <param name="storeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetNewNumberPaymentBank(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        ' Returns only the four-digit running part (0001 for an empty month); the callers put the
        ' prefix, store and month before it. String.Empty means the call returned Nothing or an
        ' error was caught, so callers must check for it.
        Try
            Dim number As String = String.Empty
            _spName = "PaymentBank_getMaxnumber"
            Dim param As New ArrayList
            param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
            param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
            param.Add(New EntityTier.SqlParamValueEntity("@StoreID", storeID))
            Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetActionByAr(_spName, param)
            If ds Is Nothing Then
                Return String.Empty
            End If
            Dim _str As String = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                _str = String.Empty
            Else
                _str = ds.Tables(0).Rows(0).Item(0).ToString
            End If
            ' Any maximum shorter than seven characters is treated like no rows at all and gives
            ' 0001. Example: PBA0012 keeps 0012, adds one to get 13, pads it to 00013 and trims
            ' it to four digits.
            If _str.Length >= 7 Then
                _str = Microsoft.VisualBasic.Right(_str, 4)
                ' CInt throws if the last four characters are not digits, and control moves to the
                ' Catch. At 9999 the sum 10000 becomes 00010000 and trims to 0000.
                _str = "000" & CStr(CInt(_str) + 1)
                _str = Microsoft.VisualBasic.Right(_str, 4)
                number = _str
                Return number
            End If
            Return "0001"
        Catch ex As Exception
            ' MsgBox blocks until the user closes it, and the caller then gets String.Empty.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function

#End Region
#Region "Search"
    ''' <summary>
    ''' Search List PaymentBank by Time Period
    ''' </summary>
    ''' <param name="fromDate">Khoang thoi gian bat dau</param>
    ''' <param name="toDate">Khoang thoi gian ket thuc</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        _spName = "PaymentBank_ListInTimePeriod"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@FromDate", fromDate))
        param.Add(New EntityTier.SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = DataAccessTier.PaymentBankDataAccess.GetActionByAr(_spName, param)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The dates are passed unchanged, so the procedure decides whether the bounds are
            ' inclusive. The table is renamed only when one came back.
            dt.TableName = "PaymentBank"
            Return dt
        End If
        Return dt
    End Function
#End Region
End Class
