' Moves user records between callers and UserDataAccess. Each method hands GetAction an action and
' either an entity or Nothing, then returns the DataSet as it is, as a renamed table, as a list or
' as one entity. Key and delete calls build their probe in the shared userEnt field, so each such
' call overwrites the previous probe.
Imports DataAccessTier
Imports EntityTier

Public Class UserBus

    Private Shared sqlAct As String
    ''' <summary>
    ''' This probe carries only the keys that the current call sets, and every other member keeps
    ''' the value a new UserEntity starts with.
    ''' </summary>
    Private Shared userEnt As UserEntity

    Public Shared Sub AddNew(ByVal obj As UserEntity)
        UserDataAccess.GetAction(SqlAction.AddNew, obj)
    End Sub

    Public Shared Sub Update(ByVal obj As UserEntity)
        UserDataAccess.GetAction(SqlAction.Update, obj)
    End Sub

    Public Shared Sub Save(ByVal obj As UserEntity)
        UserDataAccess.GetAction(SqlAction.Save, obj)
    End Sub

    Public Shared Sub Delete(ByVal puserID As String)
        userEnt = New UserEntity
        userEnt.userID = puserID
        UserDataAccess.GetAction(SqlAction.Delete, userEnt)
    End Sub

    Public Shared Function ListData() As DataSet
        Return UserDataAccess.GetAction(SqlAction.GetAll, Nothing)
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim ds As DataSet = UserDataAccess.GetAction(SqlAction.GetAll, Nothing)
        Dim dtb As New DataTable
        If ds IsNot Nothing Then
            ' The DataSet's own first table is renamed "User" and returned. When no DataSet comes
            ' back, the caller gets an empty, unnamed table instead.
            dtb = ds.Tables(0)
            dtb.TableName = "User"
            Return dtb
        End If
        Return dtb
    End Function

    Public Shared Function ListDataByKey(ByVal puserID As String) As DataSet
        userEnt = New UserEntity
        userEnt.userID = puserID
        Return UserDataAccess.GetAction("", userEnt)
    End Function

    Public Shared Function ListDataByUserID(ByVal puserID As String) As DataSet
        userEnt = New UserEntity
        userEnt.userID = puserID
        Return UserDataAccess.GetAction("", userEnt)
    End Function

    Public Shared Function ListDataByUserIDPassWord(ByVal puserID As String, ByVal pPass As String) As DataSet
        userEnt = New UserEntity
        userEnt.userID = puserID
        userEnt.passWord = pPass
        Return UserDataAccess.GetAction("", userEnt)
    End Function

    Public Shared Function ListOfusersDB() As List(Of UserEntity)
        Dim dtb As DataTable
        Dim list As New List(Of UserEntity)
        ' Each row becomes one UserEntity, in row order, and an empty table gives an empty list.
        dtb = ListData().Tables(0)
        Dim dr As DataRow
        For Each dr In dtb.Rows
            list.Add(New UserEntity(dr))
        Next
        Return list
    End Function

    Public Shared Function GetItemByKey(ByVal puserID As String) As UserEntity
        userEnt = New UserEntity
        userEnt.userID = puserID
        Dim ds As DataSet = UserDataAccess.GetAction("", userEnt)
        ' When no row matches, the probe itself is returned, so the caller gets an entity holding
        ' only the requested userID rather than Nothing.
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New UserEntity(ds.Tables(0).Rows(0))
        End If
        Return userEnt
    End Function

End Class
