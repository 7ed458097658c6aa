' Business layer for configuration entries. Each method passes an action name, with an entity or a
' parameter list, to ConfigDataAccess. List methods wrap result rows in ConfigEntity objects, or
' hand back the raw table. Write methods discard the result and return 1. The shared strAction and
' myObj fields are overwritten by each call.
Imports System.Data

Public Class ConfigBus
    Private Shared myObj As ConfigEntity
    Private Shared strAction As String = ""

    ''' <summary>
    ''' An empty ArrayList comes back when the DataSet has no tables, which is what GetAction
    ''' returns after an error.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim arrDev As New ArrayList
        strAction = "ListData"
        Dim ds As DataSet = ConfigDataAccess.GetAction(strAction)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As New ConfigEntity(dr)
                arrDev.Add(obj)
            Next
        End If
        Return arrDev
    End Function

    Public Shared Function GetListHash() As Hashtable
        Dim arrDev As New Hashtable
        Dim ds As DataSet
        strAction = "ListData"
        ds = ConfigDataAccess.GetAction("ListData")
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As New ConfigEntity(dr)
                ' Keys are upper-cased names, so "Lang" and "LANG" collide and Hashtable.Add
                ' throws ArgumentException. A row with a null Name throws on ToUpper.
                arrDev.Add(obj.Name.ToUpper, obj)
            Next
        End If
        Return arrDev
    End Function
    Public Shared Function GetListTable(ByVal lang As String) As DataTable
        Dim arrDev As New DataTable
        Dim ds As DataSet
        strAction = "ListData"
        Dim arParamValue As New ArrayList
        ' The language goes through GetActionByAr as a "lang" parameter alongside the action.
        arParamValue.Add(New SqlParamValueEntity("lang", lang))
        ds = ConfigDataAccess.GetActionByAr(strAction, arParamValue)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            arrDev = ds.Tables(0)
            ' The table is renamed "config" whatever the procedure called it; with no table, a
            ' fresh empty DataTable is returned.
            arrDev.TableName = "config"
            Return arrDev
        End If
        Return New DataTable
    End Function
    Public Shared Function GetItemByKey(ByVal ID As String) As ConfigEntity
        ' Only Name is set, so the other fields go to the procedure with their defaults, including
        ' today's date for UpdateTime.
        myObj = New ConfigEntity
        myObj.Name = ID
        Dim ds As DataSet = ConfigDataAccess.GetAction("GetItemByKey", myObj)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New ConfigEntity(ds.Tables(0).Rows(0))
        End If
        ' Nothing means no row matched, or the call failed and GetAction returned an empty
        ' DataSet.
        Return Nothing
    End Function

    ''' <summary>
    ''' The return is the constant 1 whatever the procedure did, because GetAction reports errors in
    ''' a message box instead of passing them back.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ConfigEntity) As Integer

        strAction = "AddNew"
        Dim ds As DataSet = ConfigDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As ConfigEntity) As Integer

        strAction = "Update"
        Dim ds As DataSet = ConfigDataAccess.GetAction(strAction, obj)

        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As ConfigEntity) As Integer

        strAction = "Delete"
        Dim ds As DataSet = ConfigDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As ConfigEntity) As Integer
        strAction = "Save"
        Dim ds As DataSet = ConfigDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

End Class
