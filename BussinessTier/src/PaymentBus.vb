''' <summary>
''' All members are Shared and delegate to PaymentDataAccess by stored procedure name. _spName and
''' _payment keep only the values from the latest call.
''' </summary>
Public Class PaymentBus
    Private Shared _payment As EntityTier.PaymentEntity
    Private Shared _spName As String = String.Empty

#Region "List"

    ''' <summary>
    ''' List Payment And Return Arr
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        _spName = "Payment_List"
        ' A Nothing result gives an empty list. Otherwise Tables(0) must exist, because its count
        ' is not checked.
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction(_spName, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim payment As New EntityTier.PaymentEntity(dr)
                arr.Add(payment)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' List Payment And Return Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _spName = "Payment_List"
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "Payment"
            Return dt
        End If
        Return dt
    End Function
    ''' <summary>
    ''' List Payment And Return Hashtable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListHash() As Hashtable
        Dim listHash As New Hashtable
        _spName = "Payment_List"
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction("Payment_List", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim payment As New EntityTier.PaymentEntity(dr)
                ' Hashtable.Add throws ArgumentException on a repeated ID, so the procedure's IDs
                ' must be unique.
                listHash.Add(payment.ID, payment)
            Next
        End If
        Return listHash
    End Function
    '''' <summary>
    '''' List Payment And Return Arr
    '''' </summary>
    '''' <returns></returns>
    '''' <remarks></remarks>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        _spName = "Payment_ListActive"
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim payment As New EntityTier.PaymentEntity(dr)
                arr.Add(payment)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Get ArrayList Payment by Month And Year
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arr As New ArrayList
        _spName = "Payment_ListByMonthYear"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
        param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
        param.Add(New EntityTier.SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetActionByAr(_spName, param)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim payment As New EntityTier.PaymentEntity(dr)
                arr.Add(payment)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' List Payment And Return Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetTableListActive() As DataTable
        Dim arr As New ArrayList
        _spName = "Payment_ListActive"
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' The first table is returned with the name the data layer gave it, with no rename to
            ' Payment.
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
#End Region

#Region "GetItem"
    ''' <summary>
    '''get Payment by key
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.PaymentEntity
        _payment = New EntityTier.PaymentEntity
        _payment.ID = ID
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetAction("Payment_GetByID", _payment)
        ' Only ID is set on the entity sent to the procedure. A DataSet with no tables throws, and
        ' no matching row returns Nothing.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.PaymentEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
#End Region
#Region "Exist Number"
    ''' <summary>
    ''' Checking Number exist in Table Payment
    ''' </summary>
    ''' <param name="Number"></param>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <param name="storeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        _spName = "Payment_isExistNumber"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@Number", Number))
        param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
        param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
        param.Add(New EntityTier.SqlParamValueEntity("@StoreID", storeID))
        ' Any returned row means the number is taken within that month, year and store.
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetActionByAr(_spName, param)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True             ' is exist
        End If
        Return False
    End Function
#End Region
#Region "Insert"
    ''' <summary>
    ''' Insert New Payment Into Table Payment
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AddNew(ByVal obj As EntityTier.PaymentEntity) As Integer
        _spName = "Payment_Add"
        DataAccessTier.PaymentDataAccess.GetAction(_spName, obj)
        ' This always returns 1. The GetAction result is discarded, so it does not confirm the
        ' insert.
        Return 1 ' AddNew Successfull
    End Function
#End Region
#Region "Update"
    ''' <summary>
    ''' Update Payment Into Table Payment
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Update(ByVal obj As EntityTier.PaymentEntity) As Integer
        _spName = "Payment_Update"
        DataAccessTier.PaymentDataAccess.GetAction(_spName, obj)
        Return 1 ' Update Successfull
    End Function
#End Region
#Region "Save"
    ''' <summary>
    ''' Save Payment 
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Save(ByVal obj As EntityTier.PaymentEntity) As Integer
        _spName = "Payment_Save"
        DataAccessTier.PaymentDataAccess.GetAction(_spName, obj)
        Return 1
    End Function
#End Region
#Region "Delete"
    ''' <summary>
    ''' Delete Payment By Key In Table Payment
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Delete(ByVal obj As EntityTier.PaymentEntity) As Integer
        _spName = "Payment_Delete"
        DataAccessTier.PaymentDataAccess.GetAction(_spName, obj)
        Return 1 ' Update Successfull
    End Function

#End Region
#Region "UpdateStatus"
    ''' <summary>
    ''' Update Status Payment By Key In Table Payment
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        _spName = "Payment_UpdateStatus"
        _payment = New EntityTier.PaymentEntity
        _payment.ID = ID
        ' Only ID and Status are filled on the entity, and Status goes through as Object.
        _payment.Status = Status
        DataAccessTier.PaymentDataAccess.GetAction("Payment_UpdateStatus", _payment)
        Return 1 ' Update Successfull
    End Function
#End Region

#Region "Exist"
    ''' <summary>
    '''IsExist Payment by ID
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' This loads every payment on each call, and a duplicate ID throws before the lookup.
        If GetListHash.ContainsKey(ID) Then
            Return True ' is exist
        End If
        Return False
    End Function
#End Region
#Region "Auto Number Code"
    ''' <summary>
    ''' GetNewNumberPayment Function Two Parameter
    ''' </summary>
    ''' <param name="month"></param>
    ''' <param name="year"></param>
    ''' <param name="storeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetNewNumberPayment(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        ' Returns only the four-digit suffix (0001 for an empty month); the callers put the prefix,
        ' store and month before it. String.Empty signals a Nothing result or a caught error.
        Try
            Dim number As String = String.Empty
            _spName = "Payment_getMaxnumber"
            Dim param As New ArrayList
            param.Add(New EntityTier.SqlParamValueEntity("@Month", month))
            param.Add(New EntityTier.SqlParamValueEntity("@Year", year))
            param.Add(New EntityTier.SqlParamValueEntity("@StoreID", storeID))
            Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetActionByAr(_spName, param)
            If ds Is Nothing Then
                Return String.Empty
            End If
            Dim _str As String = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                _str = String.Empty
            Else
                _str = ds.Tables(0).Rows(0).Item(0).ToString
            End If
            ' A maximum of four or more characters is incremented, and anything shorter falls back
            ' to 0001. Example: PA0012 keeps 0012, becomes 13, then pads and trims to 0013.
            If _str.Length >= 4 Then
                _str = Microsoft.VisualBasic.Right(_str, 4)
                ' CInt throws on non-digit characters, which ends in the Catch. At 9999 the result
                ' 00010000 trims to 0000.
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
    ''' Search List Payment by Time Period
    ''' </summary>
    ''' <param name="fromDate">Khoang thoi gian bat dau</param>
    ''' <param name="toDate">Khoang thoi gian ket thuc</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        _spName = "Payment_ListInTimePeriod"
        Dim param As New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@FromDate", fromDate))
        param.Add(New EntityTier.SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = DataAccessTier.PaymentDataAccess.GetActionByAr(_spName, param)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The table is renamed Payment only on success. The date bounds reach the procedure
            ' unchanged.
            dt.TableName = "Payment"
            Return dt
        End If
        Return dt
    End Function
#End Region
End Class
