' Runs the spProduct stored procedure for product records and hands back whatever result sets it
' returns as a DataSet. Both functions build one SqlCommand on the connection from OpenConnection
' and always pass the caller's Action string as @Action. They then add either every field of a
' ProductEntity or a caller-built list of name/value pairs. Neither keeps state between calls, and
' on any exception the error text is shown in a message box and an empty DataSet is returned
' instead.
Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports EntityTier
Public Class ProductDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ProductEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Name", obj.Name)
                cmd.Parameters.AddWithValue("@BuyPrice", obj.BuyPrice)
                cmd.Parameters.AddWithValue("@CategoryID", obj.CategoryID)
                cmd.Parameters.AddWithValue("@Diameter", obj.Diameter)
                cmd.Parameters.AddWithValue("@Formula", obj.Formula)
                cmd.Parameters.AddWithValue("@Length", obj.Length)
                cmd.Parameters.AddWithValue("@MaxQuantity", obj.MaxQuantity)
                cmd.Parameters.AddWithValue("@MinQuantity", obj.MinQuantity)
                cmd.Parameters.AddWithValue("@Name2", obj.Name2)
                cmd.Parameters.AddWithValue("@Note", obj.Note)
                cmd.Parameters.AddWithValue("@QuantityRate", obj.QuantityRate)
                cmd.Parameters.AddWithValue("@SalePrice", obj.SalePrice)
                cmd.Parameters.AddWithValue("@Spec", obj.Spec)
                cmd.Parameters.AddWithValue("@Status", obj.Status)
                cmd.Parameters.AddWithValue("@TaxRate", obj.TaxRate)
                cmd.Parameters.AddWithValue("@ProfitRate", obj.ProfitRate)
                cmd.Parameters.AddWithValue("@Thick", obj.Thick)
                cmd.Parameters.AddWithValue("@UnitID", obj.UnitID)
                cmd.Parameters.AddWithValue("@UnitID2", obj.UnitID2)
                cmd.Parameters.AddWithValue("@UnitOut", obj.UnitOut)
                cmd.Parameters.AddWithValue("@UnitIn", obj.UnitIn)
                ' An UpdateTime in year 1900 or earlier, such as an unassigned DateTime whose year
                ' is 1, is passed as Nothing instead of the date. A value in year 1901 or later is
                ' sent as is.
                cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue("@UserID", obj.UserID)
                cmd.Parameters.AddWithValue("@Wide", obj.Wide)
                cmd.Parameters.AddWithValue("@SalePrice2", obj.SalePrice2)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so a slow procedure may run for roughly sixteen
            ' minutes before the command fails.
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spProduct"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
    ''' <summary>
    ''' Parameters are added in list order, each element read as a SqlParamValueEntity. An element
    ''' of another type throws during the loop, and that ends in the message box and an empty
    ''' DataSet.
    ''' </summary>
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
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spProduct"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
End Class
