' Passes adjustment detail lines to proc_AdjustInventoryDetail and returns its result sets as a
' DataSet. Each line carries the adjustment ID, two unit/quantity pairs, a code, text fields, a
' unit price and an amount. GetAction maps these from an AdjustInventoryDetailEntity, while
' GetActionByAr accepts any parameters the caller supplies. Unlike the header class, no date
' fields are sent, so no year check appears here.
Imports System.Data.SqlClient
Imports EntityTier
Public Class AdjustInventoryDetailDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As AdjustInventoryDetailEntity = nothing) As DataSet
        Dim DS As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Try
            DS = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Passing no entity sends only @Action.
            If Not obj Is Nothing Then
                With obj
                    ' No @ID is sent for the detail itself, so the first entity value is
                    ' @AdjustInventoryID.
                    cmd.Parameters.AddWithValue("@AdjustInventoryID", .AdjustInventoryID)
                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    ' UnitID2 and Quantity2 are sent separately from UnitID and Quantity, and this
                    ' code does no conversion between the two pairs.
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@Code", .Code)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("@Quantity2", .Quantity2)
                    cmd.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    ' Amount is passed exactly as the entity holds it and is not computed here
                    ' from Quantity and UnitPrice.
                    cmd.Parameters.AddWithValue("@Amount", .Amount)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AdjustInventoryDetail"
            da = New SqlDataAdapter(cmd)
            da.Fill(DS)
            Return DS
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Dim dt As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim i As SqlParamValueEntity
        Try
            dt = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not arrSql Is Nothing Then
                ' Param becomes the parameter name exactly as given, and any element that is not a
                ' SqlParamValueEntity fails the cast and lands in the Catch.
                For Each i In arrSql
                    cmd.Parameters.AddWithValue(i.Param, i.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AdjustInventoryDetail"
            da = New SqlDataAdapter(cmd)
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message & "proc_AdjustInventoryDetail")
            Return New DataSet
        End Try
    End Function
End Class
