''' <summary>
''' Runs LogoProcedure with the ID, Value and Hide fields of a LogoEntity.
''' </summary>
Public Class LogoDataAccess
    Inherits BaseData

#Region "Methods"
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.LogoEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            If (Not obj Is Nothing) Then
                With obj
                    sql.Parameters.AddWithValue("@ID", .ID)
                    sql.Parameters.AddWithValue("@Value", .Value)
                    sql.Parameters.AddWithValue("@Hide", .Hide)
                End With
            End If
            sql.CommandType = CommandType.StoredProcedure
            ' CommandTimeout counts seconds, so 1000 lets the procedure run for about 16.7 minutes
            ' before a timeout exception is raised.
            sql.CommandTimeout = 1000
            sql.CommandText = "LogoProcedure"
            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            ' Fill adds one table per result set the procedure returns, named Table, Table1 and so
            ' on.
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' Items must be SqlParamValueEntity values whose Param matches a LogoProcedure parameter. A
    ''' failure shows only the exception message and returns an empty DataSet.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            If (Not arParamValue Is Nothing) Then
                ' For Each casts every item to SqlParamValueEntity, so an item of any other type
                ' throws InvalidCastException, which the Catch turns into a message and an empty
                ' DataSet.
                For Each param As EntityTier.SqlParamValueEntity In arParamValue
                    ' Param is used as the parameter name unchanged, so it has to match the name
                    ' the procedure declares.
                    sql.Parameters.AddWithValue(param.Param, param.Value)
                Next
            End If
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandTimeout = 1000
            sql.CommandText = "LogoProcedure"

            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region
End Class
