''' <summary>
''' Runs stored procedures for processing types and turns the DataSet returned by
''' ProcessingTypeDataAccess into entities, ArrayLists, Hashtables or DataTables. A call passes
''' either an entity whose filled fields carry the lookup value (GetAction) or a list of named
''' SqlParamValueEntity values (GetActionByAr). Each call overwrites the shared _spName and
''' _processingType, so all callers share those two fields. isExist works through GetListHash. The
''' write methods return 1 whatever the procedure did, and any exception from the data layer passes
''' straight to the caller.
''' </summary>
Public Class ProcessingTypeBus
    Private Shared _processingType As EntityTier.ProcessingTypeEntity
    Private Shared _spName As String = String.Empty

#Region "List"

    ''' <summary>
    ''' List ProcessingType And Return Arr
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListArr() As ArrayList
        ' Each row becomes an entity in the order the query returns it. A Nothing DataSet gives an
        ' empty list, not Nothing. A DataSet that is not Nothing must hold at least one table.
        Dim arr As New ArrayList
        _spName = "ProcessingType_List"
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim processingType As New EntityTier.ProcessingTypeEntity(dr)
                arr.Add(processingType)

            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' List ProcessingType And Return Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _spName = "ProcessingType_List"
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' The first table itself is returned and renamed; it is not copied. If the call gives
            ' Nothing or no tables, an empty unnamed DataTable comes back instead.
            dt = ds.Tables(0)
            dt.TableName = "ProcessingType"
            Return dt
        End If
        Return dt
    End Function
    ''' <summary>
    ''' List ProcessingType And Return Hashtable
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListHash() As Hashtable
        Dim listHash As New Hashtable
        _spName = "ProcessingType_List"
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction("ProcessingType_List", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim processingType As New EntityTier.ProcessingTypeEntity(dr)
                ' Hashtable.Add throws on a duplicate or Nothing ID, so the list query must give
                ' unique, non-null IDs. For example, two rows with ID "A" stop the load with an
                ' ArgumentException.
                listHash.Add(processingType.ID, processingType)
            Next
        End If
        Return listHash
    End Function
#End Region

#Region "GetItem"
    ''' <summary>
    '''get ProcessingType by key
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.ProcessingTypeEntity
        ' Only ID is set on the lookup entity. The first returned row becomes a new entity, and no
        ' rows or a Nothing DataSet gives Nothing.
        _processingType = New EntityTier.ProcessingTypeEntity
        _processingType.ID = ID
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction("ProcessingType_GetByID", _processingType)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New EntityTier.ProcessingTypeEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
#End Region
#Region "Exist"
    ''' <summary>
    '''IsExist ProcessingType by ID
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Every check reruns the full list query. The lookup uses Hashtable's default string
        ' equality, so "a" and "A" are different keys, and a Nothing ID makes ContainsKey throw.
        If GetListHash.ContainsKey(ID) Then
            Return True ' is exist
        End If
        Return False
    End Function
#End Region
#Region "Insert"
    ''' <summary>
    ''' Insert New ProcessingType Into Table ProcessingType
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AddNew(ByVal obj As EntityTier.ProcessingTypeEntity) As Integer
        _spName = "ProcessingType_Add"
        ' The result of GetAction is discarded, so the 1 means only that no exception was thrown.
        DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, obj)
        Return 1 ' AddNew Successfull
    End Function
#End Region
#Region "Update"
    ''' <summary>
    ''' Update ProcessingType Into Table ProcessingType
    ''' Include Columns
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Update(ByVal obj As EntityTier.ProcessingTypeEntity) As Integer
        _spName = "ProcessingType_Update"
        ' As with AddNew, the 1 is returned whether or not any row changed.
        DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, obj)
        Return 1 ' Update Successfull
    End Function
#End Region
#Region "Save"
    ''' <summary>
    ''' Save ProcessingType 
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Save(ByVal obj As EntityTier.ProcessingTypeEntity) As Integer
        _spName = "ProcessingType_Save"
        ' Returns 1 whenever GetAction returns without throwing.
        DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, obj)
        Return 1
    End Function
#End Region
#Region "Delete"
    ''' <summary>
    ''' Delete ProcessingType By Key In Table ProcessingType
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Delete(ByVal obj As EntityTier.ProcessingTypeEntity) As Integer
        _spName = "ProcessingType_Delete"
        ' The procedure gets the whole entity, not just its ID, and success is not checked beyond
        ' the call returning.
        DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, obj)
        Return 1 ' Update Successfull
    End Function

#End Region
#Region "Search"
    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList
        _spName = "ProcessingType_SearchByID"
        ' SearchByID and SearchTableByID run the same procedure with an entity that carries only
        ' ID. This one wraps each row as an entity.
        _processingType = New EntityTier.ProcessingTypeEntity
        _processingType.ID = ID
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, _processingType)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim processingType As New EntityTier.ProcessingTypeEntity(dr)
                arr.Add(processingType)

            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        _spName = "ProcessingType_SearchByID"
        _processingType = New EntityTier.ProcessingTypeEntity
        _processingType.ID = ID
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, _processingType)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' Unlike GetListTable, this table keeps whatever name the data layer gave it.
            Return ds.Tables(0)
        End If
        Return dt
    End Function
    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim arr As New ArrayList
        _spName = "ProcessingType_SearchByName"
        _processingType = New EntityTier.ProcessingTypeEntity
        ' Works like SearchByID, except that Name is the only field set on the entity.
        _processingType.Name = name
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, _processingType)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim processingType As New EntityTier.ProcessingTypeEntity(dr)
                arr.Add(processingType)

            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dt As New DataTable
        _spName = "ProcessingType_SearchByName"
        _processingType = New EntityTier.ProcessingTypeEntity
        _processingType.Name = name
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, _processingType)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return dt
    End Function
#End Region
#Region "Is Using"
    Public Shared Function isUsing(ByVal ID As String) As Boolean
        _spName = "ProcessingType_IsUsing"
        Dim param As ArrayList
        Dim dt As New DataTable
        param = New ArrayList
        param.Add(New EntityTier.SqlParamValueEntity("@ID", ID))
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetActionByAr(_spName, param)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            ' The first cell of the first row decides the result. Concatenating String.Empty turns
            ' the cell into text, so the number 1 matches "1" (in use) and 0 matches "0". Any
            ' other value gives False, and a table with no rows makes Rows(0) throw.
            If ds.Tables(0).Rows(0).Item(0) & String.Empty = "1" Then
                Return True
            ElseIf ds.Tables(0).Rows(0).Item(0) & String.Empty = "0" Then
                Return False
            End If
        End If
        Return False
    End Function
#End Region
#Region "ListByProductID"
    Public Shared Function ListByProductID(ByVal productID As String) As ArrayList
        _spName = "ProcessingType_ListByProductID"
        Dim arr As New ArrayList
        Dim param As ArrayList
        param = New ArrayList
        ' productID goes in as the named parameter @ProductID instead of through an entity.
        param.Add(New EntityTier.SqlParamValueEntity("@ProductID", productID))
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetActionByAr(_spName, param)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ' This local variable hides the shared field of the same name, so building the
                ' list leaves the shared _processingType unchanged.
                Dim _processingType As New EntityTier.ProcessingTypeEntity(dr)
                arr.Add(_processingType)

            Next
        End If
        Return arr
    End Function

#End Region
#Region "Export Excel"
    Public Shared Function ListForExportExcel() As DataTable
        Dim arr As New ArrayList
        _spName = "ProcessingType_ListForExportExcel"
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, Nothing)
        ' Only Nothing is checked, so a DataSet with no tables throws at Tables(0). The table is
        ' returned without renaming.
        If Not ds Is Nothing Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
#End Region
#Region "Delete ProcessingType Temp"
    Public Shared Function DeleteProcessingTypeTemp() As Integer
        _spName = "ProcessingType_DeleteTemp"
        ' Runs with no parameters and discards the result, so the 1 means only that no exception
        ' was thrown.
        DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, Nothing)
        Return 1 ' Update Successfull
    End Function

#End Region
#Region "ProcessingType Temp To ProcessingType"
    Public Shared Function ProcessingTypeTempToProcessingType(ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        _spName = "ProcessingType_TempToProcessingType"
        ' Passes Nothing as the entity. It returns the first table the procedure produces, or an
        ' empty table when the result is Nothing.
        Dim ds As DataSet = DataAccessTier.ProcessingTypeDataAccess.GetAction(_spName, Nothing)
        If Not ds Is Nothing Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
#End Region
End Class
