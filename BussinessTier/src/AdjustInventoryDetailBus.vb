' Wraps the stored procedures for adjust-inventory detail rows. Each method names a procedure and
' passes AdjustInventoryDetailDataAccess one of three things: a parameter-carrying
' AdjustInventoryDetailEntity, an ArrayList of SqlParamValueEntity pairs, or Nothing. It then
' reshapes the first table of the returned DataSet into an ArrayList, a Hashtable, a DataTable or
' a single entity. The shared fields are scratch state that no later call reads, so the methods
' need no call order. Write methods return 1 without inspecting the data-access result, so the
' value says nothing about rows affected.
Imports DataAccessTier
Imports EntityTier
Imports System.Data
Imports System.Data.SqlClient

Public Class AdjustInventoryDetailBus
    ''' <summary>
    ''' Scratch entity that carries key values into the procedure for ListByAdjustInventoryID,
    ''' DeleteByAdjustInventoryID and GetItemByKey. GetListArr and GetListHash declare a local of
    ''' the same name that hides it.
    ''' </summary>
    Private Shared adjustInventoryDetailEntity As AdjustInventoryDetailEntity
    ''' <summary>
    ''' Name of the latest procedure. Each method that reads it assigns it first.
    ''' </summary>
    Private Shared action As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim listEntity As New ArrayList
        Dim adjustInventoryDetailEntity As AdjustInventoryDetailEntity
        Dim ds As DataSet
        Dim dr As DataRow

        ' One entity is built per row of the first table, in the order the procedure returns them.
        ' A null DataSet gives an empty list rather than Nothing.
        action = "SP_ADJUSTINVENTORYDETAIL_GETLIST"
        ds = AdjustInventoryDetailDataAccess.GetAction(action, Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                adjustInventoryDetailEntity = New AdjustInventoryDetailEntity(dr)
                listEntity.Add(adjustInventoryDetailEntity)
            Next
        End If
        Return listEntity
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        action = "SP_ADJUSTINVENTORYDETAIL_GETLIST"
        Dim ds As DataSet = AdjustInventoryDetailDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The table is the DataSet's own instance, renamed so name-based lookups find
            ' ADJUSTINVENTORYDETAIL. When no table comes back, the empty, unnamed DataTable is
            ' returned instead.
            dt.TableName = "ADJUSTINVENTORYDETAIL"
            Return dt
        End If
        Return dt
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim hashlist As New Hashtable
        Dim adjustInventoryDetailEntity As AdjustInventoryDetailEntity
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_ADJUSTINVENTORYDETAIL_GETLIST"
        ' The procedure name is passed literally here, so the action assignment above does not
        ' affect this call.
        ds = AdjustInventoryDetailDataAccess.GetAction("SP_ADJUSTINVENTORYDETAIL_GETLIST", Nothing)

        If Not (ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                adjustInventoryDetailEntity = New AdjustInventoryDetailEntity(dr)
                ' The key is the two IDs joined with no separator: "AI01" and "P05" give
                ' "AI01P05". A repeated key keeps only the last row read for it.
                hashlist(adjustInventoryDetailEntity.AdjustInventoryID & adjustInventoryDetailEntity.ProductID) = adjustInventoryDetailEntity
            Next
        End If
        Return hashlist
    End Function

    ''' <summary>
    ''' Unlike GetListTable, this returns Nothing rather than an empty table when no DataSet or
    ''' table comes back, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function ListByAdjustInventoryID(ByVal AdjustInventoryID As String) As DataTable
        Dim listEntity As New ArrayList
        Dim ds As DataSet
        Dim dr As DataRow

        action = "SP_ADJUSTINVENTORYDETAIL_LISTBYADJUSTINVENTORYID"
        ' Only AdjustInventoryID is set on the shared scratch entity; its other fields keep the
        ' constructor's values.
        adjustInventoryDetailEntity = New AdjustInventoryDetailEntity()
        adjustInventoryDetailEntity.AdjustInventoryID = AdjustInventoryID
        ds = AdjustInventoryDetailDataAccess.GetAction(action, adjustInventoryDetailEntity)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function

    Public Shared Function DeleteByAdjustInventoryID(ByVal AdjustInventoryID As String) As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_DELTETEBYADJUSTINVENTORYID"
        adjustInventoryDetailEntity = New AdjustInventoryDetailEntity()
        adjustInventoryDetailEntity.AdjustInventoryID = AdjustInventoryID
        AdjustInventoryDetailDataAccess.GetAction(action, adjustInventoryDetailEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Looks up one detail row by the three-part key. If several rows match, only the first becomes
    ''' an entity; Nothing means no match.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal adjustInventoryID As String, ByVal productID As String, ByVal code As String) As AdjustInventoryDetailEntity
        adjustInventoryDetailEntity = New AdjustInventoryDetailEntity()
        adjustInventoryDetailEntity.AdjustInventoryID = adjustInventoryID
        adjustInventoryDetailEntity.ProductID = productID
        adjustInventoryDetailEntity.Code = code

        Dim ds As DataSet = AdjustInventoryDetailDataAccess.GetAction("SP_ADJUSTINVENTORYDETAIL_GETITEMBYKEY", adjustInventoryDetailEntity)
        If (Not ds Is Nothing) AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AdjustInventoryDetailEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' AddNew, Update, Save and Delete differ only in the procedure named. Each passes the caller's
    ''' entity unchanged and returns 1.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As AdjustInventoryDetailEntity) As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_ADDNEW"
        AdjustInventoryDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As AdjustInventoryDetailEntity) As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_UPDATE"
        AdjustInventoryDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As AdjustInventoryDetailEntity) As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_SAVE"
        AdjustInventoryDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As AdjustInventoryDetailEntity) As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_DELETE"
        AdjustInventoryDetailDataAccess.GetAction(action, obj)
        Return 1
    End Function

    ''' <summary>
    ''' ID must be the joined key built by GetListHash, such as "AI01P05", not a bare
    ''' AdjustInventoryID. Each call reloads the whole list.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        action = "SP_ADJUSTINVENTORYDETAIL_GETLISTBYTIMEPERIOD"
        Dim listSqlParamValueEntity As New ArrayList
        ' The dates go by name through GetActionByAr instead of through an entity, so @FromDate
        ' and @ToDate must match the procedure's parameter names.
        listSqlParamValueEntity.Add(New SqlParamValueEntity("@FromDate", fromDate))
        listSqlParamValueEntity.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = AdjustInventoryDetailDataAccess.GetActionByAr(action, listSqlParamValueEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "ADJUSTINVENTORYDETAIL"
            Return dt
        End If
        Return dt
    End Function

    'Xóa bảng trung gian lưu trong DB
    Public Shared Function DeleteAdjustInventoryDetailTemp() As Integer
        action = "SP_ADJUSTINVENTORYDETAIL_TEMP_DELETEALL"
        AdjustInventoryDetailDataAccess.GetAction(action, Nothing)
        Return 1
    End Function

    Public Shared Function TempToAdjustInventoryDetail(ByVal adjustInventoryID As String) As DataTable
        action = "SP_ADJUSTINVENTORYDETAIL_TEMP_TOADJUSTINVENTORYDETAIL"
        Dim listParams As New ArrayList
        listParams.Add(New SqlParamValueEntity("@AdjustInventoryID", adjustInventoryID))
        Dim ds As DataSet = AdjustInventoryDetailDataAccess.GetActionByAr(action, listParams)
        ' Every path without a table yields a fresh empty DataTable, never Nothing, so callers can
        ' iterate the result directly.
        If ds Is Nothing Then Return New DataTable
        If ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

End Class
