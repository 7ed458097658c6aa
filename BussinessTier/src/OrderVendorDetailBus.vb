' Wraps the order-vendor-detail stored procedures as shared functions. Each method picks a
' procedure name and passes it, with either an OrderVendorDetailEntity or an ArrayList of named
' parameters, to OrderVendorDetailDataAccess. The returned DataSet is shaped into an ArrayList, a
' Hashtable keyed by ID, a DataTable or one entity, reading only its first table. The write
' methods ignore the result and return 1. isExist rebuilds the whole hashtable on every call.
Imports System
Imports System.Data
Imports System.Collections
Imports System.Collections.Generic
Imports EntityTier
Imports DataAccessTier
Public Class OrderVendorDetailBus

    ''' <summary>
    ''' Shared by every method and call; GetItemByKey and ListByOrderVendorID replace it with a new
    ''' entity, while the loops declare a local of the same name that hides it.
    ''' </summary>
    Shared objItem As OrderVendorDetailEntity
    ''' <summary>
    ''' Holds the last procedure name chosen by any method; GetListHash and GetItemByKey pass their
    ''' names as literals, so renaming a procedure there means changing the literal.
    ''' </summary>
    Shared spName As String = String.Empty

#Region " GetList "

    Public Shared Function GetListArr() As ArrayList

        Dim result As New ArrayList

        spName = "OrderVendorDetail_List"

        Dim ds As DataSet = OrderVendorDetailDataAccess.GetAction(spName, Nothing)

        If Not ds Is Nothing Then
            ' Only a Nothing DataSet is guarded; one with no tables makes Tables(0) throw, where
            ' GetListTable returns an empty table instead.
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New OrderVendorDetailEntity(row)
                result.Add(objItem)
            Next
        End If

        Return result
    End Function

    ' Get List Table
    Public Shared Function GetListTable() As DataTable
        ' Declare variables.
        Dim resultTable As New DataTable
        Dim ds As DataSet
        spName = "OrderVendorDetail_List"
        ds = OrderVendorDetailDataAccess.GetAction(spName, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' The DataSet's own table is renamed and returned; with no DataSet or no table the
            ' caller gets the empty table made above.
            resultTable = ds.Tables(0)
            resultTable.TableName = "OrderVendorDetail"
            Return resultTable
        End If
        Return resultTable
    End Function

    Public Shared Function GetListHash() As Hashtable

        Dim result As New Hashtable

        spName = "OrderVendorDetail_List"

        Dim ds As DataSet = OrderVendorDetailDataAccess.GetAction("OrderVendorDetail_List", Nothing)

        If Not ds Is Nothing Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim objItem As New OrderVendorDetailEntity(row)
                ' Keys are the raw ID, compared case-sensitively by the default Hashtable; a
                ' repeated ID makes Add throw ArgumentException.
                result.Add(objItem.ID, objItem)
            Next
        End If

        Return result
    End Function

    Public Shared Function ListByOrderVendorID(ByVal OrderVendorID As String) As DataTable
        Dim result As New ArrayList

        spName = "OrderVendorDetail_ByOrderVendorID"
        ' Only OrderVendorID is filled in; this method returns Nothing, not an empty table, when
        ' no table comes back.
        objItem = New OrderVendorDetailEntity
        objItem.OrderVendorID = OrderVendorID

        Dim ds As DataSet = OrderVendorDetailDataAccess.GetAction(spName, objItem)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function

#End Region

    Public Shared Function GetItemByKey(ByVal ID As String) As OrderVendorDetailEntity
        objItem = New OrderVendorDetailEntity
        objItem.ID = ID
        Dim ds As DataSet = OrderVendorDetailDataAccess.GetAction("OrderVendorDetail_ItemByKey", objItem)

        ' Only the first row is used, and Tables(0) is read without checking that a table exists.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New OrderVendorDetailEntity(ds.Tables(0).Rows(0))
        End If

        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As OrderVendorDetailEntity) As Integer
        spName = "OrderVendorDetail_AddNew"
        OrderVendorDetailDataAccess.GetAction(spName, obj)
        ' Always 1, as with Update, Save and Delete; the returned DataSet is discarded, so a
        ' failure shows only if the data layer throws.
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As OrderVendorDetailEntity) As Integer
        spName = "OrderVendorDetail_Update"
        OrderVendorDetailDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As OrderVendorDetailEntity) As Integer
        spName = "OrderVendorDetail_Save"
        OrderVendorDetailDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As OrderVendorDetailEntity) As Integer
        spName = "OrderVendorDetail_Delete"

        OrderVendorDetailDataAccess.GetAction(spName, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Reloads every row through GetListHash, so a duplicate ID in the table makes this throw
        ' instead of answering.
        If (Not GetListHash().ContainsKey(ID)) Then
            Return False
        End If
        Return True
    End Function
    'ListInTimePeriod
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim resultTable As New DataTable
        spName = "OrderVendorDetail_ListInTimePeriod"
        Dim sqlList As ArrayList
        sqlList = New ArrayList()
        ' The dates go as named parameters; the procedure decides whether the bounds are
        ' inclusive.
        sqlList.Add(New SqlParamValueEntity("@FromDate", fromDate))
        sqlList.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = OrderVendorDetailDataAccess.GetActionByAr(spName, sqlList)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            resultTable = ds.Tables(0)
            resultTable.TableName = "OrderVendorDetail"
            Return resultTable
        End If
        Return resultTable
    End Function
End Class
