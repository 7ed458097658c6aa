' Business layer for control text entries, in the same pattern as ConfigBus but over
' ControlTextDataAccess. List reads use the "getList" action and return an ArrayList, a Hashtable
' keyed by upper-cased name, or the raw table renamed "controlText". Write methods discard the
' result and return 1. The shared strAction and myObj fields are overwritten by each call.
Imports System.Data

Public Class ControlTextBus
    Private Shared strAction As String
    Private Shared myObj As ControlTextEntity


    Public Shared Function GetListArr() As ArrayList
        strAction = "getList"
        Dim arrDev As New ArrayList
        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction)
        ' The table count is not checked here, so a DataSet with no tables throws on Tables(0).
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim obj As New ControlTextEntity(dr)
            arrDev.Add(obj)
        Next
        Return arrDev
    End Function
    Public Shared Function GetListHash() As Hashtable
        strAction = "getList"
        Dim arrDev As New Hashtable

        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction)
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim obj As New ControlTextEntity(dr)
            ' Names equal apart from case collide, and Hashtable.Add throws ArgumentException on
            ' the second one.
            arrDev.Add(obj.Name.ToUpper, obj)
        Next
        Return arrDev
    End Function
    ''' <summary>
    ''' Unlike the config version, no language parameter is sent.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        strAction = "getList"
        Dim arrDev As New DataTable

        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction)
        ' With no table, the empty DataTable created above is returned, with no table name set.
        If ds.Tables.Count > 0 Then
            arrDev = ds.Tables(0)
            arrDev.TableName = "controlText"
            Return arrDev
        End If
        Return arrDev
    End Function
    Public Shared Function GetItemByKey(ByVal name As String) As ControlTextEntity
        myObj = New ControlTextEntity
        myObj.Name = name
        Dim ds As DataSet = ControlTextDataAccess.GetAction("GetItemByKey", myObj)
        ' Only Nothing is checked, so a DataSet without tables throws on Tables(0).
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ControlTextEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' The constant 1 is returned regardless of what the procedure did.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ControlTextEntity) As Integer

        strAction = "AddNew"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ControlTextEntity) As Integer

        strAction = "Update"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction, obj)

        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ControlTextEntity) As Integer

        strAction = "Delete"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' The "Save" action is passed with the whole entity; its result is discarded.
    ''' </summary>
    Public Shared Function Save(ByVal obj As ControlTextEntity) As Integer

        strAction = "Save"
        Dim ds As DataSet = ControlTextDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

End Class
