' Runs the spr_PayableBalance stored procedure and returns its result sets as a DataSet. Both
' functions build a SqlCommand on a connection from the inherited OpenConnection and always send
' @Action first. GetAction then adds parameters from a PayableBalanceEntity, and GetActionByAr
' adds them from a caller-built list. Errors never reach the caller; they are shown in a message
' box and an empty DataSet comes back.
Imports EntityTier
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class PayableBalanceDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As PayableBalanceEntity = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@VendorID", .VendorID)
                    cmd.Parameters.AddWithValue("@Year", .Year)
                    cmd.Parameters.AddWithValue("@OpenDebit", .OpenDebit)
                    cmd.Parameters.AddWithValue("@OpenCredit", .OpenCredit)
                    ' Debit01 to Debit12 and Credit01 to Credit12 each map to their own numbered
                    ' parameter. Adding or renaming one means changing the entity, this list and
                    ' the procedure together.
                    cmd.Parameters.AddWithValue("@Debit01", .Debit01)
                    cmd.Parameters.AddWithValue("@Debit02", .Debit02)
                    cmd.Parameters.AddWithValue("@Debit03", .Debit03)
                    cmd.Parameters.AddWithValue("@Debit04", .Debit04)
                    cmd.Parameters.AddWithValue("@Debit05", .Debit05)
                    cmd.Parameters.AddWithValue("@Debit06", .Debit06)
                    cmd.Parameters.AddWithValue("@Debit07", .Debit07)
                    cmd.Parameters.AddWithValue("@Debit08", .Debit08)
                    cmd.Parameters.AddWithValue("@Debit09", .Debit09)
                    cmd.Parameters.AddWithValue("@Debit10", .Debit10)
                    cmd.Parameters.AddWithValue("@Debit11", .Debit11)
                    cmd.Parameters.AddWithValue("@Debit12", .Debit12)

                    cmd.Parameters.AddWithValue("@Credit01", .Credit01)
                    cmd.Parameters.AddWithValue("@Credit02", .Credit02)
                    cmd.Parameters.AddWithValue("@Credit03", .Credit03)
                    cmd.Parameters.AddWithValue("@Credit04", .Credit04)
                    cmd.Parameters.AddWithValue("@Credit05", .Credit05)
                    cmd.Parameters.AddWithValue("@Credit06", .Credit06)
                    cmd.Parameters.AddWithValue("@Credit07", .Credit07)
                    cmd.Parameters.AddWithValue("@Credit08", .Credit08)
                    cmd.Parameters.AddWithValue("@Credit09", .Credit09)
                    cmd.Parameters.AddWithValue("@Credit10", .Credit10)
                    cmd.Parameters.AddWithValue("@Credit11", .Credit11)
                    cmd.Parameters.AddWithValue("@Credit12", .Credit12)

                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_PayableBalance"
            Dim apt As New SqlDataAdapter(cmd)
            ' Fill adds one DataTable per result set the procedure returns, named Table, Table1
            ' and so on, so a second result set is read as Tables(1).
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            ' This shows the full exception text with its stack trace, while GetActionByAr shows
            ' only the message. The returned DataSet has no tables, so callers indexing Tables(0)
            ' must check Tables.Count first.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' Each list item must be a SqlParamValueEntity, and its Param is used verbatim as the
    ''' parameter name. Any other item type throws inside the loop and ends in the message box.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arrSql IsNot Nothing Then
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_PayableBalance"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
