''' <summary>
''' Runs MenuProcedure. The entity and string overloads below have no Try block, so database errors
''' reach the caller as exceptions instead of a message box.
''' </summary>
Public Class MenuDataAccess
    Inherits BaseData
#Region "Methods"
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.MenuEntity = Nothing) As DataSet
        Dim sql As New SqlClient.SqlCommand
        sql.CommandText = "MenuProcedure"
        sql.CommandType = Data.CommandType.StoredProcedure
        sql.Connection = OpenConnection()
        ' The timeout is in seconds; 1000 allows roughly 16.7 minutes.
        sql.CommandTimeout = 1000
        sql.Parameters.AddWithValue("@Action", Action)

        If Not obj Is Nothing Then
            With obj
                sql.Parameters.AddWithValue("@itemID", .itemID)
                sql.Parameters.AddWithValue("@parentID", .parentID)
                sql.Parameters.AddWithValue("@formID", .formID)
                sql.Parameters.AddWithValue("@prompt", .prompt)
                sql.Parameters.AddWithValue("@prompt2", .prompt2)
                sql.Parameters.AddWithValue("@picture", .picture)
                sql.Parameters.AddWithValue("@command", .command)
                sql.Parameters.AddWithValue("@type", .type)
                sql.Parameters.AddWithValue("@orderDisplay", .orderDisplay)
                sql.Parameters.AddWithValue("@actionValue", .actionValue)
                sql.Parameters.AddWithValue("@Limit", .Limit)
            End With
        End If

        ' The adapter runs the command once and each result set becomes a table in ds; a branch
        ' that returns no rows gives a DataSet with no tables rather than Nothing.
        Dim adapter As New SqlClient.SqlDataAdapter(sql)
        Dim ds As New DataSet
        adapter.Fill(ds)

        Return ds

    End Function
    Public Shared Function GetAction(ByVal Action As String, ByVal oldOrder As Integer, ByVal newOrder As Integer, Optional ByVal obj As EntityTier.MenuEntity = Nothing) As DataSet
        Dim sql As New SqlClient.SqlCommand
        sql.CommandText = "MenuProcedure"
        sql.CommandType = Data.CommandType.StoredProcedure
        sql.Connection = OpenConnection()
        sql.CommandTimeout = 1000
        sql.Parameters.AddWithValue("@Action", Action)
        sql.Parameters.AddWithValue("@oldOrder", oldOrder)
        sql.Parameters.AddWithValue("@newOrder", newOrder)

        ' obj is Optional; its fields are sent only when it is given.
        If Not obj Is Nothing Then
        With obj
            sql.Parameters.AddWithValue("@itemID", .itemID)
            sql.Parameters.AddWithValue("@parentID", .parentID)
            sql.Parameters.AddWithValue("@formID", .formID)
            sql.Parameters.AddWithValue("@prompt", .prompt)
            sql.Parameters.AddWithValue("@prompt2", .prompt2)
            sql.Parameters.AddWithValue("@picture", .picture)
            sql.Parameters.AddWithValue("@command", .command)
            sql.Parameters.AddWithValue("@type", .type)
            sql.Parameters.AddWithValue("@orderDisplay", .orderDisplay)
            sql.Parameters.AddWithValue("@actionValue", .actionValue)
        End With
        End If

        Dim adapter As New SqlClient.SqlDataAdapter(sql)
        Dim ds As New DataSet
        adapter.Fill(ds)

        Return ds

    End Function
    ''' <summary>
    ''' Takes plain strings instead of an entity. A string argument that is Nothing gives a
    ''' parameter whose value is null, and SqlClient leaves such a parameter out of the call, so the
    ''' procedure then uses its default or fails with a missing-parameter error.
    ''' </summary>
    Public Shared Function GetAction_(ByVal Action As String, ByVal itemID As String, ByVal newItemID As String, ByVal newParentID As String) As DataSet
        Dim sql As New SqlClient.SqlCommand
        sql.CommandText = "MenuProcedure"
        sql.CommandType = Data.CommandType.StoredProcedure
        sql.Connection = OpenConnection()
        sql.CommandTimeout = 1000
        sql.Parameters.AddWithValue("@Action", Action)
        sql.Parameters.AddWithValue("@itemID", itemID)
        sql.Parameters.AddWithValue("@newItemID", newItemID)
        sql.Parameters.AddWithValue("@newParentID", newParentID)

        Dim adapter As New SqlClient.SqlDataAdapter(sql)
        Dim ds As New DataSet
        adapter.Fill(ds)

        Return ds
    End Function
    ''' <summary>
    ''' parentID and userID are passed as strings, so AddWithValue sends them as nvarchar whatever
    ''' the procedure's column types are.
    ''' </summary>
    Public Shared Function GetAction_ParentID_UserID(ByVal Action As String, ByVal parentID As String, ByVal userID As String) As DataSet
        Dim sql As New SqlClient.SqlCommand
        sql.CommandText = "MenuProcedure"
        sql.CommandType = Data.CommandType.StoredProcedure
        ' The same Nothing rule as in GetAction_ applies here: a Nothing parentID or userID is
        ' left out of the call rather than sent as NULL.
        sql.Connection = OpenConnection()
        sql.CommandTimeout = 1000
        sql.Parameters.AddWithValue("@Action", Action)
        sql.Parameters.AddWithValue("@parentID", parentID)
        sql.Parameters.AddWithValue("@userID", userID)

        Dim adapter As New SqlClient.SqlDataAdapter(sql)
        Dim ds As New DataSet
        adapter.Fill(ds)

        Return ds
    End Function
    ''' <summary>
    ''' Unlike the other methods in this class, this one catches errors: it shows the message and
    ''' returns an empty DataSet. Every item must be a SqlParamValueEntity.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            If (Not arrSql Is Nothing) Then
                ' Each ArrayList item is cast to SqlParamValueEntity as the loop takes it; an item
                ' of another type throws InvalidCastException, which the Catch below reports.
                For Each param As EntityTier.SqlParamValueEntity In arrSql
                    ' The entity's Param string becomes the parameter name as it is, so it has to
                    ' carry the exact name the procedure declares.
                    sql.Parameters.AddWithValue(param.Param, param.Value)
                Next
            End If
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandTimeout = 1000
            sql.CommandText = "MenuProcedure"

            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Shows only ex.Message, not the stack trace that LogoDataAccess.GetAction displays,
            ' then returns an empty DataSet with no tables.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region
End Class
