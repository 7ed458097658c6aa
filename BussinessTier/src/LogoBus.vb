' Exposes logo stored procedures as Shared methods that pass a procedure name and an optional
' LogoEntity to LogoDataAccess.GetAction, then shape the DataSet it returns. List reads build
' entities from the first table or return that table directly. GetItemByKey looks up one logo by
' ID, and writes return 1 once GetAction completes.
Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier

Public Class LogoBus

    ''' <summary>
    ''' Parameter carrier for GetItemByKey; it is shared across calls, so it keeps the last ID
    ''' looked up.
    ''' </summary>
    Private Shared objEntity As LogoEntity
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim ds As DataSet, dr As DataRow, rtn As New ArrayList, obj As LogoEntity
        strAction = "sp_Logo_GetAction"
        ds = DataAccessTier.LogoDataAccess.GetAction(strAction, Nothing)
        If (Not ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New LogoEntity(dr)
                rtn.Add(obj)
            Next
        End If
        Return rtn
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim ds As DataSet, dr As DataRow, rtn As New Hashtable, obj As LogoEntity
        strAction = "sp_Logo_GetAction"
        ds = DataAccessTier.LogoDataAccess.GetAction("sp_Logo_GetAction", Nothing)
        If (Not ds Is Nothing) Then
            For Each dr In ds.Tables(0).Rows
                obj = New LogoEntity(dr)
                ' Keys are the upper-cased IDs, so two rows whose IDs differ only by case collide,
                ' and Hashtable.Add throws.
                rtn.Add(obj.ID.ToUpper(), obj)
            Next
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Returns the DataSet's own first table, renamed "Logo"; otherwise it returns a new empty
    ''' table.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim rtn As New DataTable, ds As DataSet
        strAction = "sp_Logo_GetAction"
        ds = DataAccessTier.LogoDataAccess.GetAction(strAction, Nothing)
        If (Not ds Is Nothing AndAlso ds.Tables.Count > 0) Then
            rtn = ds.Tables(0)
            rtn.TableName = "Logo"
            Return rtn
        Else
            Return New DataTable
        End If
    End Function

    ''' <summary>
    ''' Returns an entity built from the first row returned, or Nothing when the procedure yields no
    ''' rows.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As LogoEntity
        objEntity = New LogoEntity
        objEntity.ID = ID
        Dim ds As DataSet = DataAccessTier.LogoDataAccess.GetAction("sp_Logo_GetByKey", objEntity)
        If (Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0) Then
            Return New LogoEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' The result DataSet is ignored, so 1 is returned unless GetAction throws; Update, Delete and
    ''' Save differ only in the procedure name.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As LogoEntity) As Integer
        strAction = "sp_Logo_AddNew"
        DataAccessTier.LogoDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As LogoEntity) As Integer
        strAction = "sp_Logo_Update"
        DataAccessTier.LogoDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As LogoEntity) As Integer
        strAction = "sp_Logo_Delete"
        DataAccessTier.LogoDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As LogoEntity) As Integer
        strAction = "sp_Logo_Save"
        DataAccessTier.LogoDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
End Class
