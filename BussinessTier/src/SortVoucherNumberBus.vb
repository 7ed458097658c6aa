Imports DataAccessTier
Imports EntityTier
''' <summary>
''' Renumbers vouchers of one store within one month of one year. Every method takes the same three
''' values and hands them to its own stored procedure. Nothing is returned, so the caller learns of
''' a problem only through an exception.
''' </summary>
Public Class SortVoucherNumberBus

    'create method SortReceipt(month,year,storeID)--------------------------------------
    Private Shared strSQL As String = String.Empty

    ''' <summary>
    ''' Renumbers receipt vouchers through sp_SortReceipt.
    ''' </summary>
    Public Shared Sub SortReceipt(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' Each method writes its own procedure name into the shared field strSQL at the start
            ' of the call. That field is read only by the data access call at the end, so a name
            ' left there by an earlier method is replaced before it is used.
            strSQL = "sp_SortReceipt"
            ' A fresh list is built on every call, so parameters from an earlier call never carry
            ' into this one. The list holds exactly three entries, in the order month, year,
            ' store.
            Dim arrInput As ArrayList = New ArrayList()
            ' These parameter names must match the ones the procedure declares. Month and year are
            ' not range-checked here, so a month of 0 or 13 reaches the procedure unchanged.
            arrInput.Add(New SqlParamValueEntity("@month", month))
            ' Year is passed as given, with no check that it has four digits or lies in any range.
            ' For example, a year of 24 reaches @year as 24, not 2024.
            arrInput.Add(New SqlParamValueEntity("@year", year))
            ' storeID reaches the parameter entity unchecked, so an empty string or Nothing is not
            ' caught here.
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            ' GetActionByAr receives the procedure name and the list built above. Any value it
            ' returns is not used, so for the caller a successful renumbering is only the absence
            ' of an exception.
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            ' Any failure from the data access call goes back to the caller. Nothing is logged or
            ' undone at this level.
            Throw ex
        End Try
    End Sub

    'create method SortReceiptBank(month,year,storeID)--------------------------------------
    Public Shared Sub SortReceiptBank(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' The parameters are the same as in SortReceipt and only the procedure name differs.
            ' The vouchers this renumbers are therefore handled apart from those SortReceipt
            ' renumbers, and each must be called when both need ordering.
            strSQL = "sp_SortReceiptBank"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers payment vouchers through sp_SortPayment, taking month, year and store in the same
    ''' order and meaning as SortReceipt.
    ''' </summary>
    Public Shared Sub SortPayment(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_SortPayment"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            ' Calling this twice with the same month, year and store runs the procedure twice,
            ' because nothing here records that a month was already renumbered.
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Bank payments have their own procedure, so running SortPayment does not reach them and the
    ''' two calls are independent of each other.
    ''' </summary>
    Public Shared Sub SortPaymentBank(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_SortPaymentBank"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub SortImport(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_SortImport"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Goes to sp_SortExport alone and does not run any of the other export procedures called in
    ''' this class.
    ''' </summary>
    Public Shared Sub SortExport(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_SortExport"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Goes to sp_SortOrder. Orders handled by SortOrderVendor go through a different procedure, so
    ''' running this does not run that one.
    ''' </summary>
    Public Shared Sub SortOrder(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_SortOrder"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The Vendor methods call procedures whose names say Supplier. Renaming either side needs the
    ''' string here changed too.
    ''' </summary>
    Public Shared Sub SortOrderVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' This name starts with a lower-case s while sp_SortOrder does not. The string is
            ' passed exactly as written, so whether the case matters depends on how the database
            ' compares names.
            strSQL = "sp_sortOrderSupplier"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Vendor maps to the Supplier procedure here as well, as in SortOrderVendor.
    ''' </summary>
    Public Shared Sub SortAddDebitVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_sortAddDebitSupplier"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            ' The three parameters keep the same names as every other method, so the Supplier
            ' procedure must declare @month, @year and @storeID just as the others do.
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Customer debit vouchers use their own procedure, separate from the Supplier one.
    ''' </summary>
    Public Shared Sub SortAddDebitCustomer(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' Like the other procedure names, this is a string literal, so a misspelling only
            ' shows up as an exception from the data access call at run time, not at compile time.
            strSQL = "sp_sortAddDebitCustomer"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sale returns are renumbered through sp_sortSaleReturn with the same month, year and store
    ''' inputs as the other methods.
    ''' </summary>
    Public Shared Sub SortSaleReturn(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_sortSaleReturn"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Vendor maps to sp_SortExportSupplier, following the same pattern as SortOrderVendor.
    ''' </summary>
    Public Shared Sub SortExportVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' The name mixes a capital S, as in sp_SortExport, with the Supplier suffix. Only the
            ' exact string here links this method to its procedure.
            strSQL = "sp_SortExportSupplier"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This takes a store, but StockTransferBus numbers and checks transfer numbers by month and
    ''' year only.
    ''' </summary>
    Public Shared Sub SortStockTransfer(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_sortStockTransfer"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            ' The store is still sent as @storeID here, so the procedure receives all three values
            ' like every other method in the class.
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' SortExport2 and SortInnerExport have separate procedures from SortExport. Renumbering one
    ''' kind leaves the others as they were.
    ''' </summary>
    Public Shared Sub SortExport2(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' The suffix 2 is part of the procedure name itself. Nothing is derived from
            ' SortExport's name at run time, and each literal stands on its own.
            strSQL = "sp_SortExport2"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub SortInnerExport(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            ' Inner exports have their own lower-case procedure name. Calling SortExport or
            ' SortExport2 does not run this one.
            strSQL = "sp_sortInnerExport"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Income vouchers are renumbered through sp_sortIncomeVoucher with the same month, year and
    ''' store inputs as the other methods.
    ''' </summary>
    Public Shared Sub SortIncomeVoucher(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_sortIncomeVoucher"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub SortAdjustInventory(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String)
        Try
            strSQL = "sp_sortAdjustInventory"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            arrInput.Add(New SqlParamValueEntity("@storeID", storeID))
            ' After this returns, strSQL keeps holding sp_sortAdjustInventory until the next
            ' method in the class writes its own name over it.
            SortVoucherNumberDataAccess.GetActionByAr(strSQL, arrInput)
        Catch ex As Exception
            ' An exception from any step above, including the data access call, leaves by this
            ' line. The rethrow keeps the type and message of the exception the caller receives.
            Throw ex
        End Try
    End Sub
End Class
