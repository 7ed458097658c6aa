' Runs the spImport stored procedure for import records and returns its result sets as a DataSet.
' Both functions open a command on OpenConnection and always send @Action, which tells the
' procedure what to do. They differ only in where the other parameters come from: GetAction maps
' an ImportEntity field by field, while GetActionByAr takes caller-built name/value pairs. Any
' error is shown in a message box and becomes an empty DataSet rather than an exception.
Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier

Public Class ImportDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ImportEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@ImportTypeID", .ImportTypeID)
                    cmd.Parameters.AddWithValue("@Number", .Number)
                    ' Dates in year 1900 or earlier are passed as Nothing instead of the date.
                    ' This includes an unset DateTime, which has year 1. For example, 1900-12-31
                    ' goes as Nothing, and 1901-01-01 goes as is.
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
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@Sign", .Sign)
                    cmd.Parameters.AddWithValue("@OrderVendorID", .OrderVendorID)
                    cmd.Parameters.AddWithValue("@objectName", .objectName)
                    cmd.Parameters.AddWithValue("@objectAddress", .objectAddress)
                    cmd.Parameters.AddWithValue("@objectTaxCode", .objectTaxCode)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' Value is in seconds, about 16 minutes.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImport"
            Dim da As New SqlDataAdapter(cmd)
            ' Fill adds one DataTable for each result set the procedure returns.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Shows the full exception text, stack trace included.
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
                ' Each list item must be a SqlParamValueEntity, or the For Each cast throws and
                ' control goes to Catch. Its Param must name a parameter spImport declares.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImport"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Shows only the message, unlike GetAction.
            MsgBox(ex.Message)
            Return New DataSet()
        End Try
    End Function
End Class
