' Business-layer access to export vendor detail records. Each shared method sets an action name
' and passes it to ExportVendorDetailDataAccess along with an entity, a parameter list or Nothing.
' It then reshapes the first table of the returned DataSet into an ArrayList, a DataTable, a
' Hashtable keyed by ID or a single entity. The shared fields entity and action are overwritten on
' every call, and all callers share them.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
Imports DataAccessTier

Public Class ExportVendorDetailBus


    ''' <summary>
    ''' Scratch entity that carries the key or foreign key into a lookup; it is rebuilt by each
    ''' method that sets it.
    ''' </summary>
    Private Shared entity As ExportVendorDetailEntity
    ''' <summary>
    ''' Name of the data-layer action for the most recent call; each method assigns it just before
    ''' calling the data layer.
    ''' </summary>
    Private Shared action As String = String.Empty

    '==================================================================
    ' list all ArrayList
    '==================================================================
    Public Shared Function GetListArr() As ArrayList
        Dim list As New ArrayList
        action = "ExportVendorDetail.GetAll"
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetAction(action, Nothing)
        If ds Is Nothing = False Then
            ' Each row of the first result table becomes one entity, kept in the order the rows
            ' were returned.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As New ExportVendorDetailEntity(dr)
                list.Add(obj)
            Next
        End If
        Return list
    End Function

    '==================================================================
    ' list all DataTable
    '==================================================================
    Public Shared Function GetListTable() As DataTable
        ' Stays empty when the query returns no DataSet or no tables, so callers get a table with
        ' no columns rather than Nothing.
        Dim dt As New DataTable
        action = "ExportVendorDetail.GetAll"
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The DataSet's own first table is returned, renamed so callers always see the same
            ' table name.
            dt.TableName = "ExportVendorDetailTable"
            Return dt
        Else
            Return dt
        End If
    End Function

    '==================================================================
    ' list all DataTable in Time
    '==================================================================

    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, toDate As DateTime) As DataTable

        Dim dt As New DataTable
        action = "ExportVendorDetail.ListInTimePeriod"
        Dim list As New ArrayList
        ' The two dates are passed as named SQL parameters through GetActionByAr, unlike the other
        ' lookups, which pass an entity.
        list.Add(New SqlParamValueEntity("@fromDate", fromDate))
        list.Add(New SqlParamValueEntity("@toDate", toDate))
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetActionByAr(action, list)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "ExportVendorDetailTable"
            Return dt
        Else
            Return dt
        End If
    End Function
    '==================================================================

    '==================================================================
    ' list all HashTable
    '==================================================================
    Public Shared Function GetListHash() As Hashtable
        Dim list As New Hashtable()
        action = "ExportVendorDetail.GetAll"
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetAction("ExportVendorDetail.GetAll", Nothing)
        If ds Is Nothing = False Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As New ExportVendorDetailEntity(dr)
                ' Entries are keyed by the entity's ID; Hashtable.Add throws if two rows share the
                ' same ID.
                list.Add(obj.ID, obj)
            Next
        End If
        Return list
    End Function

    '==================================================================
    'list all by FK
    '=================================================================
    Public Shared Function ListByExportVendorID(ExportVendorID As String) As DataTable
        Dim list As New ArrayList
        action = "ExportVendorDetail.ListByExportVendorID"
        ' Only ExportVendorID is set on the new entity; the data layer receives the other fields
        ' at their defaults.
        entity = New ExportVendorDetailEntity()
        entity.ExportVendorID = ExportVendorID
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetAction(action, entity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            ' Returns Nothing here, whereas GetListTable and ListInTimePeriod return an empty
            ' table.
            Return Nothing
        End If
    End Function
    '==================================================================


    '==================================================================
    ' get one ExportVendorDetailEntity by ID
    '==================================================================
    Public Shared Function GetItemByKey(ID As String) As ExportVendorDetailEntity
        entity = New ExportVendorDetailEntity()
        entity.ID = ID
        Dim ds As DataSet = ExportVendorDetailDataAccess.GetAction("ExportVendorDetail.GetByID", entity)
        ' Only the first matching row is used; any further rows are ignored.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ExportVendorDetailEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function

    '==================================================================
    ' common function for add, update and delete
    '==================================================================
    Public Shared Function AddNew(obj As ExportVendorDetailEntity) As Integer
        action = "ExportVendorDetail.AddNew"
        ExportVendorDetailDataAccess.GetAction(action, obj)
        ' Returns 1 without looking at what the data layer did, so the value does not show how
        ' many rows changed; any exception from the data layer reaches the caller.
        Return 1
    End Function
    '==================================================================
    Public Shared Function Update(obj As ExportVendorDetailEntity) As Integer
        action = "ExportVendorDetail.UpdateByID"
        ExportVendorDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    '==================================================================

    Public Shared Function Save(obj As ExportVendorDetailEntity) As Integer
        ' A single AddOrUpdate action is sent, so the data layer decides whether the record is
        ' inserted or updated.
        action = "ExportVendorDetail.AddOrUpdate"
        ExportVendorDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    '==================================================================

    Public Shared Function Delete(obj As ExportVendorDetailEntity) As Integer
        action = "ExportVendorDetail.DeleteByID"
        ExportVendorDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function
    '==================================================================

    Public Shared Function isExist(ID As String) As Boolean
        ' Loads every record through GetListHash on each call. For example, isExist("7") is True
        ' only if some row's ID key equals "7", and the cost grows with the size of the table.
        If GetListHash().ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
