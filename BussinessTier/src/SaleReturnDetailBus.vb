' Maps sale-return detail operations onto stored procedures through SaleReturnDetailDataAccess, in
' the same shape as SaleReturnBus. Reads turn the first result table into SaleReturnDetailEntity
' objects, a Hashtable keyed by ID, or a DataTable. Writes send a whole entity and return 1 once
' the call completes. ListBySaleReturnID ties detail rows to their parent by sending an entity
' with only SaleReturnID set.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class SaleReturnDetailBus
    ''' <summary>
    ''' strAction and objEntity are reassigned by every method and carry no state between calls.
    ''' </summary>
    Private Shared strAction As String = String.Empty, objEntity As SaleReturnDetailEntity
    ''' <summary>
    ''' Wraps each row of the first table in a new SaleReturnDetailEntity. A Nothing DataSet yields
    ''' an empty list.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim ar As New ArrayList, ds As DataSet, dr As DataRow, obj As SaleReturnDetailEntity
        strAction = "sp_SaleReturnDetail_GetAll"
        ds = SaleReturnDetailDataAccess.GetAction(strAction, Nothing)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnDetailEntity(dr)
                ar.Add(obj)
            Next
        End If
        Return ar
    End Function
    ''' <summary>
    ''' Returns the first table renamed to SaleReturnDetail, or a new empty DataTable when nothing
    ''' comes back.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim ds As DataSet, dt As New DataTable
        strAction = "sp_SaleReturnDetail_GetAll"
        ds = SaleReturnDetailDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "SaleReturnDetail"
            Return dt
        Else
            Return dt
        End If

    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        strAction = "sp_SaleReturnDetail_ListInTimePeriod"
        Dim arParams As New ArrayList
        arParams.Add(New SqlParamValueEntity("@fromDate", fromDate))
        arParams.Add(New SqlParamValueEntity("@toDate", toDate))
        Dim ds As DataSet = SaleReturnDetailDataAccess.GetActionByAr(strAction, arParams)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "SaleReturnDetail"
            Return dt
        Else
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Hashtable.Add throws ArgumentException on a repeated ID, so the query must return unique
    ''' IDs. isExist relies on this.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim ht As New Hashtable, ds As DataSet, dr As DataRow, obj As SaleReturnDetailEntity
        strAction = "sp_SaleReturnDetail_GetAll"
        ds = SaleReturnDetailDataAccess.GetAction("sp_SaleReturnDetail_GetAll", Nothing)
        If (ds IsNot Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New SaleReturnDetailEntity(dr)
                ht.Add(obj.ID, obj)
            Next
        End If
        Return ht
    End Function

    ''' <summary>
    ''' Fetches the detail rows of one sale return through an entity with only SaleReturnID set.
    ''' Unlike GetListTable, it returns Nothing when no DataSet or table comes back, so callers must
    ''' check for Nothing before binding or iterating.
    ''' </summary>
    Public Shared Function ListBySaleReturnID(ByVal SaleReturnID As String) As DataTable
        Dim ar As New ArrayList, ds As DataSet
        strAction = "sp_SaleReturnDetail_ListBySaleReturnID"
        objEntity = New SaleReturnDetailEntity
        objEntity.SaleReturnID = SaleReturnID
        ds = SaleReturnDetailDataAccess.GetAction(strAction, objEntity)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Only ID is set on the lookup entity. The first row becomes a new entity, no match returns
    ''' Nothing, and a non-Nothing DataSet must hold at least one table.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As SaleReturnDetailEntity
        objEntity = New SaleReturnDetailEntity
        objEntity.ID = ID
        Dim ds As DataSet
        ds = SaleReturnDetailDataAccess.GetAction("sp_SaleReturnDetail_GetItemByKey", objEntity)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New SaleReturnDetailEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' The DataSet is not read, and 1 is returned whenever the call completes, so no row count or
    ''' generated key reaches the caller. Update, Save and Delete below behave the same way.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As SaleReturnDetailEntity) As Integer
        strAction = "sp_SaleReturnDetail_Insert"
        Dim ds As DataSet
        ds = SaleReturnDetailDataAccess.GetAction(strAction, obj)

        Return 1
    End Function
    Public Shared Function Update(ByVal obj As SaleReturnDetailEntity) As Integer
        strAction = "sp_SaleReturnDetail_Update"
        Dim ds As DataSet
        ds = SaleReturnDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As SaleReturnDetailEntity) As Integer
        strAction = "sp_SaleReturnDetail_Save"
        Dim ds As DataSet
        ds = SaleReturnDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As SaleReturnDetailEntity) As Integer
        strAction = "sp_SaleReturnDetail_Delete"
        Dim ds As DataSet
        ds = SaleReturnDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Loads every detail row through GetListHash on each check, so the cost grows with the whole
    ''' table.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
End Class
