' Business-layer access to product sale-price records, following the same pattern as ProductBus.
' Each shared method assigns a statement from the imported data-access module to the shared SQL
' field. It then runs it through GetAction, with a ProductSalePriceEntity or Nothing, or through
' GetActionByAr, with SqlParamValueEntity pairs. Results come from the first table of the DataSet.
' They return as entity lists, a Hashtable keyed by date plus product ID, single entities, or
' DataTables renamed to _tableName. Single records are looked up by a date and product pair,
' optionally with a customer, while the list and delete methods scope by date, product or
' customer.
Imports DataAccessTier.ProductSalePriceDataAccess
Imports EntityTier

Public Class ProductSalePriceBus

    ''' <summary>
    ''' Scratch entity: GetItemByKey and GetLastItemByDate_ProductID_CustomerID overwrite it with a
    ''' new instance on each call. Methods taking obj as a parameter shadow it and leave it
    ''' untouched.
    ''' </summary>
    Private Shared obj As EntityTier.ProductSalePriceEntity
    Private Shared SQL As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        SQL = _getListSQL
        Dim ds As DataSet = GetAction(SQL, Nothing)
        If Not (ds Is Nothing) Then
            ' Only the first table is read; each row becomes one entity in the order returned.
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductSalePriceEntity(r)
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
            dt = ds.Tables(0)
            ' On success the DataSet's own table is renamed and returned; otherwise the caller
            ' gets a new DataTable with no columns.
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable
        SQL = _getListSQL
        Dim ds As DataSet = GetAction(_getListSQL, Nothing)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductSalePriceEntity(r)
                ' The key is the string concatenation of Date and ProductID with no separator; for
                ' example, Date "D1" and ProductID "P7" give "D1P7". Add throws if two rows
                ' produce the same key.
                list.Add(entity.Date & entity.ProductID, entity)
            Next
        End If

        Return list
    End Function
  
    Public Shared Function GetItemByKey(ByVal [Date] As String, ByVal ProductID As String) As EntityTier.ProductSalePriceEntity
        obj = New EntityTier.ProductSalePriceEntity
        ' Both parts of the key are set. Date arrives as a String here, whereas ListByDate and
        ' DeleteByCustomerID_Date take a Date value.
        obj.Date = [Date]
        obj.ProductID = ProductID
        Dim ds As DataSet = GetAction(_getItemByKeySQL, obj)
        ' Only the first matching row is returned; no match gives Nothing.
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.ProductSalePriceEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
  

    Public Shared Function AddNew(ByVal obj As EntityTier.ProductSalePriceEntity) As Integer
        SQL = _addNewSQL
        GetAction(SQL, obj)
        ' Returns 1 without inspecting GetAction's outcome; Update, Save and Delete do the same.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As EntityTier.ProductSalePriceEntity) As Integer
        SQL = _updateSQL
        GetAction(SQL, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As EntityTier.ProductSalePriceEntity) As Integer
        SQL = _saveSQL
        GetAction(SQL, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As EntityTier.ProductSalePriceEntity) As Integer
        SQL = _deleteSQL
        GetAction(SQL, obj)
        Return 1
    End Function

    Public Shared Function DeleteByCustomerID_Date(ByVal customerID As String, ByVal [Date] As Date) As Integer
        SQL = _deleteByCustomerID_DateSQL
        Dim list As New ArrayList
        ' This deletes by customer and date, not by the Date/ProductID pair used by GetItemByKey.
        list.Add(New SqlParamValueEntity(_para_customerID, customerID))
        list.Add(New SqlParamValueEntity(_para_Date, [Date]))
        GetActionByAr(SQL, list)
        Return 1
    End Function
    Public Shared Function isExist(ID As String) As Boolean
        ' ID must be in the concatenated form built by GetListHash, such as "D1P7"; a bare product
        ' ID will not match. The whole list is fetched and hashed on every call.
        If GetListHash.ContainsKey(ID) Then Return True
        Return False
    End Function
    Public Shared Function ListByDate([Date] As Date) As ArrayList
        Dim list As New ArrayList
        SQL = _listByDateSQL
        Dim listParam As New ArrayList
        ' Only a date is passed, so the result spans all products and customers the statement
        ' returns for it.
        listParam.Add(New SqlParamValueEntity(_para_Date, [Date]))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductSalePriceEntity(r)
                list.Add(entity)
            Next
        End If
        Return list
    End Function
    Public Shared Function ListForExcel(ByVal customerID As String, ByVal [date] As DateTime) As DataTable
        Dim dt As New DataTable
        SQL = _listForExcelSQL
        Dim listParam As New ArrayList
        ' The date goes in through _para_Date1, not the _para_Date used by ListByDate and
        ' DeleteByCustomerID_Date.
        listParam.Add(New SqlParamValueEntity(_para_Date1, [date]))
        listParam.Add(New SqlParamValueEntity(_para_customerID, customerID))
        Dim ds = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dt = ds.Tables(0)
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function ListByProductID(ProductID As String) As ArrayList
        Dim list As New ArrayList
        SQL = _listByProductIDSQL
        Dim listParam As New ArrayList
        ' Filtering is by product alone; the statement sees no date or customer parameter.
        listParam.Add(New SqlParamValueEntity(_para_ProductID, ProductID))
        Dim ds As DataSet = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) Then
            For Each r As DataRow In ds.Tables(0).Rows
                Dim entity As New EntityTier.ProductSalePriceEntity(r)
                list.Add(entity)
            Next
        End If
        Return list
    End Function
    Public Shared Function DeleteProductSalePriceTemp() As Integer
        SQL = _deleteProductSalePriceTempSQL
        Dim list As New ArrayList
        ' Runs with no parameters, so nothing narrows it to a customer or date; it returns 1
        ' whatever happens.
        GetAction(SQL, Nothing)
        Return 1
    End Function

    Public Shared Function TempToProductSalePrice() As Integer
        SQL = _tempToProductSalePriceSQL
        Dim list As New ArrayList
        ' Runs the temp-to-sale-price statement with no parameters and returns 1 regardless of the
        ' result. Any ordering against DeleteProductSalePriceTemp is left to callers.
        GetAction(SQL, Nothing)
        Return 1
    End Function
    Public Shared Function GetListDate() As DataTable
        Dim dt As New DataTable
        SQL = _getListDateSQL
        Dim ds = GetAction(SQL, Nothing)
        If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dt = ds.Tables(0)
            ' The date list is still renamed to _tableName, the same name the full-list methods
            ' use.
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function
    Public Shared Function GetListDateByCustomerID(customerID As String) As DataTable
        Dim dt As New DataTable
        SQL = GetListDateByCustomerIDSQL
        Dim listParam As New ArrayList
        ' The customer is the only filter. Like GetListDate, this returns the first table renamed,
        ' or a columnless DataTable when nothing comes back.
        listParam.Add(New SqlParamValueEntity(_para_customerID, customerID))
        Dim ds = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dt = ds.Tables(0)
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function
    Public Shared Function GetLastItemByDate_ProductID_CustomerID([Date] As String, ProductID As String, customerID As String) As EntityTier.ProductSalePriceEntity
        obj = New EntityTier.ProductSalePriceEntity
        obj.Date = [Date]
        obj.ProductID = ProductID
        ' All three fields are set. The first returned row is taken as the result, so which row
        ' counts as last depends on the statement's ordering.
        obj.CustomerID = customerID
        Dim ds As DataSet = GetAction(_getLastItemByDate_ProductID_CustomerIDSQL, obj)
        If Not (ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.ProductSalePriceEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    Public Shared Function ListTableByCustomerID_Date(customerID As String, [date] As Date) As DataTable
        Dim dt As New DataTable
        SQL = ListTableByCustomerID_DateSQL
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity(_para_customerID, customerID))
        ' Parameters are added customer first and then date, the reverse of ListForExcel. Both
        ' methods use _para_Date1 for the date.
        listParam.Add(New SqlParamValueEntity(_para_Date1, [date]))
        Dim ds = GetActionByAr(SQL, listParam)
        If Not (ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dt = ds.Tables(0)
            dt.TableName = _tableName
            Return dt
        End If
        Return dt
    End Function
End Class
