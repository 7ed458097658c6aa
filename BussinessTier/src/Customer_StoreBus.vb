' Business layer for rows that link a customer to a store, each identified by a CustomerID and
' StoreID pair. Most methods pass a command name and a Customer_StoreEntity to
' Customer_StoreDataAccess.GetAction. The per-customer and per-store methods instead pass a list
' of SqlParamValueEntity name/value pairs to GetActionByAr. Results become ArrayLists of entities,
' a DataTable named Customer_Store, or a Hashtable keyed on the two IDs combined, and writes
' return 1.
Imports EntityTier
Imports DataAccessTier

Public Class Customer_StoreBus
    Dim Shared sql As String = String.Empty
    Dim Shared model As Customer_StoreEntity
    Public Shared Function GetListArr() As ArrayList
        Dim ds As DataSet
        Dim arr As New ArrayList
        sql = "Customer_Stores_GetAction"
        ds = Customer_StoreDataAccess.GetAction(sql, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New Customer_StoreEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dsTable As DataSet
        Dim dt As New DataTable
        sql = "Customer_Stores_GetAction"
        dsTable = Customer_StoreDataAccess.GetAction(sql, Nothing)
        If Not dsTable Is Nothing AndAlso dsTable.Tables.Count > 0 Then
            dt = dsTable.Tables(0)
            dt.TableName = "Customer_Store"
            Return dt
        End If
        Return dt
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim dsTable As DataSet
        Dim ht As New Hashtable
        sql = "Customer_Stores_GetAction"
        dsTable = Customer_StoreDataAccess.GetAction("Customer_Stores_GetAction", Nothing)
        If Not dsTable Is Nothing Then
            For Each dr As DataRow In dsTable.Tables(0).Rows
                Dim provider As New Customer_StoreEntity(dr)
                ' Each key is the row's CustomerID + StoreID, so isExist and any other lookup into
                ' this table must build the key the same way; a repeated key makes Add throw
                ' ArgumentException.
                ht.Add(provider.CustomerID + provider.StoreID, provider)
            Next
        End If
        Return ht
    End Function
    ''' <summary>
    ''' Both IDs reach the lookup command on the criteria entity; the first row returned is wrapped,
    ''' and Nothing means no row or no DataSet.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal CustomerID As String, ByVal StoreID As String) As Customer_StoreEntity
        model = New Customer_StoreEntity
        model.CustomerID = CustomerID

        model.StoreID = StoreID

        Dim ds As DataSet = Customer_StoreDataAccess.GetAction("Customer_Stores_GetItemsByKey", model)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New Customer_StoreEntity(ds.Tables(0).Rows(0))
            End If
        End If
        Return Nothing
    End Function
    Public Shared Function AddNew(ByVal obj As Customer_StoreEntity) As Integer
        sql = "Customer_Stores_Insert_Action"
        Dim ds As DataSet = Customer_StoreDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As Customer_StoreEntity) As Integer
        sql = "Customer_Stores_UpadtePartial_Action"
        Dim ds As DataSet = Customer_StoreDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As Customer_StoreEntity) As Integer
        sql = "Customer_Stores_Save_Action"
        Dim ds As DataSet = Customer_StoreDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As Customer_StoreEntity) As Integer
        sql = "Customer_Stores_Delete_Action"
        Dim ds As DataSet = Customer_StoreDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function DeleteByCustomerID(ByVal CustomerID As String) As Integer
        sql = "Customer_Stores_DeleteByCustomerID"
        Dim lstPar As New ArrayList
        lstPar.Add(New SqlParamValueEntity("@CustomerID", CustomerID))
        Dim ds As DataSet = Customer_StoreDataAccess.GetActionByAr(sql, lstPar)
        Return 1
    End Function
    ''' <summary>
    ''' ID must be the combined CustomerID + StoreID key that GetListHash builds, not a lone
    ''' customer or store ID; the whole table is reloaded on every call.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim ht As Hashtable = GetListHash()
        If ht.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function ListByCustomerID(ByVal CustomerID As String) As ArrayList
        sql = "Customer_Stores_ListByCustomerID"
        Dim listar As New ArrayList
        Dim lstPar As New ArrayList
        lstPar.Add(New SqlParamValueEntity("@CustomerID", CustomerID))
        Dim ds As DataSet = Customer_StoreDataAccess.GetActionByAr(sql, lstPar)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ' This local model shadows the shared field, so listing leaves the shared criteria
                ' entity untouched.
                Dim model As New Customer_StoreEntity(dr)
                listar.Add(model)
            Next
        End If
        Return listar
    End Function
    Public Shared Function ListByStoreID(ByVal StoreID As String) As ArrayList
        sql = "Customer_Stores_ListByStoreID"
        Dim listar As New ArrayList
        Dim lstPar As New ArrayList
        lstPar.Add(New SqlParamValueEntity("@StoreID", StoreID))
        Dim ds As DataSet = Customer_StoreDataAccess.GetActionByAr(sql, lstPar)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim model As New Customer_StoreEntity(dr)
                listar.Add(model)
            Next
        End If
        Return listar
    End Function

End Class
