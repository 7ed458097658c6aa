' Sends stock-transfer detail lines to the GetActionStockTransferDetail stored procedure and
' returns its result sets as a DataSet. Each line carries an import store and an export store,
' along with product, units, quantities and price. GetAction builds parameters from one
' StockTransferDetailEntity, while GetActionByAr builds them from any list of name-value pairs.
' Both catch every error, show it, and return an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class StockTransferDetailDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As StockTransferDetailEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            ' Without an entity, only @Action is sent, so the procedure's other parameters receive
            ' no values from this call.
            If Not obj Is Nothing Then

                With obj

                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@StockTransferID", .StockTransferID)
                    cmd.Parameters.AddWithValue("@ImportStore", .ImportStore)
                    cmd.Parameters.AddWithValue("@ExportStore", .ExportStore)

                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@Code", .Code)
                    cmd.Parameters.AddWithValue("@Description", .Description)

                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)

                    cmd.Parameters.AddWithValue("@Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("@Quantity2", .Quantity2)

                    cmd.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    ' Amount is passed through as given; it is not computed here from Quantity and
                    ' UnitPrice.
                    cmd.Parameters.AddWithValue("@Amount", .Amount)

                    ' An UpdateTime with a year of 1900 or earlier, such as year 1 in a never-set
                    ' DateTime, is sent as Nothing instead of that date.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)


                End With

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStockTransferDetail"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try

    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim itemParamValue As SqlParamValueEntity

            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If Not arParamValue Is Nothing Then

                ' Because itemParamValue is declared as SqlParamValueEntity, each ArrayList
                ' element is cast as the loop reads it. An element of another type throws and ends
                ' in the Catch with an empty DataSet.
                For Each itemParamValue In arParamValue
                    cmd.Parameters.AddWithValue(itemParamValue.Param, itemParamValue.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStockTransferDetail"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function

End Class
