' Business-layer access to product records. Each shared method picks a statement from the imported
' data-access module and runs it in one of two ways. GetAction takes a ProductEntity, or Nothing,
' as the parameter source. GetActionByAr takes an ArrayList of SqlParamValueEntity name/value
' pairs. The first table of the returned DataSet becomes ProductEntity lists, a Hashtable keyed by
' ID, a single entity, or a raw DataTable. A Nothing DataSet gives an empty list, table or hash,
' or Nothing for GetItemByKey. The Integer-returning write methods ignore the data layer's answer
' and report 1.
Imports DataAccessTier.ProductDataAccess
Imports EntityTier

Public Class ProductBus

    ''' <summary>
    ''' Scratch entity shared by every caller. GetItemByKey, ListByCategoryID,
    ''' UpdatePriceByCategoryID and ProductTempToProduct each replace it with a fresh instance and
    ''' fill only the field their statement needs. Methods that take an obj parameter shadow this
    ''' field and leave it untouched.
    ''' </summary>
    Private Shared obj As EntityTier.ProductEntity
    ''' <summary>
    ''' Holds the statement most recently chosen. Methods assign it just before the data-access
    ''' call, so its value between calls carries no meaning.
    ''' </summary>
    Private Shared SQL As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        SQL = _getListSQL
        Dim ds As DataSet = GetAction(SQL, Nothing)
        If Not (ds Is Nothing) Then
            ' Only the first table of the DataSet is read. Each row becomes one entity through the
            ' DataRow constructor, in the order the statement returns the rows.
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity)
            Next
        End If

        Return list
    End Function
    Public Shared Function GetListByMaterial() As ArrayList
        Dim list As New ArrayList
        ' Same shape as GetListArr, but it uses the material-specific statement.
        SQL = _getListByMaterialSQL
        Dim ds As DataSet = GetAction(SQL, Nothing)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity)
            Next
        End If

        Return list
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        SQL = _getListSQL
        Dim ds = GetAction(SQL, Nothing)
        If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            ' The table returned is the DataSet's own first table, renamed to _tableName. When no
            ' DataSet or no table comes back, the caller gets the new DataTable from above, which
            ' has no columns.
            dt = ds.Tables(0)
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable
        SQL = _getListSQL
        ' Hashtable.Add throws if two rows carry the same ID, so this relies on IDs being unique
        ' in the result.
        Dim ds As DataSet = GetAction(_getListSQL, Nothing)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity.ID, entity)
            Next
        End If

        Return list
    End Function
  
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.ProductEntity
        obj = New EntityTier.ProductEntity
        ' Only ID is set; the entity serves as the parameter carrier for the key lookup.
        obj.ID = ID
        Dim ds As DataSet = GetAction(_getItemByKeySQL, obj)
        ' If several rows match, only the first is returned; with no match the result is Nothing.
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.ProductEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
  

    Public Shared Function AddNew(ByVal obj As EntityTier.ProductEntity) As Integer
        SQL = _addNewSQL
        GetAction(SQL, obj)
        ' 1 is returned unconditionally, and the outcome of GetAction is not inspected, so this
        ' value cannot signal failure. Update, Save, Delete and DeleteProductTemp behave the same
        ' way.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As EntityTier.ProductEntity) As Integer
        SQL = _updateSQL
        GetAction(SQL, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As EntityTier.ProductEntity) As Integer
        SQL = _saveSQL
        GetAction(SQL, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As EntityTier.ProductEntity) As Integer
        SQL = _deleteSQL
        GetAction(SQL, obj)
        Return 1
    End Function


    Public Shared Function isExist(ID As String) As Boolean
        ' Fetches and hashes the entire product list on every call. Matching is exact on the ID
        ' key.
        If GetListHash.ContainsKey(ID) Then Return True
        Return False
    End Function
    Public Shared Function SearchByID(ID As String) As ArrayList
        SQL = _searchByIDSQL
        Dim list As New ArrayList
        Dim listParam As New ArrayList
        ' Explicit name/value pairs are passed here instead of an entity.
        listParam.Add(New SqlParamValueEntity(_para_ID, ID))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity)
            Next
        End If
        Return list
    End Function
    Public Shared Function SearchByName(name As String) As ArrayList
        SQL = _searchByNameSQL
        Dim list As New ArrayList
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity(_para_ID, name))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity)
            Next
        End If
        Return list
    End Function
    Public Shared Function ListByCategoryID(ByVal CategoryID As String) As ArrayList
        Dim list As New ArrayList
        SQL = _listByCategoryIDSQL
        obj = New EntityTier.ProductEntity
        ' Only CategoryID is filled; every other field keeps its default.
        obj.CategoryID = CategoryID
        Dim ds As DataSet = GetAction(SQL, obj)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductEntity(r)
                list.Add(entity)
            Next
        End If

        Return list
    End Function
    Public Shared Sub UpdatePriceByCategoryID(ByVal buyPrice As Double, ByVal salePrice As Double, ByVal CategoryID As String)
        Dim list As New ArrayList
        SQL = _updatePriceByCategoryIDSQL
        obj = New EntityTier.ProductEntity
        obj.CategoryID = CategoryID
        obj.BuyPrice = buyPrice
        obj.SalePrice = salePrice
        ' The returned DataSet is discarded, so the caller learns nothing about how many rows
        ' changed.
        Dim ds As DataSet = GetAction(SQL, obj)
    End Sub


    Public Shared Sub UpdateSalePriceByCategoryID(ByVal CategoryID As String, ByVal editValue1 As Double, ByVal editValue2 As Double, ByVal unitID As String, ByVal unitID2 As String, ByVal toDate As Date)
        Dim listParam As New ArrayList
        SQL = _updateSalePriceByCategoryIDSQL
        ' Both edit values, both unit IDs and the date go in as given; how they combine is decided
        ' by the statement.
        listParam.Add(New SqlParamValueEntity(_para_CategoryID, CategoryID))
        listParam.Add(New SqlParamValueEntity(_para_EditValue1, editValue1))
        listParam.Add(New SqlParamValueEntity(_para_EditValue2, editValue2))
        listParam.Add(New SqlParamValueEntity(_para_UnitID, unitID))
        listParam.Add(New SqlParamValueEntity(_para_UnitID2, unitID2))
        listParam.Add(New SqlParamValueEntity(_para_ToDate, toDate))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
    End Sub

    Public Shared Function ListForExportExcel(Optional categoryID As String = Nothing) As DataTable
        Dim list As New ArrayList
        SQL = _listForExportExcelSQL
        Dim listParam As New ArrayList
        ' The category parameter is added even when categoryID is omitted, so in that case the
        ' statement receives Nothing as its value.
        listParam.Add(New SqlParamValueEntity(_para_CategoryID, categoryID))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function DeleteProductTemp() As Integer
        SQL = _deleteProductTempSQL
        GetAction(SQL, Nothing)
        Return 1
    End Function

    Public Shared Function ProductTempToProduct(ByVal userID As String) As DataTable
        Dim list As New ArrayList
        SQL = _productTempToProductSQL
        obj = New EntityTier.ProductEntity
        ' The user ID is the only input. The first result table is returned as-is, or a new empty
        ' DataTable when no DataSet comes back.
        obj.UserID = userID
        Dim ds As DataSet = GetAction(SQL, obj)
        If Not (ds Is Nothing) Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
  
End Class
