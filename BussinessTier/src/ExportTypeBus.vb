''' <summary>
''' Business-layer access to export type records through DataAccessTier.ExportTypeDataAccess. Each
''' shared method stores an action name in _func and hands GetAction either Nothing or an
''' ExportTypeEntity carrying the inputs. It then turns the first table of the returned DataSet into
''' a list, table, hash or single entity. The Shared fields hold one value for all callers and are
''' rewritten on every call. Unlike the detail and vendor classes, keys here are typed Object.
''' </summary>
Public Class ExportTypeBus
    Private Shared _objExportTypeEntity As EntityTier.ExportTypeEntity
    Private Shared _func As String = String.Empty
#Region "Member Functions"

    ''' <summary>
    ''' Returns an empty list when GetAction gives Nothing; otherwise it returns one
    ''' ExportTypeEntity per row of table 0.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        _func = "Export_Type_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportTypeDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New EntityTier.ExportTypeEntity(row)
                list.Add(obj)
            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' Always hands back a DataTable: either the first result table renamed Export_Type_Entity in
    ''' place, or a new empty one.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        _func = "Export_Type_ListAll"
        Dim ds As DataSet = DataAccessTier.ExportTypeDataAccess.GetAction(_func, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                dt = ds.Tables(0)
                dt.TableName = "Export_Type_Entity"
                Return dt
            Else
                Return dt
            End If
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Maps ID to entity for isExist; a repeated ID in the result makes Hashtable.Add throw
    ''' ArgumentException.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable
        _func = "Export_Type_ListAll"

        Dim ds As DataSet = DataAccessTier.ExportTypeDataAccess.GetAction("Export_Type_ListAll", Nothing)

        If Not ds Is Nothing Then

            For Each row As DataRow In ds.Tables(0).Rows

                Dim obj As New EntityTier.ExportTypeEntity(row)

                list.Add(obj.ID, obj)

            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' ID is taken as Object and stored on a probe entity; only the first returned row is used, and
    ''' no rows gives Nothing.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As Object) As EntityTier.ExportTypeEntity
        _objExportTypeEntity = New EntityTier.ExportTypeEntity()
        _objExportTypeEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.ExportTypeDataAccess.GetAction("Export_Type_GetByKey", _objExportTypeEntity)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New EntityTier.ExportTypeEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing

    End Function
    ''' <summary>
    ''' Returns 1 whenever GetAction does not throw, because its DataSet is not read. Update, Save
    ''' and Delete behave the same way.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.ExportTypeEntity) As Integer

        _func = "Export_Type_Add"
        DataAccessTier.ExportTypeDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Update(ByVal obj As EntityTier.ExportTypeEntity) As Integer

        _func = "Export_Type_Update"
        DataAccessTier.ExportTypeDataAccess.GetAction(_func, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As EntityTier.ExportTypeEntity) As Integer

        _func = "Export_Type_Save"
        DataAccessTier.ExportTypeDataAccess.GetAction(_func, obj)
        Return 1

    End Function
    Public Shared Function Delete(ByVal obj As EntityTier.ExportTypeEntity) As Integer

        _func = "Export_Type_Delete"
        DataAccessTier.ExportTypeDataAccess.GetAction(_func, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Runs a full ListAll through GetListHash on every call. ContainsKey matches by the key's
    ''' Equals, so ID must be of the same type as the entity IDs stored in the table; for example,
    ''' the string "1" does not match the integer 1.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As Object) As Boolean
        Dim list As Hashtable = GetListHash()
        If list.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
