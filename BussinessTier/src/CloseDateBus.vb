' Handles close dates, which are keyed by a single Date. Commands and a CloseDateEntity key go to
' CloseDateDataAccess.GetAction. Results come back as entities, a renamed table, a hash keyed on
' the date's text, or a view table. Shared sql and obj keep the last command and key, and writes
' return 1.
Imports DataAccessTier
Imports EntityTier
Public Class CloseDateBus
    Shared obj As CloseDateEntity
    Shared sql As String = String.Empty
    'Faster *
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList()
        sql = "load"
        Dim ds As DataSet = CloseDateDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Rows map to CloseDateEntity objects in table order. A Nothing data set gives an
                ' empty list.
                Dim entity = New CloseDateEntity(dr)
                arr.Add(entity)
            Next
        End If

        Return arr
    End Function
    'Faster -default
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable()
        sql = "load"
        Dim ds As DataSet = CloseDateDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The rename applies to the table object inside the returned DataSet.
            dt.TableName = "CloseDateTable"
            Return dt
        End If
        Return dt
    End Function

    'Slower
    Public Shared Function GetListHash() As Hashtable
        Dim _hash As New Hashtable()
        sql = "load"
        Dim ds As DataSet = CloseDateDataAccess.GetAction("load", Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CloseDateEntity(dr)
                ' Keys come from Date.ToString(), which follows the current culture's format and
                ' includes the time part. Lookups must format the date the same way, and equal
                ' strings make Hashtable.Add throw.
                _hash.Add(entity.Date.ToString(), entity)
            Next
        End If

        Return _hash
    End Function

    Public Shared Function GetItemByKey(ByVal [date] As Date) As CloseDateEntity
        obj = New CloseDateEntity()
        ' The brackets let the keyword Date serve as the parameter name. Only the first returned
        ' row is used.
        obj.Date = [date]
        Dim ds As DataSet = CloseDateDataAccess.GetAction("GetItemByKey", obj)
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim entity = New CloseDateEntity(ds.Tables(0).Rows(0))
            Return entity
        End If
        Return Nothing
    End Function


    Public Shared Function AddNew(ByVal obj As CloseDateEntity) As Integer
        sql = "insert"
        CloseDateDataAccess.GetAction(sql, obj)
        ' The DataSet is ignored and the result is always 1.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As CloseDateEntity) As Integer
        sql = "update"
        CloseDateDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As CloseDateEntity) As Integer
        sql = "save"
        CloseDateDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As CloseDateEntity) As Integer
        sql = "delete"
        CloseDateDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function ListForView() As DataTable
        sql = "ListForView"
        ' No entity is sent. The first table is returned unrenamed, or an empty DataTable when
        ' nothing comes back.
        Dim ds As DataSet = CloseDateDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            Return ds.Tables(0)
        End If
        Return New DataTable()
    End Function

End Class
