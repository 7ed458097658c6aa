' Wraps contractor records in a business layer. Each method picks a command name and passes it to
' ContractorDataAccess.GetAction, together with an optional ContractorEntity that carries either
' the search criterion or the row to write. It then shapes the returned DataSet. Reads turn the
' DataSet's first table into an ArrayList of entities, a DataTable, or a Hashtable keyed by ID,
' and writes return the constant 1. Whichever method runs overwrites the shared fields sql and
' model, so no call relies on what an earlier call left there.
Imports EntityTier
Imports DataAccessTier

Public Class ContractorBus
    ''' <summary>
    ''' Command name for the current call; every method that reads it assigns it first, so its
    ''' starting value is never used.
    ''' </summary>
    Dim Shared sql As String = String.Empty
    ''' <summary>
    ''' Criteria entity that lookups and searches replace with a new instance and fill with a single
    ''' value (ID, Name, Address, Tel or TaxCode) before handing it to the data layer.
    ''' </summary>
    Dim Shared model As ContractorEntity
    ''' <summary>
    ''' Builds one ContractorEntity per row of the first result table; when GetAction returns
    ''' Nothing, the result is an empty list rather than Nothing.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim ds As DataSet
        Dim arr As New ArrayList
        sql = "Contractors_GetAction"
        ds = ContractorDataAccess.GetAction(sql, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Returns the whole first table instead of entities; with no DataSet or no tables, the result
    ''' is a new empty DataTable, so callers never receive Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dsTable As DataSet
        Dim dt As New DataTable
        sql = "Contractors_GetAction"
        dsTable = ContractorDataAccess.GetAction(sql, Nothing)
        If Not dsTable Is Nothing AndAlso dsTable.Tables.Count > 0 Then
            dt = dsTable.Tables(0)
            ' After the rename, anything that looks the table up or writes it out by name sees it
            ' as Contractor.
            dt.TableName = "Contractor"
            Return dt
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Keys each entity by its ID so that isExist can test membership; Hashtable.Add throws
    ''' ArgumentException if two rows share an ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim dsTable As DataSet
        Dim ht As New Hashtable
        sql = "Contractors_GetAction"
        dsTable = ContractorDataAccess.GetAction("Contractors_GetAction", Nothing)
        If Not dsTable Is Nothing Then
            For Each dr As DataRow In dsTable.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                ht.Add(provider.ID, provider)
            Next
        End If
        Return ht
    End Function
    ''' <summary>
    ''' Only ID is set on the fresh entity, so it is the sole lookup criterion; the first row found
    ''' is returned, and Nothing means no row or no DataSet.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As ContractorEntity
        model = New ContractorEntity
        model.ID = ID
        Dim ds As DataSet = ContractorDataAccess.GetAction("Contractors_GetItemsByKey", model)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New ContractorEntity(ds.Tables(0).Rows(0))
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Reloads every contractor through GetListHash on each call and then tests ID as an exact key.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim ht As Hashtable = GetListHash()
        If ht.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns 1 whenever GetAction comes back without throwing, and the DataSet it returns is not
    ''' examined; Update, Save and Delete below follow the same pattern with their own command
    ''' names.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ContractorEntity) As Integer
        sql = "Contractors_Insert_Action"
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ContractorEntity) As Integer
        sql = "Contractors_UpadtePartial_Action"
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ContractorEntity) As Integer
        sql = "Contractors_Save_Action"
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ContractorEntity) As Integer
        sql = "Contractors_Delete_Action"
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    '-----------------------------------------------------------------------------------------------------
    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        ' Sends an entity holding only ID to the ID search command and wraps each returned row; an
        ' empty list means no DataSet or no rows.
        sql = "Contractors_SearchTable_ByID"
        Dim arr As New ArrayList
        model = New ContractorEntity()
        model.ID = ID
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Runs the same search as SearchByID but returns the first table as the data layer named it,
    ''' or an empty DataTable when nothing came back.
    ''' </summary>
    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        sql = "Contractors_SearchTable_ByID"
        model = New ContractorEntity()
        model.ID = ID
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return dt
    End Function
    '-----------------------------------------------------------------------------------------------------
    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        ' Only Name is set on the criteria entity; whether the match is exact or partial is
        ' decided by the search command.
        sql = "Contractors_SearchTable_ByName"
        Dim arr As New ArrayList
        model = New ContractorEntity()
        model.Name = name
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dt As New DataTable
        sql = "Contractors_SearchTable_ByName"
        model = New ContractorEntity()
        model.Name = name
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return dt
    End Function
    '----------------------------------------------------------------------------------------------------------
    Public Shared Function SearchByAddress(ByVal address As String) As ArrayList
        ' Search by Address with the same shape as the other list searches: one entity per row,
        ' and an empty list when there is no DataSet.
        sql = "Contractors_SearchTable_ByAddress"
        Dim arr As New ArrayList
        model = New ContractorEntity()
        model.Address = address
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    '-----------------------------------------------------------------------------------------------------------
    Public Shared Function SearchByTel(ByVal tel As String) As ArrayList
        sql = "Contractors_SearchTable_ByTel"
        Dim arr As New ArrayList
        model = New ContractorEntity()
        model.Tel = tel
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchByTaxCode(ByVal taxCode As String) As ArrayList
        sql = "Contractors_SearchTable_ByTaxCode"
        Dim arr As New ArrayList
        model = New ContractorEntity()
        model.TaxCode = taxCode
        Dim ds As DataSet = ContractorDataAccess.GetAction(sql, model)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim provider As New ContractorEntity(dr)
                arr.Add(provider)
            Next
        End If
        Return arr
    End Function
End Class
