' Reads voucher-related records for a given month and year through
' RecoverVoucherDeletedDataAccess.GetActionByAr, and asks the database to recover a record by ID
' and table name. Every method follows the same path: it stores a command name in the shared SQL
' field, builds an ArrayList of SqlParamValueEntity values, passes both to GetActionByAr, and
' turns the reply into a return value. The methods need no call order, but they all write the one
' shared SQL field just before using it.
Imports EntityTier
Imports DataAccessTier

Public Class RecoverVoucherDeletedBus
    ''' <summary>
    ''' Holds the command name of the current call; each method overwrites it before calling the
    ''' data tier, so its earlier value never matters.
    ''' </summary>
    Private Shared SQL As String = String.Empty
    ''' <summary>
    ''' Each List method gets its result the same way: it returns the first table of the DataSet for
    ''' the requested month and year, or an empty DataTable when the data tier returns Nothing.
    ''' </summary>
    Public Shared Function ListAll(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbVouche_List_ActionAll"

            Dim listArr As New ArrayList

            ' The parameter names @month and @year must match what the database command expects.
            ' The values pass through unchecked, so month 13 reaches the command unchanged.
            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            ' A DataSet with zero tables is not Nothing, so Tables(0) raises an exception here,
            ' and the Catch block rethrows it to the caller.
            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            ' Any failure from the data tier reaches the caller as an exception rather than as an
            ' empty table.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same flow as ListAll, with a different command name. Callers get column names from whatever
    ''' the command returns.
    ''' </summary>
    Public Shared Function ListReceipt(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbVoucher_Receipt_Details_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow, with a different command name.
    ''' </summary>
    Public Shared Function ListPayment(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbVoucher_Payment_Details_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow, with a different command name.
    ''' </summary>
    Public Shared Function ListImport(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbImport_Voucher_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ListExport(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbExport_Voucher_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow, with a different command name.
    ''' </summary>
    Public Shared Function ListOrder(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbOrder_Voucher_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ListAddDebitVendor(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbAdd_Debit_Vendor_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow; only the command name differs from ListAddDebitVendor.
    ''' </summary>
    Public Shared Function ListAddDebitCustomer(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbAdd_Debit_Customer_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow, with a different command name.
    ''' </summary>
    Public Shared Function ListSaleReturn(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbSale_Return_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same month and year flow, with a different command name.
    ''' </summary>
    Public Shared Function ListExportVendor(ByVal month As Integer, ByVal year As Integer) As DataTable
        Try
            SQL = "dbExport_Vendor_ActionAll"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@month", month))
            listArr.Add(New SqlParamValueEntity("@year", year))

            Dim ds As DataSet = DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            If ds IsNot Nothing Then Return ds.Tables(0)
            Return New DataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Asks the database to recover the record whose ID and table name are given. Both are sent as
    ''' parameters, not joined into the command text.
    ''' </summary>
    Public Shared Function RecoverVoucherByID_tableName(ByVal ID As String, ByVal tableName As String) As Integer
        Try
            SQL = "dbRecoverVoucherByID_tableName"

            Dim listArr As New ArrayList

            listArr.Add(New SqlParamValueEntity("@ID", ID))
            listArr.Add(New SqlParamValueEntity("@tableName", tableName))

            ' The returned DataSet is discarded, so nothing the command reports back, such as
            ' affected rows, reaches the caller.
            DataAccessTier.RecoverVoucherDeletedDataAccess.GetActionByAr(SQL, listArr)

            ' Returns 1 whenever GetActionByAr does not throw, even if no record matched the ID.
            ' An exception is the only way a failure shows.
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
