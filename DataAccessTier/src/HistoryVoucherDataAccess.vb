' Runs the spd_Voucher_History stored procedure with Action plus any name/value pairs the caller
' supplies, and returns the procedure's result sets as a DataSet. Each call gets its connection
' through the inherited OpenConnection. On failure it shows the exception message and returns an
' empty DataSet.
Imports EntityTier
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports SMcommon.DateTimeProc

Public Class HistoryVoucherDataAccess
    Inherits BaseData
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            If Not arrSql Is Nothing Then
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "spd_Voucher_History"
            cmd.CommandTimeout = 1000
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Apart from this dialog, a caller sees a failure only as a DataSet with no tables.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
