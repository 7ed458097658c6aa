' Connects callers to ImportTypeDataAccess for import type records. Each method names an action,
' passes an ImportTypeEntity or Nothing, and converts the first table of the returned DataSet into
' entities, an ID-keyed Hashtable or a renamed DataTable. Write methods return 1 without looking
' at the data-access result.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class ImportTypeBus
    Private Shared objEntity As ImportTypeEntity
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim Lst As New ArrayList
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportTypeDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New ImportTypeEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
    ''' <summary>
    ''' If there is no DataSet or it has no tables, the result is an empty DataTable rather than
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim td As New DataTable
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportTypeDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_ImportType"
            Return td
        Else
            Return td
        End If
    End Function

    ''' <summary>
    ''' Hashtable.Add throws on a repeated ID, so every row in the result must have a distinct ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim has As New Hashtable
        strAction = "GetAllItem"
        Dim ds As DataSet = ImportTypeDataAccess.GetAction("GetAllItem", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New ImportTypeEntity(dr)
                has.Add(se.ID, se)
            Next
        End If
        Return has
    End Function
    ''' <summary>
    ''' ID has no declared type, so it is an Object and is assigned to the entity's ID as given.
    ''' Only the first returned row is used.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID) As ImportTypeEntity
        objEntity = New ImportTypeEntity
        objEntity.ID = ID

        Dim ds As DataSet = ImportTypeDataAccess.GetAction("GetItemByKey", objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ImportTypeEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' 1 is returned whenever the call completes without an exception, whatever the database did.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ImportTypeEntity) As Integer
        strAction = "AddNew"
        ImportTypeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ImportTypeEntity) As Integer
        strAction = "Update"
        ImportTypeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ImportTypeEntity) As Integer
        strAction = "Save"
        ImportTypeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ImportTypeEntity) As Integer
        strAction = "Delete"
        ImportTypeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Builds the full ID-keyed table through GetListHash and checks one key in it, reading every
    ''' record on each call.
    ''' </summary>
    Public Shared Function isExist(ByVal ID) As Boolean
        Dim hasLst As Hashtable = GetListHash()
        If hasLst.ContainsKey(ID) = True Then
            Return True
        End If
        Return False
    End Function
End Class
