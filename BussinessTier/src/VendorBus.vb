' Wraps VendorDataAccess for vendor records. Each call picks an action and passes either a
' VendorEntity probe with one field set, Nothing, or a list of SqlParamValueEntity parameters. The
' first table of the returned DataSet becomes an ArrayList of VendorEntity, a Hashtable keyed by
' ID, a single entity or a raw DataTable. In the read methods, a Nothing DataSet gives an empty
' collection, an empty table or Nothing rather than a failure.
Imports DataAccessTier
Imports EntityTier


Public Class VendorBus
    ''' <summary>
    ''' Each key or search call rebuilds this probe, and only the one field that call sets carries
    ''' meaning.
    ''' </summary>
    Private Shared vendorEnt As VendorEntity
    ''' <summary>
    ''' Methods that pass sqlAct to the data layer assign it just before the call, so no earlier
    ''' value is ever read.
    ''' </summary>
    Private Shared sqlAct As String = String.Empty

  

    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, Nothing)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If

        Return list
    End Function


    Public Shared Function GetListArrByUserID(ByVal userID As String) As ArrayList
        Dim list As New ArrayList

        sqlAct = SqlAction.List_Vendor_By_UserID
        Dim ar As New ArrayList
        ' The user ID goes in as a named parameter inside a list rather than inside an entity,
        ' which is why this method calls GetActionByAr instead of GetAction.
        ar.Add(New SqlParamValueEntity(Sql_Ent_Sql_Param.userID, userID))
        Dim ds As DataSet = VendorDataAccess.GetActionByAr(sqlAct, ar)

        Dim dr As DataRow
        Dim ent As VendorEntity

        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dtb As New DataTable
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, Nothing)
        If ds IsNot Nothing Then
            If ds.Tables.Count > 0 Then
                dtb = ds.Tables(0)
                ' The DataSet's own first table is renamed to the str_Vendor constant. An empty
                ' table comes back when there is no DataSet or it has no tables.
                dtb.TableName = str_Vendor
                Return dtb
            End If
        End If
        Return dtb

    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim ht As New Hashtable
        sqlAct = SqlAction.GetAll
        Dim ds As DataSet = VendorDataAccess.GetAction(SqlAction.GetAll, Nothing)
        Dim dr As DataRow
        Dim ent As VendorEntity

        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                ' Rows are keyed by vendor ID. Hashtable.Add throws ArgumentException when two
                ' rows share an ID, so this lookup relies on IDs being unique in the result.
                ht.Add(ent.ID, ent)
            Next
        End If
        Return ht

    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As VendorEntity
        vendorEnt = New VendorEntity
        vendorEnt.ID = ID
        Dim ds As DataSet = VendorDataAccess.GetAction(SqlAction.GetByKey, vendorEnt)
        ' Returns Nothing for a missing result or zero rows. When several rows come back, only the
        ' first is used.
        If ds Is Nothing Then
            Return Nothing
        ElseIf ds.Tables(0).Rows.Count > 0 Then
            Return New VendorEntity(ds.Tables(0).Rows(0))
        End If


        Return Nothing
    End Function

    'Kiểm tra trùng không
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim ht As Hashtable
        ' Every call loads all vendors into a hash before checking the key, so the cost grows with
        ' the table. The default Hashtable string comparison is case-sensitive, so "a1" does not
        ' match "A1".
        ht = GetListHash()
        If ht.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function AddNew(ByVal obj As VendorEntity) As Integer
        sqlAct = SqlAction.AddNew
        ' The returned 1 is constant and does not report how many rows changed. Update, Save and
        ' Delete below return it the same way.
        VendorDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As VendorEntity) As Integer
        sqlAct = SqlAction.Update
        VendorDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As VendorEntity) As Integer
        sqlAct = SqlAction.Save
        VendorDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As VendorEntity) As Integer
        sqlAct = SqlAction.Delete
        VendorDataAccess.GetAction(sqlAct, obj)
        Return 1
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.searchByID
        ' Only ID is set on the probe. SearchByName, SearchByAddress, SearchByTel and
        ' SearchByTaxCode follow the same pattern, each with its own single field and action.
        vendorEnt = New VendorEntity
        vendorEnt.ID = ID
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dtb As New DataTable
        sqlAct = SqlAction.searchByID
        vendorEnt = New VendorEntity
        vendorEnt.ID = ID
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        If ds IsNot Nothing Then
            If ds.Tables.Count > 0 Then
                ' Unlike GetListTable, this method returns the table under whatever name the
                ' DataSet gave it.
                Return ds.Tables(0)
            End If
        End If
        Return dtb
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.searchByName
        vendorEnt = New VendorEntity
        vendorEnt.Name = name
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dtb As New DataTable
        sqlAct = SqlAction.searchByName
        vendorEnt = New VendorEntity
        vendorEnt.Name = name
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        If ds IsNot Nothing Then
            If ds.Tables.Count > 0 Then
                ' Works the same as SearchTableByID, but matches on Name through the searchByName
                ' action.
                Return ds.Tables(0)
            End If
        End If
        Return dtb
    End Function

    Public Shared Function SearchByAddress(ByVal address As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.searchByAddress
        vendorEnt = New VendorEntity
        vendorEnt.Address = address
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function SearchByTel(ByVal tel As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.searchByTel
        vendorEnt = New VendorEntity
        ' Only Tel is set on the probe; every other field keeps the value a new VendorEntity
        ' starts with.
        vendorEnt.Tel = tel
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function SearchByTaxCode(ByVal taxCode As String) As ArrayList
        Dim list As New ArrayList
        sqlAct = SqlAction.searchByTaxCode
        vendorEnt = New VendorEntity
        vendorEnt.TaxCode = taxCode
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, vendorEnt)
        Dim dr As DataRow
        Dim ent As VendorEntity
        If ds IsNot Nothing Then
            For Each dr In ds.Tables(0).Rows
                ent = New VendorEntity(dr)
                list.Add(ent)
            Next
        End If
        Return list
    End Function

    Public Shared Function ListForExportExcel() As DataTable
        Dim list As New ArrayList
        sqlAct = SqlAction.ListForExportExcel
        ' No entity is passed, so the action alone decides which rows come back. The first table
        ' is returned unchanged, or a new empty table when the DataSet is Nothing.
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, Nothing)

        If ds IsNot Nothing Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    Public Shared Function DeleteVendorTemp() As Integer
        sqlAct = SqlAction.DeleteVendorTemp
        ' Runs the DeleteVendorTemp action with no entity and returns the same constant 1 as the
        ' other write methods.
        VendorDataAccess.GetAction(sqlAct, Nothing)
        Return 1
    End Function

    Public Shared Function VendorTempToVendor() As DataTable
        Dim list As New ArrayList
        sqlAct = SqlAction.VendorTempToVendor
        ' The first table of the VendorTempToVendor result is handed back as is, or an empty table
        ' when no DataSet is returned.
        Dim ds As DataSet = VendorDataAccess.GetAction(sqlAct, Nothing)

        If ds IsNot Nothing Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function
End Class
