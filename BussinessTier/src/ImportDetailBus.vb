' Connects callers to ImportDetailDataAccess for import detail records. Each method chooses an
' action name and passes the data-access layer one of two things: an ImportDetailEntity holding
' the lookup fields, or a list of named SQL parameters. It then turns the first table of the
' returned DataSet into entities, an ID-keyed Hashtable or a DataTable. The shared fields
' strAction and objEntity are overwritten by the methods that use them, so they carry nothing from
' one call to the next.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class ImportDetailBus
    Private Shared objEntity As ImportDetailEntity
    Private Shared strAction As String = String.Empty

    ''' <summary>
    ''' Returns an empty list when no DataSet comes back. Otherwise it returns one entity per row of
    ''' the first table, in the order the rows arrive.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim Lst As New ArrayList
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportDetailDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New ImportDetailEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
    ''' <summary>
    ''' When there is no DataSet or it has no tables, this returns a new empty DataTable instead of
    ''' Nothing, so callers can bind without a null check. The table is renamed for consumers that
    ''' look it up by name.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim td As New DataTable
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportDetailDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_ImportDetail"
            Return td
        Else
            Return td
        End If
    End Function

    ''' <summary>
    ''' Each entity is keyed by its ID. Hashtable.Add throws if two rows share an ID, so this
    ''' depends on IDs being unique in the result.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim has As New Hashtable
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportDetailDataAccess.GetAction("GetAllItem", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New ImportDetailEntity(dr)
                has.Add(se.ID, se)
            Next
        End If
        Return has
    End Function

    ''' <summary>
    ''' Unlike GetListTable, this returns Nothing rather than an empty table when no data comes
    ''' back.
    ''' </summary>
    Public Shared Function ListByImportID(ByVal ImportID As String) As DataTable
        Dim Lst As New ArrayList
        strAction = "ListByImportID"
        objEntity = New ImportDetailEntity
        objEntity.ImportID = ImportID
        Dim ds As DataSet = ImportDetailDataAccess.GetAction(strAction, objEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Only the first matching row is used, and Nothing means the first table is empty. A DataSet
    ''' with no tables fails at Tables(0).
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As ImportDetailEntity
        objEntity = New ImportDetailEntity
        objEntity.ID = ID

        Dim ds As DataSet = ImportDetailDataAccess.GetAction("GetItemByKey", objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ImportDetailEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' The data-access result is discarded, so 1 means only that the call did not throw. It is not
    ''' a count of rows affected.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ImportDetailEntity) As Integer
        strAction = "AddNew"
        ImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ImportDetailEntity) As Integer
        strAction = "Update"
        ImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ImportDetailEntity) As Integer
        strAction = "Save"
        ImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ImportDetailEntity) As Integer
        strAction = "Delete"
        ImportDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Loads every record through GetListHash just to test one key. Its cost grows with the table,
    ''' and it fails the same way GetListHash does on duplicate IDs.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim hasLst As Hashtable = GetListHash()
        If hasLst.ContainsKey(ID) = True Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim td As New DataTable
        strAction = "ListInTimePeriod"
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrValue.Add(New SqlParamValueEntity("@ToDate", toDate))

        Dim ds As DataSet = ImportDetailDataAccess.GetActionByAr(strAction, arrValue)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_ImportDetail"
            Return td
        Else
            Return td
        End If
    End Function
    ''' <summary>
    ''' Product ID and code together select the row, and the first returned row becomes the result.
    ''' </summary>
    Public Shared Function GetItemByProductID_Code(ByVal productID As String, ByVal code As String) As ImportDetailEntity
        objEntity = New ImportDetailEntity
        objEntity.ProductID = productID
        objEntity.Code = code
        Dim ds As DataSet = ImportDetailDataAccess.GetAction("GetItemByProductID_Code", objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ImportDetailEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
End Class
