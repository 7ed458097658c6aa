' Calls the spProductSalePrice stored procedure for sale prices keyed by product and customer and
' returns its result sets as a DataSet. GetAction maps a ProductSalePriceEntity's six fields to
' parameters, while GetActionByAr sends arbitrary name/value pairs. Both always send @Action first
' and turn any exception into a message box and an empty DataSet.
Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports EntityTier
Public Class ProductSalePriceDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ProductSalePriceEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    ' Date is sent without the year-1900 check used for dates in the other classes
                    ' here, so whatever value Date holds reaches the procedure unchanged.
                    cmd.Parameters.AddWithValue("@Date", .Date)
                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    cmd.Parameters.AddWithValue("@SalePrice", .SalePrice)
                    cmd.Parameters.AddWithValue("@SalePrice2", .SalePrice2)
                    cmd.Parameters.AddWithValue("@SalePrice3", .SalePrice3)
                End With
            End If
            ' No CommandTimeout is set, so the SqlCommand default of 30 seconds applies rather
            ' than the 1000 seconds used by the other data-access classes shown.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "spProductSalePrice"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                For Each pv As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(pv.Param, pv.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "spProductSalePrice"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
End Class
