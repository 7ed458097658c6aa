' Reads and writes configuration entries, which are identified by name. A command string and a
' ConfigEntity go to ConfigDataAccess.GetAction. Results come back as entities, an
' upper-case-keyed hash or a renamed table. Shared sql and obj keep only the last command and key,
' and writes return 1.
Imports DataAccessTier
Imports EntityTier
Public Class ConfigBus
    Shared obj As ConfigEntity
    Shared sql As String = String.Empty
    'Faster *
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList()
        sql = "load"
        Dim ds As DataSet = ConfigDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New ConfigEntity(dr)
                arr.Add(entity)
            Next
        End If

        Return arr
    End Function
    'Slower
    Public Shared Function GetListHash() As Hashtable
        Dim _hash As New Hashtable()
        sql = "load"
        Dim ds As DataSet = ConfigDataAccess.GetAction("load", Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New ConfigEntity(dr)
                ' Names are upper-cased as keys, so "TaxRate" is stored under "TAXRATE" and
                ' lookups must upper-case too. Two names differing only in case collide, and Add
                ' throws ArgumentException.
                _hash.Add(entity.Name.ToUpper(), entity)
            Next
        End If

        Return _hash
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable()
        sql = "load"
        Dim ds As DataSet = ConfigDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The DataSet's own table is renamed. When no table comes back, a fresh empty
            ' DataTable is returned instead.
            dt.TableName = "ConfigTable"
            Return dt
        End If
        Return New DataTable()
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As ConfigEntity
        obj = New ConfigEntity()
        ' The parameter called ID carries the configuration name, which is the entity's key. Only
        ' the first row is used.
        obj.Name = ID
        Dim ds As DataSet = ConfigDataAccess.GetAction("GetItemByKey", obj)
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim entity = New ConfigEntity(ds.Tables(0).Rows(0))
            Return entity
        End If
        Return Nothing
    End Function


    Public Shared Function AddNew(ByVal obj As ConfigEntity) As Integer
        sql = "insert"
        ConfigDataAccess.GetAction(sql, obj)
        ' GetAction's DataSet is discarded and 1 is returned in every case.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ConfigEntity) As Integer
        sql = "update"
        ConfigDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ConfigEntity) As Integer
        sql = "delete"
        ConfigDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As ConfigEntity) As Integer
        sql = "save"
        ConfigDataAccess.GetAction(sql, obj)
        Return 1
    End Function
End Class
