' Handles closed-book periods, which are identified by a month and year pair. Commands and a
' CloseBookEntity key go to CloseBookDataAccess.GetAction. Results come back as entities, a
' renamed table, a hash keyed on month and year, or a table filtered by year. The shared sql and
' obj fields hold only the last command and key, and writes return 1 regardless of outcome.
Imports DataAccessTier
Imports EntityTier
Public Class CloseBookBus
    Shared obj As CloseBookEntity
    Shared sql As String = String.Empty
    'Faster *
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList()
        sql = "load"
        Dim ds As DataSet = CloseBookDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            ' Each row becomes one CloseBookEntity. A Nothing data set leaves the list empty.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CloseBookEntity(dr)
                arr.Add(entity)
            Next
        End If

        Return arr
    End Function
    'Faster -default
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable()
        sql = "load"
        Dim ds As DataSet = CloseBookDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The rename is made on the DataSet's own table object.
            dt.TableName = "CloseBookTable"
            Return dt
        End If
        Return dt
    End Function

    'Slower
    Public Shared Function GetListHash() As Hashtable
        Dim _hash As New Hashtable()
        sql = "load"
        Dim ds As DataSet = CloseBookDataAccess.GetAction("load", Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CloseBookEntity(dr)
                ' The key is the month digits followed by the year digits, so month 3 and year
                ' 2015 give "32015". Lookups must build the key the same way, and a repeated
                ' combination makes Hashtable.Add throw.
                _hash.Add(entity.Month.ToString + entity.Year.ToString, entity)
            Next
        End If

        Return _hash
    End Function

    Public Shared Function GetItemByKey(ByVal month As Integer, ByVal year As Integer) As CloseBookEntity
        obj = New CloseBookEntity()
        ' Month and Year together form the key, and only the first returned row becomes the
        ' result.
        obj.Month = month
        obj.Year = year
        Dim ds As DataSet = CloseBookDataAccess.GetAction("GetItemByKey", obj)
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim entity = New CloseBookEntity(ds.Tables(0).Rows(0))
            Return entity
        End If
        Return Nothing
    End Function


    Public Shared Function AddNew(ByVal obj As CloseBookEntity) As Integer
        sql = "insert"
        CloseBookDataAccess.GetAction(sql, obj)
        ' GetAction's result is discarded and 1 is always returned.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As CloseBookEntity) As Integer
        sql = "update"
        CloseBookDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As CloseBookEntity) As Integer
        sql = "save"
        CloseBookDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As CloseBookEntity) As Integer
        sql = "delete"
        CloseBookDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function ListByYear(ByVal year As Integer) As DataTable
        sql = "ListByYear"
        obj = New CloseBookEntity()
        ' Only Year is set. The first table is returned as is, without renaming, or a new empty
        ' DataTable when the data set is Nothing.
        obj.Year = year
        Dim ds As DataSet = CloseBookDataAccess.GetAction(sql, obj)
        If Not (ds Is Nothing) Then
            Return ds.Tables(0)
        End If
        Return New DataTable()
    End Function

End Class
