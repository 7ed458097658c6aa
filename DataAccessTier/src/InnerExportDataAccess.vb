' Maps an InnerExportEntity onto the GetActionIDXE stored procedure, or passes caller-built
' parameter pairs to the same procedure, and returns the filled DataSet. Each call gets its
' connection from the inherited OpenConnection, adds @Action first and then the entity or list
' values, and fills through a SqlDataAdapter. The four date fields (Date, DueDate, UpdateTime and
' ImportDate) share one rule: a year of 1900 or less sends no value. Exceptions are shown and
' replaced by an empty DataSet.
Imports System.Data.SqlClient
Public Class InnerExportDataAccess : Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.InnerExportEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                With obj
                    sqlCom.Parameters.AddWithValue("@ID", .ID)
                    sqlCom.Parameters.AddWithValue("@InnerExportTypeID", .InnerExportTypeID)
                    sqlCom.Parameters.AddWithValue("@Sign", .Sign)
                    sqlCom.Parameters.AddWithValue("@OrderID", .OrderID)
                    sqlCom.Parameters.AddWithValue("@Number", .Number)
                    ' IIf evaluates both branches and returns Object, so the result is either a
                    ' boxed Date or Nothing; Nothing leaves the parameter's Value null.
                    sqlCom.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    sqlCom.Parameters.AddWithValue("@DueDate", IIf(.DueDate.Year <= 1900, Nothing, .DueDate))
                    sqlCom.Parameters.AddWithValue("@DueDayQuantity", .DueDayQuantity)
                    sqlCom.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    sqlCom.Parameters.AddWithValue("@CustomerName", .CustomerName)
                    sqlCom.Parameters.AddWithValue("@CustomerAddress", .CustomerAddress)
                    sqlCom.Parameters.AddWithValue("@CustomerTaxCode", .CustomerTaxCode)
                    sqlCom.Parameters.AddWithValue("@Receiver", .Receiver)
                    sqlCom.Parameters.AddWithValue("@Description", .Description)
                    sqlCom.Parameters.AddWithValue("@Doccument", .Doccument)
                    sqlCom.Parameters.AddWithValue("@ImportID", .ImportID)
                    sqlCom.Parameters.AddWithValue("@EmployeeID", .EmployeeID)
                    ' Amounts go through AddWithValue, which infers each SQL type from the .NET
                    ' type of the property rather than from the procedure's declaration.
                    sqlCom.Parameters.AddWithValue("@Debt", .Debt)
                    sqlCom.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    sqlCom.Parameters.AddWithValue("@UserID", .UserID)
                    sqlCom.Parameters.AddWithValue("@Status", .Status)
                    sqlCom.Parameters.AddWithValue("@RootID", .RootID)
                    sqlCom.Parameters.AddWithValue("@Extras", .Extras)
                    sqlCom.Parameters.AddWithValue("@ReceivedAmount", .ReceivedAmount)
                    sqlCom.Parameters.AddWithValue("@StoreID", .StoreID)
                    ' ImportDate uses the same cut-off: a year of 1901 is sent, while 1900 is not.
                    sqlCom.Parameters.AddWithValue("@ImportDate", IIf(.ImportDate.Year <= 1900, Nothing, .ImportDate))
                End With
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            ' The procedure name is set after the parameters, but any order works as long as
            ' everything is in place before Fill.
            sqlCom.CommandText = "GetActionIDXE"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Unlike GetActionByAr, this shows the full exception text with its stack trace.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not arrSql Is Nothing Then
                ' Entries are added in list order after @Action; a null list sends @Action alone.
                For Each item As EntityTier.SqlParamValueEntity In arrSql
                    sqlCom.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionIDXE"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
