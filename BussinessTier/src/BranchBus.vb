' Wraps the branch data layer for callers. Each method picks a command string and, for keyed
' calls, a BranchEntity holding the key, then passes both to BranchDataAccess.GetAction. The first
' table of the returned DataSet is turned into entities, a renamed DataTable or a Hashtable. The
' shared fields sql and obj are overwritten by every call, so they hold only the last command and
' key and are shared by all callers. Reads give an empty collection or Nothing when no data set
' comes back, and writes return 1.
Imports DataAccessTier
Imports EntityTier
Public Class BranchBus
    Shared obj As BranchEntity
    Shared sql As String = String.Empty
    'Faster *
    Public Shared Function GetListArr() As ArrayList
        ' Each row of the first table becomes one BranchEntity, in row order. A Nothing data set
        ' yields an empty list, but a data set with no tables would fail at Tables(0).
        Dim arr As New ArrayList()
        sql = "load"
        Dim ds As DataSet = BranchDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New BranchEntity(dr)
                arr.Add(entity)
            Next
        End If

        Return arr
    End Function
    'Faster -default
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable()
        sql = "load"
        Dim ds As DataSet = BranchDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            ' The table is renamed in place, so the DataSet that owns it sees the new name too.
            ' With no data set or no tables, the empty unnamed DataTable made above is returned.
            dt = ds.Tables(0)
            dt.TableName = "BranchTable"
            Return dt
        End If
        Return dt
    End Function

    'Slower
    Public Shared Function GetListHash() As Hashtable
        Dim _hash As New Hashtable()
        sql = "load"
        Dim ds As DataSet = BranchDataAccess.GetAction("load", Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New BranchEntity(dr)
                ' Keys are entity IDs, so two rows with the same ID make Hashtable.Add throw
                ' ArgumentException.
                _hash.Add(entity.ID, entity)
            Next
        End If

        Return _hash
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As BranchEntity
        ' Only ID is filled in, because the entity here just carries the key. Only the first
        ' returned row is used.
        obj = New BranchEntity()
        obj.ID = ID
        Dim ds As DataSet = BranchDataAccess.GetAction("GetItemByKey", obj)
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim entity = New BranchEntity(ds.Tables(0).Rows(0))
            Return entity
        End If
        Return Nothing
    End Function


    Public Shared Function AddNew(ByVal obj As BranchEntity) As Integer
        sql = "insert"
        BranchDataAccess.GetAction(sql, obj)
        ' The DataSet from GetAction is discarded and 1 is returned in every case. The obj
        ' parameter hides the shared field of the same name.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As BranchEntity) As Integer
        sql = "update"
        BranchDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As BranchEntity) As Integer
        sql = "save"
        BranchDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As BranchEntity) As Integer
        sql = "delete"
        BranchDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Every call reloads the whole branch list before checking the key.
        If GetListHash().ContainsKey(ID) Then Return True
        Return False
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList()
        sql = "SearchById"
        obj = New BranchEntity()
        obj.ID = ID
        Dim ds As DataSet = BranchDataAccess.GetAction(sql, obj)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New BranchEntity(dr)
                arr.Add(entity)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim arr As New ArrayList()
        sql = "SearchByName"
        obj = New BranchEntity()
        ' Only Name is set on the search entity, and the "SearchByName" command in the data layer
        ' decides how it matches.
        obj.Name = name
        Dim ds As DataSet = BranchDataAccess.GetAction(sql, obj)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New BranchEntity(dr)
                arr.Add(entity)
            Next
        End If
        Return arr
    End Function

End Class
