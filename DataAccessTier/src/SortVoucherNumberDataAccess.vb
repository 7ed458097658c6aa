' Runs the GetActionSortVoucherNumber stored procedure with an action name and optional
' caller-supplied parameter pairs, and returns its result sets as a DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class SortVoucherNumberDataAccess
    Inherits BaseData

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand


            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If arrSql IsNot Nothing Then

                For Each itemSql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(itemSql.Param, itemSql.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionSortVoucherNumber"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Failures are rethrown to the caller here rather than shown and swallowed, so this
            ' method never returns an empty DataSet because of an error.
            Throw ex
        End Try

    End Function
End Class
