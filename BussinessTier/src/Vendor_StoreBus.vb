' Wraps Vendor_StoreDataAccess for link records identified by the pair VendorID and StoreID. Each
' method sets the shared sqlAct field and passes a probe entity, Nothing, or a one-item list of
' SqlParamValueEntity. Pair lookups and writes go through GetAction with an entity, while reads or
' deletes by one side of the pair go through GetActionByAr with a single named parameter. isExist
' depends on GetListHash, whose keys join the two IDs.
Imports DataAccessTier
Imports EntityTier

Public Class Vendor_StoreBus

    ''' <summary>
    ''' GetItemByKey rebuilds this probe with both key fields set before each lookup.
    ''' </summary>
    Private Shared vendor_storeEnt As Vendor_StoreEntity
    Private Shared sqlAct As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = Vendor_StoreDataAccess.GetAction(sqlAct, Nothing)
        Dim dr As DataRow
        Dim ent As Vendor_StoreEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New Vendor_StoreEntity(dr)
                list.Add(ent)
            Next
        End If

        Return list
    End Function


   
    Public Shared Function GetListTable() As DataTable
        Dim dtb As New DataTable
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = Vendor_StoreDataAccess.GetAction(sqlAct, Nothing)
        If ds IsNot Nothing Then
            If ds.Tables.Count > 0 Then
                dtb = ds.Tables(0)
                ' The table is renamed to the str_Vendor_Store constant. An empty, unnamed table
                ' is returned when there is no DataSet or it has no tables.
                dtb.TableName = str_Vendor_Store
                Return dtb
            End If
        End If
        Return dtb
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim ht As New Hashtable
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = Vendor_StoreDataAccess.GetAction(SqlAction.GetAll, Nothing)
        Dim dr As DataRow
        Dim ent As Vendor_StoreEntity

        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New Vendor_StoreEntity(dr)
                ' The key joins the two IDs with no separator, so VendorID "V1" and StoreID "S2"
                ' give "V1S2". Hashtable.Add throws if two rows produce the same joined key.
                ht.Add(ent.VendorID + ent.StoreID, ent)
            Next
        End If
        Return ht
    End Function


    Public Shared Function GetItemByKey(ByVal VendorID As String, ByVal StoreID As String) As Vendor_StoreEntity
        vendor_storeEnt = New Vendor_StoreEntity
        vendor_storeEnt.VendorID = VendorID
        vendor_storeEnt.StoreID = StoreID
        Dim ds As DataSet = Vendor_StoreDataAccess.GetAction(SqlAction.GetByKey, vendor_storeEnt)
        ' Both IDs go into the probe. Nothing comes back for a missing result or zero rows, and
        ' only the first row is used when several match.
        If ds Is Nothing Then
            Return Nothing
        ElseIf ds.Tables(0).Rows.Count > 0 Then
            Return New Vendor_StoreEntity(ds.Tables(0).Rows(0))
        End If


        Return Nothing
    End Function

    'Kiểm tra trùng không
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim ht As Hashtable
        ht = GetListHash()
        ' ID must already be the joined VendorID plus StoreID string built as in GetListHash. A
        ' bare VendorID or StoreID matches no key and gives False.
        If ht.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function AddNew(ByVal obj As Vendor_StoreEntity) As Integer
        sqlAct = SqlAction.AddNew
        Vendor_StoreDataAccess.GetAction(sqlAct, obj)
        ' Returns the constant 1 whatever the outcome, as do Update, Save, Delete and
        ' DeleteByVendorID.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As Vendor_StoreEntity) As Integer
        sqlAct = SqlAction.Update
        Vendor_StoreDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As Vendor_StoreEntity) As Integer
        sqlAct = SqlAction.Save
        Vendor_StoreDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As Vendor_StoreEntity) As Integer
        sqlAct = SqlAction.Delete
        Vendor_StoreDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function DeleteByVendorID(ByVal VendorID As String) As Integer
        sqlAct = SqlAction.Delete_Vendor_Store
        Dim list As New ArrayList
        ' Only VendorID is supplied to the Delete_Vendor_Store action; no StoreID is passed.
        list.Add(New SqlParamValueEntity(Sql_Ent_Sql_Param.VendorID, VendorID))
        Vendor_StoreDataAccess.GetActionByAr(sqlAct, list)
        Return 1
    End Function

    Public Shared Function ListByVendorID(ByVal VendorID As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.List_Vendor_By_VendorID
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity(Sql_Ent_Sql_Param.VendorID, VendorID))
        ' Each row becomes a Vendor_StoreEntity, and a Nothing DataSet gives an empty list.
        ' ListByStoreID does the same with a single StoreID parameter.
        Dim ds As DataSet = Vendor_StoreDataAccess.GetActionByAr(sqlAct, ar)
        Dim dr As DataRow
        Dim obj As Vendor_StoreEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                obj = New Vendor_StoreEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list
    End Function

    Public Shared Function ListByStoreID(ByVal StoreID As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.List_Store_By_StoreID
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity(Sql_Ent_Sql_Param.StoreID, StoreID))
        Dim ds As DataSet = Vendor_StoreDataAccess.GetActionByAr(sqlAct, ar)
        Dim dr As DataRow
        Dim obj As Vendor_StoreEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                obj = New Vendor_StoreEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list
    End Function
   

End Class
