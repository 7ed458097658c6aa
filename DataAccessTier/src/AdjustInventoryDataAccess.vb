' Sends inventory-adjustment requests to the proc_AdjustInventory stored procedure and returns its
' result sets as a DataSet. GetAction fills the parameters from an AdjustInventoryEntity, and
' GetActionByAr fills them from a list of name/value pairs. Both put @Action first and open a
' connection through the inherited OpenConnection.
Imports System.Data.SqlClient
Imports EntityTier
Public Class AdjustInventoryDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As AdjustInventoryEntity = Nothing) As DataSet
        Dim DS As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Try
            DS = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Sign", .Sign)
                    cmd.Parameters.AddWithValue("@Number", .Number)
                    ' Dates in year 1900 or earlier are sent as Nothing, including an unset Date
                    ' whose year is 1. The same check guards @UpdateTime.
                    cmd.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@Status", .Status)
                    cmd.Parameters.AddWithValue("@RootID", .RootID)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 1000 is far above the SqlCommand default of 30, and
            ' long adjustments are not cut off at that default.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AdjustInventory"
            da = New SqlDataAdapter(cmd)
            da.Fill(DS)
            Return DS
        Catch ex As Exception
            ' ToString shows the exception type and stack trace, not just the message, before the
            ' empty DataSet is returned.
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
                For Each i In arrSql
                    cmd.Parameters.AddWithValue(i.Param, i.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AdjustInventory"
            da = New SqlDataAdapter(cmd)
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            ' The procedure name is appended straight after the message text, with no separator,
            ' so the box shows which procedure failed.
            MsgBox(ex.Message & "proc_AdjustInventory")
            Return New DataSet
        End Try
    End Function
End Class
