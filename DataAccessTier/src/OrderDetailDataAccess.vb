' Sends order line requests to the stored procedure appOrderDetail and returns the result sets as
' a DataSet. Callers pass either an OrderDetailEntity, whose fields all become named parameters,
' or an ArrayList of SqlParamValueEntity pairs to send a chosen subset. In both paths the action
' value is the first parameter added. Errors never leave the method: they are shown in a message
' box and an empty DataSet is returned.
Imports System.Data.SqlClient
Imports EntityTier

Public Class OrderDetailDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As OrderDetailEntity = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            ' Amount, TaxAmount and the other derived figures are sent exactly as stored on the
            ' entity. Nothing here computes them from Quantity, UnitPrice or TaxRate, so the
            ' caller must set them consistently before the call.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue(My.Resources.constID, .ID)
                    cmd.Parameters.AddWithValue(My.Resources.constOrderID, .OrderID)
                    cmd.Parameters.AddWithValue(My.Resources.constUnitID, .UnitID)
                    cmd.Parameters.AddWithValue(My.Resources.constUnitID2, .UnitID2)
                    cmd.Parameters.AddWithValue(My.Resources.constProductID, .ProductID)
                    cmd.Parameters.AddWithValue(My.Resources.constDescription, .Description)
                    cmd.Parameters.AddWithValue(My.Resources.constNote, .Note)
                    cmd.Parameters.AddWithValue(My.Resources.constQuantity, .Quantity)
                    cmd.Parameters.AddWithValue(My.Resources.constQuantity2, .Quantity2)
                    cmd.Parameters.AddWithValue(My.Resources.constUnitPrice, .UnitPrice)
                    cmd.Parameters.AddWithValue(My.Resources.constAmount, .Amount)
                    cmd.Parameters.AddWithValue(My.Resources.constTaxRate, .TaxRate)
                    cmd.Parameters.AddWithValue(My.Resources.constTaxAmount, .TaxAmount)
                    cmd.Parameters.AddWithValue(My.Resources.constSpec, .Spec)
                    cmd.Parameters.AddWithValue(My.Resources.constUnitPriceNoneVAT, .UnitPriceNoneVAT)
                    cmd.Parameters.AddWithValue(My.Resources.constAmountNoneVAT, .AmountNoneVAT)
                    cmd.Parameters.AddWithValue(My.Resources.constQuantityRate, .QuantityRate)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' After 1000 seconds the command times out, and the Catch turns that into an empty
            ' DataSet.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderDetail"
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            If arrSql IsNot Nothing Then
                ' Parameters are added after the action in list order. Stored procedure parameters
                ' are matched by name, so their order within the list does not matter.
                For Each sql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(sql.Param, sql.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderDetail"
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only ex.Message is shown here, while GetAction displays ex.ToString with its stack
            ' trace.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
