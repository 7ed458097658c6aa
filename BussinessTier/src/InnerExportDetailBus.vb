' Business-layer wrapper for inner-export detail rows, calling InnerExportDetailDataAccess with a
' stored-procedure name and either an entity or a list of named parameters. Results are returned
' as the first DataTable or as InnerExportDetailEntity objects. A shared strAction and a shared
' scratch entity are overwritten by each call.
Imports DataAccessTier
Imports EntityTier

Public Class InnerExportDetailBus
    ''' <summary>
    ''' Scratch entity that ListByInnerExportID and GetItemByKey rebuild with a single key field
    ''' before passing it to GetAction.
    ''' </summary>
    Shared objEntity As InnerExportDetailEntity
    Shared strAction As String = String.Empty
    ''' <summary>
    ''' Wraps each row of the list procedure's first table in an InnerExportDetailEntity; a Nothing
    ''' DataSet gives an empty list, while a DataSet with no tables throws on Tables(0).
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim listData As New ArrayList
        strAction = "spr_InnerExportDetail_GetList"
        Dim ds As DataSet = DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New EntityTier.InnerExportDetailEntity(dr)

                listData.Add(itm)
            Next
        End If

        Return listData
    End Function

    ''' <summary>
    ''' Returns the first table renamed in place, or a new empty DataTable when no tables come back.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExportDetail_GetList"
        ds = DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                data.TableName = "Tbl_InnerExport_InnerExportDetail"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function

    ''' <summary>
    ''' Builds a Hashtable keyed by each detail's ID; a repeated ID makes Hashtable.Add throw
    ''' ArgumentException.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim listDataHash As New Hashtable
        Dim ds As DataSet
        strAction = "spr_InnerExportDetail_GetList"
        ds = DataAccessTier.InnerExportDetailDataAccess.GetAction("spr_InnerExportDetail_GetList", Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New InnerExportDetailEntity(dr)

                listDataHash.Add(itm.ID, itm)
            Next
        End If

        Return listDataHash
    End Function
    ''' <summary>
    ''' Sends an entity carrying only InnerExportID and returns the detail rows for that parent.
    ''' Unlike the other table methods, it returns Nothing rather than an empty table when no data
    ''' comes back, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function ListByInnerExportID(ByVal InnerExportID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExportDetail_ListByInnerExportID"
        objEntity = New InnerExportDetailEntity
        objEntity.InnerExportID = InnerExportID
        Dim ds As DataSet = DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, objEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Looks up one detail by ID and builds an entity from the first row; returns Nothing when the
    ''' DataSet is Nothing or the first table is empty.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.InnerExportDetailEntity
        objEntity = New InnerExportDetailEntity
        objEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.InnerExportDetailDataAccess.GetAction("spr_InnerExportDetail_GetItemByKey", objEntity)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow = ds.Tables(0).Rows(0)
                Dim itm As EntityTier.InnerExportDetailEntity = New InnerExportDetailEntity(dr)
                Return itm
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Passes the whole entity to the add procedure and ignores the result; always returns 1.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.InnerExportDetailEntity) As Integer
        strAction = "spr_InnerExportDetail_AddNew"
        DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the update procedure; always returns 1.
    ''' </summary>
    Public Shared Function Update(ByVal obj As EntityTier.InnerExportDetailEntity) As Integer
        strAction = "spr_InnerExportDetail_Update"
        DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the save procedure; always returns 1.
    ''' </summary>
    Public Shared Function Save(ByVal obj As EntityTier.InnerExportDetailEntity) As Integer
        strAction = "spr_InnerExportDetail_Save"
        DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern with the delete procedure; always returns 1.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As EntityTier.InnerExportDetailEntity) As Integer
        strAction = "spr_InnerExportDetail_Delete"
        DataAccessTier.InnerExportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Checks the ID against a freshly loaded full-list hash, so each call runs the whole list
    ''' query.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Passes FromDate and ToDate as named parameters and returns the first table renamed in place,
    ''' or a new empty DataTable.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExportDetail_ListInTimePeriod"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("FromDate", fromDate))
        listParam.Add(New SqlParamValueEntity("ToDate", toDate))
        ds = DataAccessTier.InnerExportDetailDataAccess.GetActionByAr(strAction, listParam)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                data.TableName = "Tbl_InnerExport_InnerExportDetail"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function
End Class
