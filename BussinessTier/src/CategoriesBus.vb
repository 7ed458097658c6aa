' Gives callers category reads and writes. Most calls follow the command-string pattern, sending a
' CategoriesEntity key through CategoriesDataAccess.GetAction. The unit-related calls instead
' build an ArrayList of SqlParamValueEntity name/value pairs and send it through GetActionByAr.
' The shared sql and obj fields are overwritten on each call, so they only reflect the latest
' command and key. Reads return an empty collection or Nothing when no data set comes back, and
' every write returns 1.
Imports DataAccessTier
Imports EntityTier
Imports System.Data
Public Class CategoriesBus
    Shared obj As CategoriesEntity
    Shared sql As String = String.Empty
    'Faster *
    Public Shared Function GetListArr() As ArrayList
        ' Rows of the first table become CategoriesEntity objects in order. A Nothing data set
        ' gives an empty list.
        Dim arr As New ArrayList()
        sql = "load"
        Dim ds As DataSet = CategoriesDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CategoriesEntity(dr)
                arr.Add(entity)
            Next
        End If

        Return arr
    End Function
    'Faster -default
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable()
        sql = "load"
        Dim ds As DataSet = CategoriesDataAccess.GetAction(sql, Nothing)
        If Not (ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            ' The returned table is the same object the DataSet holds, renamed in place to
            ' "CategoriesTable".
            dt = ds.Tables(0)
            dt.TableName = "CategoriesTable"
            Return dt
        End If
        Return dt
    End Function

    'Slower
    Public Shared Function GetListHash() As Hashtable
        Dim _hash As New Hashtable()
        sql = "load"
        Dim ds As DataSet = CategoriesDataAccess.GetAction("load", Nothing)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CategoriesEntity(dr)
                ' A duplicate category ID makes Hashtable.Add throw ArgumentException.
                _hash.Add(entity.ID, entity)
            Next
        End If

        Return _hash
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As CategoriesEntity
        obj = New CategoriesEntity()
        obj.ID = ID
        Dim ds As DataSet = CategoriesDataAccess.GetAction("GetItemByKey", obj)
        ' Only the first matching row is used, and an empty first table gives Nothing.
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim entity = New CategoriesEntity(ds.Tables(0).Rows(0))
            Return entity
        End If
        Return Nothing
    End Function


    Public Shared Function AddNew(ByVal obj As CategoriesEntity) As Integer
        sql = "insert"
        CategoriesDataAccess.GetAction(sql, obj)
        ' The DataSet from GetAction is ignored, so the 1 returned says nothing about whether a
        ' row changed.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As CategoriesEntity) As Integer
        sql = "update"
        CategoriesDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As CategoriesEntity) As Integer
        sql = "save"
        CategoriesDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As CategoriesEntity) As Integer
        sql = "delete"
        CategoriesDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Every call reloads all categories through GetListHash before the lookup.
        If GetListHash().ContainsKey(ID) Then Return True
        Return False
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList()
        sql = "SearchById"
        obj = New CategoriesEntity()
        obj.ID = ID
        Dim ds As DataSet = CategoriesDataAccess.GetAction(sql, obj)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CategoriesEntity(dr)
                arr.Add(entity)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim arr As New ArrayList()
        sql = "SearchByName"
        obj = New CategoriesEntity()
        obj.Name = name
        Dim ds As DataSet = CategoriesDataAccess.GetAction(sql, obj)
        If Not (ds Is Nothing) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim entity = New CategoriesEntity(dr)
                arr.Add(entity)
            Next
        End If
        Return arr
    End Function
    Public Shared Function CheckForUpdate(ByVal ID As String) As Boolean
        ' Returns False only when the first cell of the first row reads "None". Any other value,
        ' and a Nothing data set, give True. The first table must hold at least one row, or
        ' Rows(0) throws.
        Dim arr As New ArrayList()
        sql = "CheckForUpdate"
        ' The name "CategoryID" must match the parameter name the "CheckForUpdate" command uses in
        ' the data layer.
        arr.Add(New SqlParamValueEntity("CategoryID", ID))
        Dim ds As DataSet = CategoriesDataAccess.GetActionByAr(sql, arr)
        If Not (ds Is Nothing) Then
            ' Appending String.Empty turns the object cell into a string before it is compared
            ' with "None".
            If ds.Tables(0).Rows(0)(0) & String.Empty = "None" Then
                Return False
            End If
            Return True
        End If
        Return True
    End Function
    Public Shared Function UpdateProductForSwapUnit(ByVal ID As String, ByVal unitID As String, ByVal unitID2 As String, ByVal unitIn As String, ByVal unitOut As String) As Integer
        Dim arr As New ArrayList()
        sql = "UpdateProductForSwapUnit"
        ' All five values are passed as the caller's strings, with no conversion or checking at
        ' this level.
        arr.Add(New SqlParamValueEntity("CategoryID", ID))
        arr.Add(New SqlParamValueEntity("UnitID", unitID))
        arr.Add(New SqlParamValueEntity("UnitID2", unitID2))
        arr.Add(New SqlParamValueEntity("UnitIn", unitIn))
        arr.Add(New SqlParamValueEntity("UnitOut", unitOut))

        CategoriesDataAccess.GetActionByAr(sql, arr)
        ' The DataSet from GetActionByAr is discarded and 1 is returned whatever happened.
        Return 1
    End Function
    Public Shared Function UpdateProductForChangeUnit(ByVal ID As String, ByVal unitID As String, ByVal unitID2 As String, ByVal unitIn As String, ByVal unitOut As String, ByVal oldUnitID As String, ByVal oldUnitID2 As String) As Integer
        Dim arr As New ArrayList()
        sql = "UpdateProductForChangeUnit"
        arr.Add(New SqlParamValueEntity("CategoryID", ID))
        arr.Add(New SqlParamValueEntity("UnitID", unitID))
        arr.Add(New SqlParamValueEntity("UnitID2", unitID2))
        arr.Add(New SqlParamValueEntity("UnitIn", unitIn))
        arr.Add(New SqlParamValueEntity("UnitOut", unitOut))
        ' The old pair of unit IDs is sent alongside the new pair, so this command gets both the
        ' previous and the replacement units, unlike the swap call above.
        arr.Add(New SqlParamValueEntity("oldUnitID", oldUnitID))
        arr.Add(New SqlParamValueEntity("oldUnitID2", oldUnitID2))
        CategoriesDataAccess.GetActionByAr(sql, arr)
        Return 1
    End Function
    Public Shared Function UpdateUnitIn_UnitOut(ByVal ID As String, ByVal unitIn As String, ByVal unitOut As String) As Integer
        Dim arr As New ArrayList()
        sql = "UpdateUnitIn_UnitOut"

        ' Only the conversion values UnitIn and UnitOut go with the category ID. No unit IDs are
        ' sent.
        arr.Add(New SqlParamValueEntity("CategoryID", ID))
        arr.Add(New SqlParamValueEntity("UnitIn", unitIn))
        arr.Add(New SqlParamValueEntity("UnitOut", unitOut))

        CategoriesDataAccess.GetActionByAr(sql, arr)
        Return 1
    End Function
End Class
