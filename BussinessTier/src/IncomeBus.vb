' Connects callers to IncomeDataAccess for income records. Reads pass Nothing for the full list,
' or an IncomeEntity carrying only the ID or only the name for keyed and search actions. The first
' table of the resulting DataSet is mapped to entities, a Hashtable keyed by ID, or a DataTable
' named Table_Income.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class IncomeBus
    Private Shared objEntity As IncomeEntity
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim Lst As New ArrayList
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
    ''' <summary>
    ''' Falls back to an empty DataTable when there is no DataSet or it has no tables.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim td As New DataTable
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_Income"
            Return td
        Else
            Return td
        End If
    End Function

    ''' <summary>
    ''' Duplicate IDs in the result make Hashtable.Add throw, so the lookup depends on unique IDs.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim has As New Hashtable
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeDataAccess.GetAction("GetAllItem", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeEntity(dr)
                has.Add(se.ID, se)
            Next
        End If
        Return has
    End Function
    ''' <summary>
    ''' Returns the first matching row, or Nothing when the first table is empty.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As IncomeEntity
        objEntity = New IncomeEntity
        objEntity.ID = ID

        Dim ds As DataSet = IncomeDataAccess.GetAction("GetItemByKey", objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New IncomeEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The data-access return value is ignored, so 1 only means that no exception was raised.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As IncomeEntity) As Integer
        strAction = "AddNew"
        IncomeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As IncomeEntity) As Integer
        strAction = "Update"
        IncomeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As IncomeEntity) As Integer
        strAction = "Save"
        IncomeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As IncomeEntity) As Integer
        strAction = "Delete"
        IncomeDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Reads the entire table through GetListHash and tests the key, so each check costs a full
    ''' load.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim hasLst As Hashtable = GetListHash()
        If hasLst.ContainsKey(ID) = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Unlike GetItemByKey, this keeps every row the action returns, so a search may yield several
    ''' entities or an empty list.
    ''' </summary>
    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim Lst As New ArrayList
        strAction = "SearchByID"
        objEntity = New IncomeEntity
        objEntity.ID = ID
        Dim ds As DataSet = IncomeDataAccess.GetAction(strAction, objEntity)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
    ''' <summary>
    ''' Only Name is set on the search entity, so the data-access layer receives a blank ID for this
    ''' action.
    ''' </summary>
    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim Lst As New ArrayList
        strAction = "SearchByName"
        objEntity = New IncomeEntity
        objEntity.Name = name
        Dim ds As DataSet = IncomeDataAccess.GetAction(strAction, objEntity)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
End Class
