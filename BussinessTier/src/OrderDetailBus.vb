' Wraps the order-detail data-access calls in shared functions, each of which picks a stored
' procedure name and passes either an OrderDetailEntity or a list of named parameters to
' OrderDetailDataAccess. The read methods turn the first returned table into an ArrayList or
' Hashtable of entities, a DataTable, or a single entity. The write methods pass the caller's
' entity straight through. The shared fields are reassigned by each method that uses them, and no
' method reads a value left behind by another call.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Imports System.Data
Public Class OrderDetailBus
    ''' <summary>
    ''' Set at the start of most methods, just before the data-access call that uses it.
    ''' </summary>
    Private Shared StoreProcedureName As String = String.Empty
    ''' <summary>
    ''' Scratch entity used by ListByOrderID and GetItemByKey to carry the lookup key into
    ''' GetAction.
    ''' </summary>
    Private Shared OrDerDetailEn As OrderDetailEntity

    Public Shared Function GetListArr() As ArrayList
        Dim ListOrDerDetailEn As New ArrayList
        StoreProcedureName = "OrderDetail_ListAll"

        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            ' Each row becomes one entity through the DataRow constructor, so an empty result set
            ' gives an empty list rather than Nothing.
            For Each row In DS.Tables(0).Rows
                Dim objOrDerDetailEn As New OrderDetailEntity(row)
                ListOrDerDetailEn.Add(objOrDerDetailEn)
            Next
        End If
        GetListArr = ListOrDerDetailEn
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        StoreProcedureName = "OrderDetail_ListAll"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, Nothing)
        ' When no table comes back, the new empty DataTable is returned, so callers never get
        ' Nothing here.
        If DS IsNot Nothing AndAlso DS.Tables.Count > 0 Then
            dt = DS.Tables(0)
            ' Renames the result table to Table, the same name that ListInTimePeriod uses.
            dt.TableName = "Table"
            Return dt
        End If
        Return dt
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim hs As New Hashtable
        StoreProcedureName = "OrderDetail_ListAll"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction("OrderDetail_ListAll", Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            For Each row In DS.Tables(0).Rows
                Dim objOrDerDetailEn As New OrderDetailEntity(row)
                ' Hashtable.Add throws ArgumentException if two rows share an ID, so the
                ' procedure's rows must have unique IDs.
                hs.Add(objOrDerDetailEn.ID, objOrDerDetailEn)
            Next
        End If
        GetListHash = hs
    End Function
    Public Shared Function ListByOrderID(ByVal OrderID As String) As DataTable
        Dim MyArr As New ArrayList
        StoreProcedureName = "OrderDetail_ListByOrderID"
        ' Only OrderID is set on a fresh entity, and GetAction receives that entity as the filter.
        OrDerDetailEn = New OrderDetailEntity
        OrDerDetailEn.OrderID = OrderID
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, OrDerDetailEn)
        If DS IsNot Nothing AndAlso DS.Tables.Count > 0 Then
            Return DS.Tables(0)
        End If
        ' Unlike GetListTable, this returns Nothing when no table comes back.
        Return Nothing
    End Function

    Public Shared Function GetItemByKey(ByVal ID As String) As OrderDetailEntity
        OrDerDetailEn = New OrderDetailEntity
        OrDerDetailEn.ID = ID
        Dim DS As DataSet = OrderDetailDataAccess.GetAction("OrderDetail_GetItemByKey", OrDerDetailEn)
        ' Only the first row is used, and no matching row yields Nothing.
        If DS IsNot Nothing AndAlso DS.Tables(0).Rows.Count > 0 Then
            Return New OrderDetailEntity(DS.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As OrderDetailEntity) As Integer
        StoreProcedureName = "OrderDetail_AddNew"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, obj)
        ' The result is 1 whenever GetAction returns, and the DataSet is not inspected.
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As OrderDetailEntity) As Integer
        StoreProcedureName = "OrderDetail_Update"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As OrderDetailEntity) As Integer
        StoreProcedureName = "OrderDetail_Save"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As OrderDetailEntity) As Integer
        StoreProcedureName = "OrderDetail_Delete"
        Dim DS As DataSet = OrderDetailDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Loads every row through GetListHash and looks up ID among its keys. For example, with
        ' rows keyed A and B, isExist(A) is True and isExist(C) is False.
        Dim lst As Collections.Hashtable = GetListHash()
        If (lst.ContainsKey(ID)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        StoreProcedureName = "OrderDetail_ListInTimePeriod"
        Dim arr As New ArrayList
        ' The dates go to the procedure as named SQL parameters through GetActionByAr instead of
        ' through an entity.
        arr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arr.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = OrderDetailDataAccess.GetActionByAr(StoreProcedureName, arr)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "Table"
            Return dt
        End If
        Return dt
    End Function
End Class
