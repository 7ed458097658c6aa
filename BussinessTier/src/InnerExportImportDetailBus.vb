' Business-layer wrapper for inner-export import-detail rows, with the same shape as the detail
' wrapper but calling InnerExportImportDetailDataAccess. Each method puts a stored-procedure name
' in the shared strAction. It then passes an entity or a named-parameter list to the data layer
' and returns the first DataTable or InnerExportImportDetailEntity objects. Write methods ignore
' the database result and return 1.
Imports DataAccessTier
Imports EntityTier

Public Class InnerExportImportDetailBus
    ''' <summary>
    ''' Shared scratch entity filled with just InnerExportID or ID by ListByInnerExportID and
    ''' GetItemByKey before each call.
    ''' </summary>
    Shared objEntity As InnerExportImportDetailEntity
    ''' <summary>
    ''' Procedure name for the latest call; every method overwrites it, and all callers share it.
    ''' </summary>
    Shared strAction As String = String.Empty
    ''' <summary>
    ''' One InnerExportImportDetailEntity per row of the first result table; a Nothing DataSet gives
    ''' an empty list, but a DataSet with no tables throws on Tables(0).
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim listData As New ArrayList
        strAction = "spr_InnerExportImportDetail_GetList"
        Dim ds As DataSet = DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New EntityTier.InnerExportImportDetailEntity(dr)

                listData.Add(itm)
            Next
        End If

        Return listData
    End Function

    ''' <summary>
    ''' First result table, renamed in place, or a new empty DataTable when the DataSet is Nothing
    ''' or has no tables.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExportImportDetail_GetList"
        ds = DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                data.TableName = "Tbl_InnerExport_InnerExportImportDetail"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function

    ''' <summary>
    ''' Hashtable keyed by each row's ID; duplicate IDs in the result make Hashtable.Add throw
    ''' ArgumentException.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim listDataHash As New Hashtable
        Dim ds As DataSet
        strAction = "spr_InnerExportImportDetail_GetList"
        ds = DataAccessTier.InnerExportImportDetailDataAccess.GetAction("spr_InnerExportImportDetail_GetList", Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New InnerExportImportDetailEntity(dr)

                listDataHash.Add(itm.ID, itm)
            Next
        End If

        Return listDataHash
    End Function
    ''' <summary>
    ''' Returns the import-detail rows whose parent is the given InnerExportID. It returns Nothing,
    ''' not an empty table, when nothing comes back, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function ListByInnerExportID(ByVal InnerExportID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExportImportDetail_ListByInnerExportID"
        objEntity = New InnerExportImportDetailEntity
        objEntity.InnerExportID = InnerExportID
        Dim ds As DataSet = DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, objEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Fetches one row by ID and wraps the first result row in an entity; returns Nothing when
    ''' there is no DataSet or the first table is empty.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.InnerExportImportDetailEntity
        objEntity = New InnerExportImportDetailEntity
        objEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.InnerExportImportDetailDataAccess.GetAction("spr_InnerExportImportDetail_GetItemByKey", objEntity)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow = ds.Tables(0).Rows(0)
                Dim itm As EntityTier.InnerExportImportDetailEntity = New InnerExportImportDetailEntity(dr)
                Return itm
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Hands the full entity to the add procedure; the DataSet it returns is dropped and the method
    ''' always returns 1.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.InnerExportImportDetailEntity) As Integer
        strAction = "spr_InnerExportImportDetail_AddNew"
        DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the update procedure; always returns 1.
    ''' </summary>
    Public Shared Function Update(ByVal obj As EntityTier.InnerExportImportDetailEntity) As Integer
        strAction = "spr_InnerExportImportDetail_Update"
        DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the save procedure; always returns 1.
    ''' </summary>
    Public Shared Function Save(ByVal obj As EntityTier.InnerExportImportDetailEntity) As Integer
        strAction = "spr_InnerExportImportDetail_Save"
        DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the delete procedure; always returns 1.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As EntityTier.InnerExportImportDetailEntity) As Integer
        strAction = "spr_InnerExportImportDetail_Delete"
        DataAccessTier.InnerExportImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Reloads the full list into a hash on each call and checks whether the ID is among its keys.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Date-range query using named FromDate and ToDate parameters; returns the first table renamed
    ''' in place, or a new empty DataTable.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExportImportDetail_ListInTimePeriod"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("FromDate", fromDate))
        listParam.Add(New SqlParamValueEntity("ToDate", toDate))
        ds = DataAccessTier.InnerExportImportDetailDataAccess.GetActionByAr(strAction, listParam)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                data.TableName = "Tbl_InnerExport_InnerExportImportDetail"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function
End Class
