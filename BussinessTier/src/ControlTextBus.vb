' Business layer for control-text records identified by name. It passes command names and an
' optional ControlTextEntity to ControlTextDataAccess.GetAction. Reads return an ArrayList, a
' Hashtable keyed by upper-cased Name, or a DataTable named ControlText, and writes return 1.
Imports EntityTier
Imports DataAccessTier

Public Class ControlTextBus
    Dim Shared sql As String
    Dim Shared model As ControlTextEntity
    ''' <summary>
    ''' The list reads in this class need GetAction to return a DataSet; GetListArr and GetListHash
    ''' also need that DataSet to have a first table.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        sql = "ControlTexts_GetAction"
        Dim arr As New ArrayList
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, Nothing)
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim provider As New ControlTextEntity(dr)
            arr.Add(provider)
        Next
        Return arr
    End Function
    Public Shared Function GetListHash() As Hashtable
        sql = "ControlTexts_GetAction"
        Dim ht As New Hashtable
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, Nothing)
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim provider As New ControlTextEntity(dr)
            ' Keys are upper-cased names, so callers must upper-case before looking anything up;
            ' for example, a name btnSave is stored under BTNSAVE. Two names that differ only in
            ' case produce the same key, and Add throws ArgumentException.
            ht.Add(provider.Name.ToUpper, provider)
        Next
        Return ht
    End Function
    Public Shared Function GetListTable() As DataTable
        sql = "ControlTexts_GetAction"
        Dim ds As DataSet
        Dim dt As New DataTable
        ds = ControlTextDataAccess.GetAction(sql, Nothing)
        If ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "ControlText"
            Return dt
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Queries with the name exactly as given, not upper-cased; returns the first row, or Nothing
    ''' when there is no row or no DataSet.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal name As String) As ControlTextEntity
        model = New ControlTextEntity
        model.Name = name
        Dim ds As DataSet = ControlTextDataAccess.GetAction("ControlTexts_GetItemsByKey", model)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New ControlTextEntity(ds.Tables(0).Rows(0))
            End If
        End If
        Return Nothing
    End Function
    Public Shared Function AddNew(ByVal obj As ControlTextEntity) As Integer
        sql = "ControlTexts_Insert_Action"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ControlTextEntity) As Integer
        sql = "ControlTexts_UpadtePartial_Action"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ControlTextEntity) As Integer
        sql = "ControlTexts_Delete_Action"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ControlTextEntity) As Integer
        sql = "ControlTexts_Save_Action"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(sql, obj)
        Return 1
    End Function

End Class
