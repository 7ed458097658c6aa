' Maps an export record to the parameters of Export_Update_Insert_Select and returns the result
' sets the procedure produces. GetAction sends every field of an ExportEntity and turns dates of
' year 1900 or earlier into no value. GetActionByAr sends only the SqlParamValueEntity pairs given
' in an ArrayList. Both methods send @ActionMode first and allow 1000 seconds. Neither throws: a
' failure shows a message box and returns an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class ExportDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ExportEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    sqlComm.Parameters.AddWithValue("@ID", .ID)
                    sqlComm.Parameters.AddWithValue("@ExportTypeID", .ExportTypeID)
                    sqlComm.Parameters.AddWithValue("@OrderID", .OrderID)
                    sqlComm.Parameters.AddWithValue("@Number", .Number)
                    ' IIf evaluates both branches and returns Object. Any date of year 1900 or
                    ' earlier becomes Nothing, which SqlClient sends as not supplied. For example,
                    ' an unset Date has Year 1, and since 1 <= 1900 no value is sent, while a Date
                    ' whose Year is 2015 is sent as is.
                    sqlComm.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    ' Uses the same 1900 cutoff as @Date, so an unset DueDate reaches the
                    ' procedure as not supplied.
                    sqlComm.Parameters.AddWithValue("@DueDate", IIf(.DueDate.Year <= 1900, Nothing, .DueDate))
                    sqlComm.Parameters.AddWithValue("@DueDayQuantity", .DueDayQuantity)
                    sqlComm.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    sqlComm.Parameters.AddWithValue("@CustomerName", .CustomerName)
                    sqlComm.Parameters.AddWithValue("@CustomerAddress", .CustomerAddress)
                    sqlComm.Parameters.AddWithValue("@CustomerTaxCode", .CustomerTaxCode)
                    sqlComm.Parameters.AddWithValue("@Receiver", .Receiver)
                    sqlComm.Parameters.AddWithValue("@Description", .Description)
                    sqlComm.Parameters.AddWithValue("@Doccument", .Doccument)
                    sqlComm.Parameters.AddWithValue("@ImportID", .ImportID)
                    sqlComm.Parameters.AddWithValue("@EmployeeID", .EmployeeID)
                    sqlComm.Parameters.AddWithValue("@Debt", .Debt)
                    ' Uses the same 1900 cutoff as @Date, applied to UpdateTime.
                    sqlComm.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    sqlComm.Parameters.AddWithValue("@UserID", .UserID)
                    sqlComm.Parameters.AddWithValue("@Status", .Status)
                    sqlComm.Parameters.AddWithValue("@RootID", .RootID)
                    ' The parameter name differs from the property here: @Extra carries .Extras,
                    ' and below @Delivery carries .deliveryAddress. When renaming, the procedure's
                    ' parameter names must be matched, not the entity's.
                    sqlComm.Parameters.AddWithValue("@Extra", .Extras)
                    sqlComm.Parameters.AddWithValue("@ReceivedAmount", .ReceivedAmount)
                    sqlComm.Parameters.AddWithValue("@StoreID", .StoreID)
                    sqlComm.Parameters.AddWithValue("@Sign", .Sign)
                    sqlComm.Parameters.AddWithValue("@CustomerTel", .customerTel)
                    sqlComm.Parameters.AddWithValue("@Delivery", .deliveryAddress)
                    sqlComm.Parameters.AddWithValue("@DiscountAmount", .DiscountAmount)
                    sqlComm.Parameters.AddWithValue("@DiscountRate", .DiscountRate)
                    sqlComm.Parameters.AddWithValue("@isSaleKg", .isSaleKg)
                End With
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Export_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            ' ToString shows the exception type and stack trace, while GetActionByAr shows only
            ' Message.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(Action As String, Optional arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (arrSql IsNot Nothing) Then
                ' Each element is cast to SqlParamValueEntity, and its Param name is used
                ' verbatim. A different element type throws InvalidCastException into the Catch.
                For Each arr As SqlParamValueEntity In arrSql
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If

            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Export_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
