' Reads and edits menu items through MenuDataAccess, where each item has an itemID and belongs to
' a parentID. Lookups return Hashtables keyed by itemID, DataTables, DataSets or single entities.
' GetNewItemIDByParentID and GetNewOrderDisplayByParentID compute the next child ID and the next
' display position under a parent. The UpdateOrderDisplay methods pass the entity to their
' procedures, and for Increase and Decrease also the old and new positions. The Shared objEntity
' and strAction are overwritten by most calls and keep only the latest values.
Imports System.Data
Imports EntityTier
Imports System.Collections.Generic


Public Class MenuBus


    ''' <summary>
    ''' Shared parameter carrier, replaced by each call that filters by parentID or itemID.
    ''' </summary>
    Private Shared objEntity As MenuEntity
    ''' <summary>
    ''' Holds the name of the last procedure called.
    ''' </summary>
    Private Shared strAction As String = String.Empty


    '----------------------Get func
    Public Shared Function getListMenuByParentID(ByVal pID As String) As Hashtable
        ' Any exception is swallowed and yields Nothing, including a duplicate itemID rejected by
        ' Hashtable.Add. A query with no DataSet yields an empty Hashtable instead, so callers
        ' must tell the two apart.
        Try
            strAction = "sp_sysmenu_GetByOnPropertiesAll"
            Dim ht As Hashtable
            ht = New Hashtable
            objEntity = New MenuEntity
            objEntity.parentID = pID
            Dim rtn As DataSet
            rtn = DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)
            If (Not rtn Is Nothing) Then
                For Each dr As DataRow In rtn.Tables(0).Rows
                    ' objEntity is reused for each row, so after the loop the Shared field holds the last
                    ' row's entity, not the parent filter.
                    objEntity = New MenuEntity(dr)
                    ht.Add(objEntity.itemID, objEntity)
                Next
            End If
            Return ht
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function getListMenuByParentID_UserID(ByVal parentID As String, ByVal UserID As String) As Hashtable

        Try
            ' Filters by both parent and user through a data-access overload that takes the two
            ' strings directly, so no carrier entity is built before the loop.
            strAction = "sp_sysmenu_GetByParentIDAndUserID"
            Dim ht As Hashtable
            ht = New Hashtable

            Dim rtn As DataSet
            rtn = DataAccessTier.MenuDataAccess.GetAction_ParentID_UserID(strAction, parentID, UserID)
            If (Not rtn Is Nothing) Then
                For Each dr As DataRow In rtn.Tables(0).Rows
                    objEntity = New MenuEntity(dr)
                    ht.Add(objEntity.itemID, objEntity)
                Next
            End If
            Return ht
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as getListMenuByParentID but returns the raw first table: empty when no
    ''' DataSet comes back, and Nothing on any exception.
    ''' </summary>
    Public Shared Function getListMenuByParentID_(ByVal pID As String) As DataTable
        Try
            strAction = "sp_sysmenu_GetByOnPropertiesAll"
            Dim dt As New DataTable
            objEntity = New MenuEntity
            objEntity.parentID = pID
            Dim rtn As DataSet = DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)
            If (Not rtn Is Nothing) Then
                dt = rtn.Tables(0)
            End If
            Return dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function GetItemByCommand(ByVal command As String) As MenuEntity
        Try
            strAction = "sp_sysmenu_GetByEach_WH"

            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity("@command", command))

            Dim rtn As DataSet = DataAccessTier.MenuDataAccess.GetActionByAr(strAction, ar)
            If (Not rtn Is Nothing AndAlso rtn.Tables(0).Rows.Count > 0) Then
                Return New MenuEntity(rtn.Tables(0).Rows(0))
            End If
            Return New MenuEntity
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' There is no Try block here or in Update, so data-layer exceptions reach the caller.
    ''' </summary>
    Public Shared Sub AddNew(ByVal obj As MenuEntity)
        strAction = "sp_sysmenu_AddNew"
        DataAccessTier.MenuDataAccess.GetAction(strAction, obj)
    End Sub

    Public Shared Sub Update(ByVal obj As MenuEntity)
        strAction = "sp_sysmenu_Update"
        DataAccessTier.MenuDataAccess.GetAction(strAction, obj)
    End Sub

    ''' <summary>
    ''' Only itemID is set on the carrier; any exception is caught and thrown again to the caller.
    ''' </summary>
    Public Shared Sub Delete(ByVal pitemID As String)
        Try
            strAction = "sp_sysmenu_Delete"
            objEntity = New MenuEntity
            objEntity.itemID = pitemID
            DataAccessTier.MenuDataAccess.GetAction("sp_sysmenu_Delete", objEntity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Function ListData() As DataTable
        strAction = "sp_sysmenu_getAll"
        Dim ds As DataSet = DataAccessTier.MenuDataAccess.GetAction(strAction, Nothing)
        Return ds.Tables(0)
    End Function

    Public Shared Function ListDataLimit() As DataTable
        strAction = "sp_sysmenu_getAll_limit"
        Dim ds As DataSet = DataAccessTier.MenuDataAccess.GetAction(strAction, Nothing)
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the whole DataSet untouched, leaving table checks to the caller.
    ''' </summary>
    Public Shared Function ListDataByKey(ByVal pitemID As String) As DataSet
        strAction = "sp_sysmenu_GetBykey"
        objEntity = New MenuEntity
        objEntity.itemID = pitemID
        Return DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)
    End Function

    Public Shared Function ListOfsysmenuDB() As List(Of MenuEntity)
        Dim rtn As New List(Of MenuEntity)
        ' Builds one entity per row of the table ListData returns from sp_sysmenu_getAll.
        Dim dt As DataTable = ListData()
        For Each dr As DataRow In dt.Rows
            rtn.Add(New MenuEntity(dr))
        Next
        Return rtn
    End Function


    ''' <summary>
    ''' DataSet form of the same parent lookup that getListMenuByParentID runs.
    ''' </summary>
    Public Shared Function ListByIDParent(ByVal IDparentItem As String) As DataSet
        strAction = "sp_sysmenu_GetByOnPropertiesAll"
        objEntity = New MenuEntity
        objEntity.parentID = IDparentItem
        Return DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)
    End Function

    Public Shared Function ListByIDParent_UserID(ByVal parentID As String, ByVal UserID As String) As DataSet
        strAction = "sp_sysmenu_GetByParentIDAndUserID"
        Return DataAccessTier.MenuDataAccess.GetAction_ParentID_UserID(strAction, parentID, UserID)
    End Function


    Public Shared Function GetNewItemIDByParentID(ByVal parentID As String) As String
        Try
            strAction = "sp_sysmenu_GetItemIDByParentID"
            objEntity = New MenuEntity
            objEntity.parentID = parentID
            Dim ds As DataSet
            Dim rtn As String = String.Empty
            Dim i As Integer = 0
            ds = DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)
            ' With no rows, the first child ID is the parent's ID plus "01", so parent "03" gives
            ' "0301".
            If (ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0) Then
                Return parentID & "01"
            End If

            rtn = ds.Tables(0).Rows(0)(0).ToString()
            ' The first cell is parsed with CInt, so a non-numeric value throws and is passed on
            ' by the Catch.
            i = CInt(rtn) + 1

            ' Incrementing drops leading zeros, and the branches restore at most one. For example,
            ' "0301" becomes 302; lengths 4 and 3 differ and the first digit is not "0", giving
            ' "0302". "15" gives "16" because the lengths match, and "09" gives "10" through the
            ' first branch. The last branch is reached only when i's text itself starts with "0".
            If i = 10 Then
                rtn = i.ToString()
            ElseIf rtn.Length = i.ToString().Length Then
                rtn = i.ToString()
            ElseIf (i.ToString().Substring(0, 1) <> "0") Then
                rtn = "0" & i.ToString()
            Else
                rtn = i.ToString()
            End If
            Return rtn
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function GetNewOrderDisplayByParentID(ByVal parentID As String) As Integer
        Try
            strAction = "sp_sysmenu_GetMaxOrderDisplayByParentID"
            objEntity = New MenuEntity
            objEntity.parentID = parentID

            Dim ds As DataSet
            Dim rtn As Integer = 1
            ds = DataAccessTier.MenuDataAccess.GetAction(strAction, objEntity)

            ' Positions start at 1 when the parent has no rows; otherwise the result is the first
            ' cell plus one, so 4 gives 5.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                Return 1
            End If
            rtn = CInt(ds.Tables(0).Rows(0)(0)) + 1
            Return rtn
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' These ordering helpers leave strAction unchanged. Increase and Decrease use the overload
    ''' that also takes the old and new positions alongside the entity.
    ''' </summary>
    Public Shared Sub UpdateOrderDisplayForInsert(ByVal obj As MenuEntity)
        DataAccessTier.MenuDataAccess.GetAction("sp_sysmenu_UpdateOrderDisplayForInsert", obj)
    End Sub

    Public Shared Sub UpdateOrderDisplayForRemove(ByVal obj As MenuEntity)
        DataAccessTier.MenuDataAccess.GetAction("sp_sysmenu_UpdateOrderDisplayForRemove", obj)
    End Sub

    Public Shared Sub UpdateOrderDisplayForIncrease(ByVal oldOrder As Integer, ByVal newOrder As Integer, ByVal obj As MenuEntity)
        DataAccessTier.MenuDataAccess.GetAction("sp_sysmenu_UpdateOrderDisplayForIncrease", oldOrder, newOrder, obj)
    End Sub

    Public Shared Sub UpdateOrderDisplayForDecrease(ByVal oldOrder As Integer, ByVal newOrder As Integer, ByVal obj As MenuEntity)
        DataAccessTier.MenuDataAccess.GetAction("sp_sysmenu_UpdateOrderDisplayForDecrease", oldOrder, newOrder, obj)
    End Sub

    ''' <summary>
    ''' Passes the old itemID, the new itemID and the new parent ID as plain strings through
    ''' GetAction_.
    ''' </summary>
    Public Shared Sub UpdateByDrapDrop(ByVal _itemID As String, ByVal newItemID As String, ByVal newParentiD As String)
        DataAccessTier.MenuDataAccess.GetAction_("sp_sysmenu_UpdateByDrapDrop", _itemID, newItemID, newParentiD)
    End Sub

End Class
