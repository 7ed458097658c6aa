Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier
''' <summary>
''' These are voucher-level fields for spImExportDirect. Line items go through
''' ImExportDirectDetailDataAccess.
''' </summary>
Public Class ImExportDirectDataAccess
    Inherits BaseData
    ''' <summary>
    ''' Runs the voucher-level stored procedure spImExportDirect and returns every result set it
    ''' produces as a DataSet. The Action string is always sent and tells the procedure what to do.
    ''' When obj is given, all of its voucher fields are sent as well. If anything fails, the error
    ''' is shown in a message box and an empty DataSet is returned instead of throwing, so callers
    ''' must check Tables.Count before reading Tables(0).
    ''' </summary>
    Public Shared Function GetAction(Action As String, Optional obj As ImExportDirectEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Without an entity only @Action is sent, so every other parameter the chosen action
            ' reads must have a default in the procedure.
            If obj IsNot Nothing Then
                With obj
                    ' AddWithValue infers each SQL type from the property's .NET type. Each name
                    ' must match a parameter of the procedure exactly, including @Doccument as
                    ' spelled.
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Sign", .Sign)
                    cmd.Parameters.AddWithValue("@Number", .Number)
                    ' @Date and @DueDate follow the @UpdateTime rule, where year 1900 or
                    ' earlier means unset. For example, an unassigned DueDate (year 1) becomes
                    ' Nothing, so the procedure's default applies instead of a date SQL
                    ' datetime cannot hold.
                    cmd.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    cmd.Parameters.AddWithValue("@DueDate", IIf(.DueDate.Year <= 1900, Nothing, .DueDate))
                    cmd.Parameters.AddWithValue("@DueDayQuantity", .DueDayQuantity)
                    cmd.Parameters.AddWithValue("@VendorID", .VendorID)
                    cmd.Parameters.AddWithValue("@Deliverer", .Deliverer)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@Doccument", .Doccument)
                    cmd.Parameters.AddWithValue("@ExportID", .ExportID)
                    cmd.Parameters.AddWithValue("@PurchaseCost", .PurchaseCost)
                    cmd.Parameters.AddWithValue("@ApportionTypeID", .ApportionTypeID)
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@Status", .Status)
                    cmd.Parameters.AddWithValue("@RootID", .RootID)
                    cmd.Parameters.AddWithValue("@DiscountAmount", .DiscountAmount)
                    cmd.Parameters.AddWithValue("@OrderVendorID", .OrderVendorID)
                    cmd.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    cmd.Parameters.AddWithValue("@CustomerName", .CustomerName)
                    cmd.Parameters.AddWithValue("@CustomerAddress", .CustomerAddress)
                    cmd.Parameters.AddWithValue("@CustomerTaxCode", .CustomerTaxCode)
                    cmd.Parameters.AddWithValue("@Receiver", .Receiver)
                    cmd.Parameters.AddWithValue("@EmployeeID", .EmployeeID)
                    cmd.Parameters.AddWithValue("@ReceivedAmount", .ReceivedAmount)
                    cmd.Parameters.AddWithValue("@DriverID", .DriverID)
                    cmd.Parameters.AddWithValue("@DriverTel", .DriverTel)
                    cmd.Parameters.AddWithValue("@NumberPlate", .NumberPlate)
                    cmd.Parameters.AddWithValue("@TelContact", .TelContact)
                    cmd.Parameters.AddWithValue("@IsCompareInvoice", .IsCompareInvoice)
                    cmd.Parameters.AddWithValue("@DiscountAmountVendor", .DiscountAmountVendor)
                End With
            End If
            ' With StoredProcedure, CommandText is taken as the procedure name and the parameters
            ' are bound by name, not by position.
            cmd.CommandType = CommandType.StoredProcedure
            ' At 1000 seconds the call can wait about 16.7 minutes before failing.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImExportDirect"
            Dim da As New SqlDataAdapter(cmd)
            ' Tables come back in result-set order (Table, Table1, ...).
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' ToString includes the exception type and stack trace as well as the message.
            MsgBox(ex.ToString)
            Return New DataSet()
        End Try
    End Function
    Public Shared Function GetActionByAr(Action As String, Optional arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arrSql IsNot Nothing Then
                ' Parameters are added in list order, but the procedure binds them by name, so
                ' order does not matter.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' This is the same 1000-second limit as GetAction, so both paths wait equally long on
            ' slow actions.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImExportDirect"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the message is shown here, unlike GetAction's full exception text.
            MsgBox(ex.Message)
            Return New DataSet()
        End Try
    End Function
End Class
