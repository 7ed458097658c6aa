''' <summary>
''' Business-layer wrapper over DataAccessTier.ExportDetailDataAccess for export detail records.
''' Each shared method names a stored action in _func and packs its inputs in one of two ways: into
''' an ExportDetailEntity for GetAction, or into a list of SqlParamValueEntity name/value pairs for
''' GetActionByAr. It then reshapes the first table of the returned DataSet into an ArrayList,
''' Hashtable, DataTable or single entity. All members are Shared, so _func and
''' _objExportDetailEntity are one copy for every caller, and each method sets them before its
''' data-access call. Write methods discard the DataSet and report 1.
''' </summary>
Public Class ExportDetailBus
    Private Shared _objExportDetailEntity As EntityTier.ExportDetailEntity
    Private Shared _func As String = String.Empty
#Region "Member Functions"

    ''' <summary>
    ''' Builds one ExportDetailEntity per row of table 0, and an empty list when GetAction returns
    ''' Nothing. A non-null DataSet must hold at least one table, or Tables(0) throws.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        _func = "Export_Detail_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New EntityTier.ExportDetailEntity(row)
                list.Add(obj)
            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' Unlike ListByExportID, this never returns Nothing: a missing DataSet or one with no tables
    ''' yields a new empty DataTable.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _func = "Export_Detail_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                dt.TableName = "Export_Detail_Entity"
                Return dt
            Else
                Return dt
            End If
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Keys each entity by its ID for isExist; Hashtable.Add throws ArgumentException if two rows
    ''' share an ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable
        _func = "Export_Detail_ListAll"

        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetAction("Export_Detail_ListAll", Nothing)

        If Not ds Is Nothing Then

            For Each row As DataRow In ds.Tables(0).Rows

                Dim obj As New EntityTier.ExportDetailEntity(row)

                list.Add(obj.ID, obj)

            Next
        End If
        Return list
    End Function
    ''' <summary>
    ''' Returns Nothing rather than an empty table when no result comes back, so callers must check
    ''' for it before binding or iterating.
    ''' </summary>
    Public Shared Function ListByExportID(ByVal ExportID As String) As DataTable
        Dim list As New ArrayList
        _func = "Export_Detail_ListByExportID"
        _objExportDetailEntity = New EntityTier.ExportDetailEntity()
        _objExportDetailEntity.ExportID = ExportID
        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetAction(_func, _objExportDetailEntity)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Sends a probe entity with only ID set; only the first returned row becomes the result, and
    ''' an empty table gives Nothing.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.ExportDetailEntity
        _objExportDetailEntity = New EntityTier.ExportDetailEntity()
        _objExportDetailEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetAction("Export_Detail_GetByKey", _objExportDetailEntity)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New EntityTier.ExportDetailEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing

    End Function
    ''' <summary>
    ''' The DataSet from GetAction is not read; 1 is returned whenever the call does not throw.
    ''' Update, Save and Delete follow the same rule.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.ExportDetailEntity) As Integer

        _func = "Export_Detail_Add"
        DataAccessTier.ExportDetailDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Update(ByVal obj As EntityTier.ExportDetailEntity) As Integer

        _func = "Export_Detail_Update"
        DataAccessTier.ExportDetailDataAccess.GetAction(_func, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As EntityTier.ExportDetailEntity) As Integer

        _func = "Export_Detail_Save"
        DataAccessTier.ExportDetailDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Delete(ByVal obj As EntityTier.ExportDetailEntity) As Integer

        _func = "Export_Detail_Delete"
        DataAccessTier.ExportDetailDataAccess.GetAction(_func, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Loads the whole list through GetListHash and looks the key up there, so each call costs one
    ''' full ListAll query.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim list As Hashtable = GetListHash()
        If list.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim list As New DataTable
        _func = "Exp_Det_ListInTimePeriod"
        Dim arrParam As New ArrayList
        arrParam.Add(New EntityTier.SqlParamValueEntity("@fromDate", fromDate))
        arrParam.Add(New EntityTier.SqlParamValueEntity("@toDate", toDate))

        Dim ds As DataSet = DataAccessTier.ExportDetailDataAccess.GetActionByAr(_func, arrParam)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                list = ds.Tables(0)
                list.TableName = "Export_Detail_Entity"
                Return list
            Else
                Return list
            End If
        End If
        Return list
    End Function
#End Region

End Class
