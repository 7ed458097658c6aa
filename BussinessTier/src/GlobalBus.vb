' Lets the rest of the program run inventory, pricing, balance, period-closing, data-removal and
' backup procedures on the server with one Shared call each. Each method stores a procedure name
' in the shared sqlStr field, packs its arguments as SqlParamValueEntity pairs in an ArrayList,
' and hands both to GlobalDataAccess.GetActionByAr; three argument-free methods call GetAction
' instead. Reading methods turn the first cell of the first row into a Double, Integer, Boolean or
' Date, or return that row or the first table. When the reply is empty they fall back to 0, False,
' a blank row, Nothing or a fixed date. Maintenance methods ignore the reply and return 1, so only
' an exception signals failure. No state other than the procedure name survives between calls, and
' the shown code requires no particular call order.
Option Explicit On
Imports DataAccessTier
Imports System.Data.SqlClient
Imports EntityTier
''' <summary>
''' Shared-only wrapper over stored procedures. Each method sets the procedure name, wraps its
''' arguments as SqlParamValueEntity items in an ArrayList, and reads the first cell, row or table
''' of the reply. Errors are rethrown to the caller; getServerDatetime also shows them first.
''' </summary>
Public Class GlobalBus

    ''' <summary>
    ''' Holds only the name of the procedure about to run. Every method overwrites it just before
    ''' the data-access call, so no method reads a value left by another. Being Shared, one copy
    ''' serves all callers of the class.
    ''' </summary>
    Private Shared sqlStr As String = String.Empty

#Region "public function"
    ''' <summary>
    ''' Asks the server procedure GETDATE for its clock and returns the first cell of the first
    ''' table as a Date, keeping whatever time of day the server sent.
    ''' </summary>
    Public Shared Function getServerDatetime() As Date
        Try
            sqlStr = "GETDATE"
            ' No parameter list is needed here, so GetAction is given Nothing for both of its
            ' other arguments.
            Dim dt As DataSet = GlobalDataAccess.GetAction(sqlStr, Nothing, Nothing)
            ' When no DataSet comes back, the local clock's date is returned with its time cut to
            ' midnight; for example, a call made at 14:35 returns a value whose time part is
            ' 00:00.
            If (dt Is Nothing) Then
                Return Now.Date
            Else
                ' CDate converts the cell; a NULL cell or a value that is not a date makes CDate
                ' throw, and that exception reaches the Catch below.
                Dim now1 As Date = CDate(dt.Tables(0).Rows(0)(0))
                Return now1
            End If
        Catch ex As Exception
            ' The exception is shown and then rethrown, so callers never receive a date that
            ' was not read from the server.
            MsgBox(ex.ToString)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Passes product, store, code and a date range to GetQuantityInventory and returns the first
    ''' cell of the reply as a Double. An empty first table gives 0, so callers cannot tell "no
    ''' rows" apart from a zero quantity.
    ''' </summary>
    Public Shared Function GetQuantityInventory(ByVal ProductID As String, ByVal StoreID As String, ByVal code As String, ByVal fromDate As Date, ByVal toDate As Date) As Double
        Try
            sqlStr = "GetQuantityInventory"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            ' Tables(0) is indexed without a count check, so a reply with no table throws here
            ' instead of returning 0, unlike the readers further down that test Tables.Count
            ' first.
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                ' CDbl throws on a DBNull cell rather than giving 0, so a procedure that returns a
                ' single NULL row raises an exception instead of a zero quantity.
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            ' Throw ex passes on the same exception object, but its stack trace then begins at
            ' this line, unlike the bare Throw in getServerDatetime; every later Catch in the
            ' class does the same.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Takes the same arguments and uses the same first-cell reading and 0 fallback as
    ''' GetQuantityInventory; only the procedure name differs, so a change to one reader's handling
    ''' applies equally to the other.
    ''' </summary>
    Public Shared Function GetQuantity2Inventory(ByVal ProductID As String, ByVal StoreID As String, ByVal code As String, ByVal fromDate As Date, ByVal toDate As Date) As Double
        Try
            sqlStr = "GetQuantity2Inventory"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs getQuantityInventory_2Unit with the product, store, code and date range, and returns
    ''' the whole first row, so callers can read several columns from it instead of a single number.
    ''' </summary>
    Public Shared Function getQuantityInventory_2Unit(ByVal ProductID As String, ByVal StoreID As String, ByVal code As String, ByVal fromDate As Date, ByVal toDate As Date) As DataRow
        Try
            sqlStr = "getQuantityInventory_2Unit"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            ' With no rows, a new row from the same table is returned instead of Nothing. It is
            ' detached, holds each column at its default value and keeps the reply's column names,
            ' so callers can index it by name without a null check.
            If (dt.Rows.Count > 0) Then
                Return dt.Rows(0)
            Else : Return dt.NewRow
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads one Double for a product in a store, narrowed by an ImportID and a unitID, from the
    ''' first cell of the reply; an empty table gives 0. The three methods that follow have the same
    ''' shape and differ only in the key parameter and procedure name.
    ''' </summary>
    Public Shared Function getInQuantityByImportID_UnitID(ByVal ProductID As String, ByVal StoreID As String, ByVal ImportID As String, ByVal unitID As String) As Double
        Try
            sqlStr = "getInQuantityByImportID_UnitID"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@ImportID", ImportID))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function getOutQuantityByExportID_UnitID(ByVal ProductID As String, ByVal StoreID As String, ByVal ExportID As String, ByVal unitID As String) As Double
        Try
            sqlStr = "getOutQuantityByExportID_UnitID"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@ExportID", ExportID))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function getInQuantityBySaleReturnID_UnitID(ByVal ProductID As String, ByVal StoreID As String, ByVal saleReturnID As String, ByVal unitID As String) As Double
        Try
            sqlStr = "getInQuantityBySaleReturnID_UnitID"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@saleReturnID", saleReturnID))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function getInQuantityByExportVendorID_UnitID(ByVal ProductID As String, ByVal StoreID As String, ByVal ExportVendorID As String, ByVal unitID As String) As Double
        Try
            sqlStr = "getInQuantityByExportVendorID_UnitID"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@ExportVendorID", ExportVendorID))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#Region "Update Close Book"

    ''' <summary>
    ''' Runs UpdateCloseBalance for one month and year. The returned DataSet is never read and the
    ''' result is always 1, so success shows only as the absence of an exception.
    ''' </summary>
    Public Shared Function UpdateCloseBalance(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateCloseBalance"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            ' The reply is held in a local only to receive the call's result; nothing reads it.
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Follows the UpdateCloseBalance pattern for a different procedure: month and year in, 1 out,
    ''' and any failure thrown to the caller.
    ''' </summary>
    Public Shared Function UpdateCloseInventories(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateCloseInventories"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Month-and-year call on UpdateCloseInventories2; like its neighbours, it ignores whatever the
    ''' procedure returns.
    ''' </summary>
    Public Shared Function UpdateCloseInventories2(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateCloseInventories2"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs UpdateClosePayable for a month and year, returning 1 whenever the call does not throw.
    ''' </summary>
    Public Shared Function UpdateClosePayable(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateClosePayable"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Runs UpdateCloseReceivable with the same month and year parameters and the same constant 1
    ''' result as UpdateClosePayable above.
    ''' </summary>
    Public Shared Function UpdateCloseReceivable(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateCloseReceivable"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Runs UpdateAvgPriceByMonth for one month and year and returns 1; nothing from the reply is
    ''' checked.
    ''' </summary>
    Public Shared Function UpdateAvgPriceByMonth(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateAvgPriceByMonth"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes fromDate and toDate instead of a month and year. Nothing here compares the two dates,
    ''' so the handling of a reversed range is left to the procedure.
    ''' </summary>
    Public Shared Function UpdateAvgPriceByTime(ByVal fromDate As Date, ByVal toDate As Date) As Integer
        Try
            sqlStr = "UpdateAvgPriceByTime"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the first table produced by TableCustomer_Product for the date range, or Nothing
    ''' when no DataSet or no table comes back; callers have to test for Nothing before binding or
    ''' looping.
    ''' </summary>
    Public Shared Function TableCustomer_Product(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Try
            sqlStr = "TableCustomer_Product"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            ' AndAlso stops before Tables is read when ds is Nothing, so a missing reply yields
            ' Nothing instead of an exception.
            If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes only a year; the result is 1 whenever the procedure call returns without an exception.
    ''' </summary>
    Public Shared Function UpdateBalanceToNextYear(ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateBalanceToNextYear"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs CleanData through GetAction with no parameters and returns 1 unless the call throws.
    ''' </summary>
    Public Shared Function CleanData() As Integer
        Try
            sqlStr = "CleanData"
            Dim sqlParams As New ArrayList
            Dim ds As DataSet = GlobalDataAccess.GetAction(sqlStr, Nothing, Nothing)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Passes Nothing as the parameter list to GetActionByAr and ignores the reply; a result of 1
    ''' means only that no exception occurred.
    ''' </summary>
    Public Shared Function DeleteAllData() As Integer
        Try
            sqlStr = "DeleteAllData"
            GlobalDataAccess.GetActionByAr(sqlStr, Nothing)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Returns the first cell of GetSalePrice's reply for a product, unit and toDate as a Double,
    ''' or 0 for an empty table, so a zero price and a missing price look the same to callers.
    ''' </summary>
    Public Shared Function GetSalePrice(ByVal ProductID As String, ByVal toDate As Date, ByVal unitID As String) As Double
        Try
            sqlStr = "GetSalePrice"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the first row of GetUnitCostPrice's reply for a store, product, code and toDate.
    ''' Mind the argument order: storeID comes first here, while the quantity methods take ProductID
    ''' first.
    ''' </summary>
    Public Shared Function GetUnitCostPrice(ByVal storeID As String, ByVal ProductID As String, ByVal code As String, ByVal toDate As Date) As DataRow
        Try
            sqlStr = "GetUnitCostPrice"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@StoreID", storeID))
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return dt.Rows(0)
            Else
                ' A detached blank row with the table's schema stands in for a missing result, as
                ' in getQuantityInventory_2Unit. Its fields hold column defaults, so a caller
                ' converting a field has to allow for DBNull unless that column defines a default.
                Return dt.NewRow
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs insertHistoryUpdate for one year and returns 1 unless the call throws; the reply is not
    ''' read.
    ''' </summary>
    Public Shared Function insertHistoryUpdate(ByVal year As Integer) As Integer
        Try
            sqlStr = "insertHistoryUpdate"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the first cell of GetCloseReceivableObject's reply for one ObjectID up to toDate.
    ''' Unlike the quantity readers, it checks the table count first, so a reply with no table
    ''' yields 0 instead of throwing.
    ''' </summary>
    Public Shared Function GetCloseReceivableObject(ByVal ObjectID As String, ByVal toDate As Date) As Double
        Try
            sqlStr = "GetCloseReceivableObject"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ObjectID", ObjectID))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            ' A reply with zero tables and a reply whose first table has zero rows both end as 0,
            ' while a NULL first cell still throws from CDbl below.
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Applies the same table-count and row-count checks and 0 fallbacks as
    ''' GetCloseReceivableObject, for GetClosePayableObject.
    ''' </summary>
    Public Shared Function GetClosePayableObject(ByVal ObjectID As String, ByVal toDate As Date) As Double
        Try
            sqlStr = "GetClosePayableObject"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ObjectID", ObjectID))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The procedure name GetCloseEmpolyee is passed exactly as written; otherwise this repeats
    ''' GetCloseReceivableObject's table-count and row-count fallbacks to 0.
    ''' </summary>
    Public Shared Function GetCloseEmpolyee(ByVal ObjectID As String, ByVal toDate As Date) As Double
        Try
            sqlStr = "GetCloseEmpolyee"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ObjectID", ObjectID))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes only an exportID and returns the reply's first cell as a Double; zero tables or zero
    ''' rows both give 0.
    ''' </summary>
    Public Shared Function GetSumAmountExportAfter(ByVal exportID As String) As Double
        Try
            sqlStr = "GetSumAmountExportAfter"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@exportID", exportID))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes the same date-range parameters as TableCustomer_Product and also returns Nothing when
    ''' no DataSet or table comes back.
    ''' </summary>
    Public Shared Function TableVendor_Product(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Try
            sqlStr = "TableVendor_Product"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the first cell of GetNumberOfCode's reply as an Integer, or 0 when the table is
    ''' empty.
    ''' </summary>
    Public Shared Function GetNumberOfCode(ByVal ProductID As String, ByVal [Date] As Date, ByVal importID As String) As Integer
        Try
            sqlStr = "GetNumberOfCode"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            ' Date is a VB keyword, so the parameter is written [Date]; the SQL parameter name is
            ' still @Date.
            sqlParams.Add(New SqlParamValueEntity("@Date", [Date]))
            sqlParams.Add(New SqlParamValueEntity("@ImportID", importID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                ' CInt rounds half to even, so a cell of 2.5 becomes 2 and 3.5 becomes 4; a DBNull
                ' cell throws.
                Return CInt(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the reply has a row whose first cell converts to exactly 1.
    ''' </summary>
    Public Shared Function IsExistCode(ByVal productID As String, ByVal code As String) As Boolean
        Try
            sqlStr = "IsExistCode"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", productID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                ' Any other value, such as 0 or 2, gives False, as does an empty table. Because
                ' CInt rounds, a cell of 1.4 also counts as 1 and gives True.
                If (CInt(dt.Rows(0)(0)) = 1) Then
                    Return True
                Else : Return False
                End If
            Else : Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns ListCode's first table for a product, code, date and store, or Nothing when no
    ''' DataSet or table comes back, the same handling as TableCustomer_Product.
    ''' </summary>
    Public Shared Function ListCode(ByVal productID As String, ByVal code As String, ByVal [date] As Date, ByVal storeID As String) As DataTable
        Try
            sqlStr = "ListCode"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", productID))
            sqlParams.Add(New SqlParamValueEntity("@code", code))
            sqlParams.Add(New SqlParamValueEntity("@date", [date]))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", storeID))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#Region "backup database"
    ''' <summary>
    ''' Runs DeleteData over the fromDate to toDate range and returns 1 when no exception is raised;
    ''' the number of rows affected is not reported.
    ''' </summary>
    Public Shared Function DeleteData(ByVal fromDate As Date, ByVal toDate As Date) As Integer
        Try
            sqlStr = "DeleteData"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
            sqlParams.Add(New SqlParamValueEntity("@toDate", toDate))
            GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Runs BackupDatabase with the userID and returns 1 unless the call throws; the reply DataSet
    ''' is not examined.
    ''' </summary>
    Public Shared Function BackupDatabase(ByVal userID As String) As Integer
        Try
            sqlStr = "BackupDatabase"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@userID", userID))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    ''' <summary>
    ''' A month-and-year call like the close-book methods above; it returns 1 whatever the procedure
    ''' sends back.
    ''' </summary>
    Public Shared Function UpdateBalanceToNextMonth(ByVal month As Integer, ByVal year As Integer) As Integer
        Try
            sqlStr = "UpdateBalanceToNextMonth"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@month", month))
            sqlParams.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads one date from GetCloseBookByDate, which takes no parameters.
    ''' </summary>
    Public Shared Function GetCloseBookByDate() As Date
        Try
            sqlStr = "GetCloseBookByDate"
            ' As in the quantity readers, Tables(0) is indexed directly, so a reply without a
            ' table throws instead of reaching the fallback below.
            Dim dt As DataTable = GlobalDataAccess.GetAction(sqlStr, Nothing, Nothing).Tables(0)
            If dt.Rows.Count > 0 Then
                Return CDate(dt.Rows(0)(0))
            End If
            ' An empty table yields the fixed Date built here, so a successful call always hands
            ' back a usable Date rather than an exception or Nothing.
            Return New Date(2010, 1, 1)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Shared Function getOutQuantityByInnerExportID_UnitID(ByVal ProductID As String, ByVal StoreID As String, ByVal InnerExportID As String, ByVal unitID As String) As Double
        Try
            sqlStr = "getOutQuantityByInnerExportID_UnitID"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@ProductID", ProductID))
            sqlParams.Add(New SqlParamValueEntity("@StoreID", StoreID))
            sqlParams.Add(New SqlParamValueEntity("@InnerExportID", InnerExportID))
            sqlParams.Add(New SqlParamValueEntity("@unitID", unitID))
            Dim dt As DataTable = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams).Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes a receiptID. As in GetSumAmountExportAfter, zero tables or zero rows give 0, and a
    ''' NULL first cell throws from CDbl.
    ''' </summary>
    Public Shared Function GetSumAmountReceiptAfter(ByVal receiptID As String) As Double
        Try
            sqlStr = "GetSumAmountReceiptAfter"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@receiptID", receiptID))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Shared Function GetSumAmountPaymentAfter(ByVal paymentID As String) As Double
        Try
            sqlStr = "GetSumAmountPaymentAfter"
            Dim sqlParams As New ArrayList
            sqlParams.Add(New SqlParamValueEntity("@paymentID", paymentID))
            Dim ds As DataSet = GlobalDataAccess.GetActionByAr(sqlStr, sqlParams)
            If (ds.Tables.Count() = 0) Then
                Return 0
            End If
            Dim dt As DataTable = ds.Tables(0)
            If (dt.Rows.Count > 0) Then
                Return CDbl(dt.Rows(0)(0))
            Else : Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
