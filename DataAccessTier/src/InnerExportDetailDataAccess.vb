' Passes an InnerExportDetailEntity, or a caller-built parameter list, to the GetActionIDXEDT
' stored procedure alongside an @Action value and returns the resulting DataSet. The entity path
' sends product, unit, quantity, price, tax and cost values, several of them paired with a
' 2-suffixed twin, plus InnerExportID and finished-product fields. Only UpdateTime is filtered: a
' year of 1900 or less is sent without a value. Failures display a message box and yield an empty
' DataSet.
Imports System.Data.SqlClient
Public Class InnerExportDetailDataAccess : Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.InnerExportDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            ' With no entity, all 28 detail fields are omitted and only @Action reaches the
            ' procedure.
            If Not obj Is Nothing Then
                With obj
                    sqlCom.Parameters.AddWithValue("@ID", .ID)
                    sqlCom.Parameters.AddWithValue("@InnerExportID", .InnerExportID)
                    sqlCom.Parameters.AddWithValue("@StoreID", .StoreID)
                    sqlCom.Parameters.AddWithValue("@UnitID", .UnitID)
                    ' UnitID2 and the other 2-suffixed values are independent parameters; nothing
                    ' here derives them from their unsuffixed pairs.
                    sqlCom.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    sqlCom.Parameters.AddWithValue("@ProductID", .ProductID)
                    sqlCom.Parameters.AddWithValue("@Code", .Code)
                    sqlCom.Parameters.AddWithValue("@Description", .Description)
                    sqlCom.Parameters.AddWithValue("@Note", .Note)
                    sqlCom.Parameters.AddWithValue("@Quantity", .Quantity)
                    sqlCom.Parameters.AddWithValue("@Quantity2", .Quantity2)
                    sqlCom.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    sqlCom.Parameters.AddWithValue("@UnitPrice2", .UnitPrice2)
                    sqlCom.Parameters.AddWithValue("@Amount", .Amount)
                    sqlCom.Parameters.AddWithValue("@Amount2", .Amount2)
                    ' TaxRate has no 2-suffixed twin, while TaxAmount and TaxAmount2 do. No amount
                    ' is computed from the rate here; all values arrive already calculated on the
                    ' entity.
                    sqlCom.Parameters.AddWithValue("@TaxRate", .TaxRate)
                    sqlCom.Parameters.AddWithValue("@TaxAmount", .TaxAmount)
                    sqlCom.Parameters.AddWithValue("@TaxAmount2", .TaxAmount2)
                    sqlCom.Parameters.AddWithValue("@CostAmount", .CostAmount)
                    sqlCom.Parameters.AddWithValue("@CostAmount2", .CostAmount2)
                    sqlCom.Parameters.AddWithValue("@UnitCostPrice", .UnitCostPrice)
                    sqlCom.Parameters.AddWithValue("@UnitCostPrice2", .UnitCostPrice2)
                    ' Same year-1900 cut-off as the other date parameters: an unset UpdateTime
                    ' (year 1) sends no value.
                    sqlCom.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    sqlCom.Parameters.AddWithValue("@UserID", .UserID)
                    sqlCom.Parameters.AddWithValue("@Spec", .Spec)
                    sqlCom.Parameters.AddWithValue("@FinishedProductID", .FinishedProductID)
                    sqlCom.Parameters.AddWithValue("@FinishedProductName", .FinishedProductName)
                    sqlCom.Parameters.AddWithValue("@QtyFinishedProduct", .QtyFinishedProduct)
                End With
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionIDXEDT"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' ToString includes the stack trace. The empty DataSet has no tables, so by the result
            ' alone callers cannot tell a failure from an action whose procedure returned no
            ' result set.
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
                ' Parameter names come from each entry's Param unchanged. A list item of any type
                ' other than SqlParamValueEntity throws on the cast and is caught below.
                For Each item As EntityTier.SqlParamValueEntity In arrSql
                    sqlCom.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionIDXEDT"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the message is shown here, not the stack trace that GetAction displays.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
