Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
''' <summary>
''' Runs any stored procedure by name and returns its first result set as a DataTable.
''' </summary>
Public Class ReportDataAccess : Inherits BaseData
    Public Shared Function GetTableForReport(ByVal storeName As String, Optional ByVal arrSql As ArrayList = Nothing) As DataTable
        Try
            Dim dtNew As New DataTable
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            If Not arrSql Is Nothing Then
                For Each sqlParamValue As SqlParamValueEntity In arrSql
                    oCommand.Parameters.AddWithValue(sqlParamValue.Param, sqlParamValue.Value)
                Next
            End If
            oCommand.CommandType = CommandType.StoredProcedure
            oCommand.CommandText = storeName
            oCommand.CommandTimeout = 1000
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            If ds2.Tables.Count > 0 Then
                ' The table still belongs to ds2, so adding it to another DataSet throws unless it
                ' is removed from ds2 or copied first.
                dtNew = ds2.Tables(0)
                ' The table is renamed to the procedure name so callers can tell which report it
                ' came from. Since it is the same object, ds2's table is renamed too.
                dtNew.TableName = storeName
            End If
            GetTableForReport = dtNew
        Catch ex As Exception
            MsgBox(ex.ToString)
            GetTableForReport = New DataTable
        End Try
    End Function
End Class
