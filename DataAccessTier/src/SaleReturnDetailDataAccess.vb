' Sends sale-return-detail requests to the GetActionSaleReturnDetail stored procedure and returns
' its result sets as a DataSet. GetAction fills parameters from every field of one detail entity.
' GetActionByAr passes only the parameter-value pairs the caller lists. Both always add @Action so
' the procedure can branch on it. On any error, both show a message box and return an empty
' DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class SaleReturnDetailDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As SaleReturnDetailEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand


            cmd.Connection = OpenConnection()


            cmd.Parameters.AddWithValue("@Action", Action)

            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", obj.ID)
                    cmd.Parameters.AddWithValue("@SaleReturnID", obj.SaleReturnID)
                    cmd.Parameters.AddWithValue("@StoreID", obj.StoreID)

                    cmd.Parameters.AddWithValue("@ProductID", obj.ProductID)
                    cmd.Parameters.AddWithValue("@Code", .Code)
                    cmd.Parameters.AddWithValue("@UnitID", obj.UnitID)
                    cmd.Parameters.AddWithValue("@UnitID2", obj.UnitID2)
                    cmd.Parameters.AddWithValue("@Description", obj.Description)
                    cmd.Parameters.AddWithValue("@Note", obj.Note)

                    cmd.Parameters.AddWithValue("@Quantity", obj.Quantity)
                    cmd.Parameters.AddWithValue("@Quantity2", obj.Quantity2)
                    cmd.Parameters.AddWithValue("@UnitPrice", obj.UnitPrice)
                    cmd.Parameters.AddWithValue("@UnitCostPrice", obj.UnitCostPrice)
                    cmd.Parameters.AddWithValue("@Amount", obj.Amount)

                    cmd.Parameters.AddWithValue("@TaxRate", obj.TaxRate)
                    cmd.Parameters.AddWithValue("@TaxAmount", obj.TaxAmount)
                    cmd.Parameters.AddWithValue("@CostAmount", obj.CostAmount)


                    cmd.Parameters.AddWithValue("@UserID", obj.UserID)
                    ' A year of 1900 or earlier, such as year 1 in an unset DateTime, sends
                    ' Nothing instead of the date, so no placeholder date reaches the procedure.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                    cmd.Parameters.AddWithValue("@QtyInven", obj.QtyInven)

                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionSaleReturnDetail"
            Dim sda As New SqlDataAdapter(cmd)
            ' Fill adds one table for each result set the procedure returns, so an action that
            ' selects nothing yields a DataSet with no tables.
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Any failure lands here, including one from opening the connection. The caller then
            ' gets an empty DataSet, exactly as for an action with no results.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try

    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand


            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If arrSql IsNot Nothing Then

                ' Every list item must be a SqlParamValueEntity; any other object raises a cast
                ' error, which the Catch turns into a message and an empty DataSet.
                For Each itemSql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(itemSql.Param, itemSql.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionSaleReturnDetail"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function
End Class
