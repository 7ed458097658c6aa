' Wraps inventory stored procedures behind Shared methods. Each method names a procedure and hands
' it to InventoriesDataAccess.GetAction, with an InventoriesEntity carrying the parameters or
' Nothing, then shapes the DataSet that comes back. Reads turn the first table into an ArrayList
' or Hashtable of entities, or return that table itself. Writes ignore the DataSet and return 1.
' The Shared fields objEntity and strAction are overwritten by the calls that use them and hold
' only the latest values.
Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier

Public Class InventoriesBus

    ''' <summary>
    ''' Shared parameter carrier, replaced by GetItemByKey, ListByStoreID and ListForExportExcel, so
    ''' it holds whatever the last of those calls built.
    ''' </summary>
    Private Shared objEntity As InventoriesEntity
    ''' <summary>
    ''' Name of the last procedure requested; set by every method except GetItemByKey, which passes
    ''' its procedure name directly.
    ''' </summary>
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        ' Builds one InventoriesEntity per row of the first table, in row order; the list is empty
        ' when GetAction returns Nothing.
        Dim ds As DataSet, dr As DataRow, rtn As New ArrayList, obj As InventoriesEntity
        strAction = "sp_Inventories_GetAction"
        ds = DataAccessTier.InventoriesDataAccess.GetAction(strAction, Nothing)
        If (Not ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New InventoriesEntity(dr)
                rtn.Add(obj)
            Next
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Keys are the upper-cased StoreID and ProductID, Year and Code, joined by "|", so "a", "b", 7,
    ''' "c" gives "A|B|7|c".
    ''' Hashtable.Add throws on a repeated key.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim ds As DataSet, dr As DataRow, rtn As New Hashtable, obj As InventoriesEntity
        strAction = "sp_Inventories_GetAction"
        ds = DataAccessTier.InventoriesDataAccess.GetAction("sp_Inventories_GetAction", Nothing)
        If (Not ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New InventoriesEntity(dr)
                rtn.Add(obj.StoreID.ToUpper() & "|" & obj.ProductID.ToUpper() & "|" & obj.Year & "|" & obj.Code, obj)
            Next
        End If
        Return rtn
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim rtn As New DataTable, ds As DataSet
        strAction = "sp_Inventories_GetAction"
        ds = DataAccessTier.InventoriesDataAccess.GetAction(strAction, Nothing)
        ' Returns the DataSet's own first table, renamed "Inventories"; with no DataSet or no
        ' table it returns a new, unnamed empty DataTable.
        If (Not ds Is Nothing AndAlso ds.Tables.Count > 0) Then
            rtn = ds.Tables(0)
            rtn.TableName = "Inventories"
            Return rtn
        Else
            Return rtn
        End If
    End Function

    ''' <summary>
    ''' Only the four key fields are set on the carrier. The result is a fresh entity built from the
    ''' first matching row, or Nothing when no row comes back.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal StoreID As String, ByVal ProductID As String, ByVal year As Integer, ByVal code As String) As InventoriesEntity
        objEntity = New InventoriesEntity
        objEntity.StoreID = StoreID
        objEntity.ProductID = ProductID
        objEntity.Year = year
        objEntity.Code = code
        Dim ds As DataSet = DataAccessTier.InventoriesDataAccess.GetAction("sp_Inventories_GetByKey", objEntity)
        If (Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0) Then
            Return New InventoriesEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns 1 whenever GetAction completes without throwing, because the procedure's DataSet is
    ''' never examined; Update, Delete and Save follow the same shape.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As InventoriesEntity) As Integer
        strAction = "sp_Inventories_AddNew"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As InventoriesEntity) As Integer
        strAction = "sp_Inventories_Update"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As InventoriesEntity) As Integer
        strAction = "sp_Inventories_Delete"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As InventoriesEntity) As Integer
        strAction = "sp_Inventories_Save"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' The carrier has only StoreID and Year set, so other fields reach the data layer at their
    ''' default values. An empty DataTable replaces a missing result.
    ''' </summary>
    Public Shared Function ListByStoreID(ByVal storeID As String, ByVal year As Integer) As DataTable
        strAction = "stp_inventories_listByStoreID"
        objEntity = New InventoriesEntity
        objEntity.StoreID = storeID
        objEntity.Year = year
        Dim ds As DataSet = DataAccessTier.InventoriesDataAccess.GetAction("stp_inventories_listByStoreID", objEntity)
        If (Not ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Uses the same StoreID and Year filter as ListByStoreID, read through a different procedure.
    ''' </summary>
    Public Shared Function ListForExportExcel(ByVal storeID As String, ByVal year As Integer) As DataTable
        strAction = "sp_Inventories_ForExportExcel"
        objEntity = New InventoriesEntity
        objEntity.StoreID = storeID
        objEntity.Year = year
        Dim ds As DataSet = DataAccessTier.InventoriesDataAccess.GetAction("sp_Inventories_ForExportExcel", objEntity)
        If (Not ds Is Nothing) AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function


    ''' <summary>
    ''' Takes no parameters, so Nothing is passed as the entity; like the writes above, it returns 1
    ''' once GetAction completes.
    ''' </summary>
    Public Shared Function DeleteInventoriesTemp() As Integer
        strAction = "del_inventoriesTemp"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, Nothing)
        Return 1
    End Function

    Public Shared Function TempToInventories() As Integer
        strAction = "stp_inventories_tempToInventories"
        DataAccessTier.InventoriesDataAccess.GetAction(strAction, Nothing)
        Return 1
    End Function
End Class
