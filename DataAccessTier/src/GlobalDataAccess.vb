' Runs the spd_Global stored procedure and returns its result sets as a DataSet. Beyond Action,
' parameters come either from parallel name and value arrays in GetAction or from an ArrayList of
' SqlParamValueEntity pairs in GetActionByAr. Unlike the other data-access classes, errors here
' are rethrown to the caller instead of being shown and replaced by an empty DataSet.
Imports EntityTier

Public Class GlobalDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal params() As String = Nothing, Optional ByVal values() As Object = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            ' Names and values pair by index, and the loop runs over params, so values must hold
            ' at least params.Length items. For params {"A", "B"} and values {1, 2}, A gets 1 and
            ' B gets 2. If either array is Nothing, no extra parameters are sent.
            If Not params Is Nothing And Not values Is Nothing Then
                For i As Integer = 0 To params.Length - 1
                    cmd.Parameters.AddWithValue(params(i).ToString, values(i))
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Global"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Callers of both methods must handle exceptions themselves, because nothing here
            ' returns an empty DataSet.
            Throw ex
        End Try
    End Function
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
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Global"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
