' Wraps ImExportDirectDetailDataAccess for the business layer: each Shared method chooses an
' action key from f.ao, passes it with either an entity (the caller's, a freshly filled one, or
' Nothing) to GetAction, or with a named parameter list to GetActionByAr. Read methods turn the
' first table of the returned DataSet into an ArrayList of ImExportDirectDetailEntity, a Hashtable
' keyed by ID, or a DataTable. Write methods discard the result and return 1. The Shared fields
' strAction and objEntity are overwritten at the start of each call that uses them, so no method
' relies on a value left by an earlier call, and no call order is required.
Imports EntityTier
Imports DataAccessTier
Public Class ImExportDirectDetailBus
    ''' <summary>
    ''' Scratch entity for ListByImExportDirectID and GetItemByKey; each call replaces it with a new
    ''' instance before filling only the key it filters on, so other properties keep their defaults.
    ''' </summary>
    Private Shared objEntity As ImExportDirectDetailEntity
    ''' <summary>
    ''' Action key of the most recent call; one copy is shared by every caller of this class.
    ''' </summary>
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImExportDirectDetailEntity
            ' Only the first table is read; when the DataSet is Nothing the loop is skipped and an
            ' empty list is returned instead of Nothing.
            For Each dr In ds.Tables(0).Rows
                item = New ImExportDirectDetailEntity(dr)
                arr.Add(item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim tbl As New DataTable
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetAction(strAction, Nothing)
        ' Both a null DataSet and one with no tables fall through to the empty DataTable created
        ' above, so callers never receive Nothing.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            ' tbl refers to the table inside the returned DataSet, so the rename applies to that
            ' same object.
            tbl.TableName = f.ao(529964714)
            Return tbl
        End If
        Return tbl
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim arr As New Hashtable
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetAction(f.ao(529961339), Nothing)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImExportDirectDetailEntity
            For Each dr In ds.Tables(0).Rows
                item = New ImExportDirectDetailEntity(dr)
                ' Hashtable.Add throws ArgumentException when two rows share an ID, so this map
                ' depends on IDs being unique.
                arr.Add(item.ID, item)
            Next
        End If
        Return arr
    End Function
    '#Type@ : b_Function
    '#For@ : ImExportDirectDetail
    '#In@ : ImExportDirectID
    '#Out@ : Nothing
    '#Mode@ : Select
    Public Shared Function ListByImExportDirectID(ByVal ImExportDirectID As String) As DataTable
        Dim arr As New ArrayList
        strAction = f.ao(529964687)
        objEntity = New ImExportDirectDetailEntity
        objEntity.ImExportDirectID = ImExportDirectID
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetAction(strAction, objEntity)
        ' Unlike GetListTable, this returns Nothing when there is no table, so callers must check
        ' for Nothing.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function
    '#Type@ : b_Function
    '#For@ : ImExportDirectDetail
    '#In@ : ID
    '#Out@ : Nothing
    '#Mode@ : Select 
    Public Shared Function GetItemByKey(ByVal ID As String) As ImExportDirectDetailEntity
        objEntity = New ImExportDirectDetailEntity
        objEntity.ID = ID
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetAction(f.ao(529961235), objEntity)
        ' Only the first row is converted; zero rows give Nothing.
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return (New ImExportDirectDetailEntity(ds.Tables(0).Rows(0)))
        End If
        Return Nothing
    End Function
    '#Type@ : b_Sub
    '#For@ : ImExportDirectDetail
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Insert 
    Public Shared Function AddNew(ByVal obj As ImExportDirectDetailEntity) As Integer
        strAction = f.ao(529961425)
        ' The DataSet from GetAction is ignored; 1 is returned whenever no exception escapes,
        ' whatever the data layer changed.
        ImExportDirectDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Sub
    '#For@ : ImExportDirectDetail
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Update 
    Public Shared Function Update(ByVal obj As ImExportDirectDetailEntity) As Integer
        strAction = f.ao(529961412)
        ImExportDirectDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ImExportDirectDetailEntity) As Integer
        ' Uses its own action key, separate from the ones AddNew and Update use.
        strAction = f.ao(529961399)
        ImExportDirectDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Sub
    '#For@ : ImExportDirectDetail
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Delete 
    Public Shared Function Delete(ByVal obj As ImExportDirectDetailEntity) As Integer
        strAction = f.ao(529961388)
        ImExportDirectDetailDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Function
    '#For@ : ImExportDirectDetail
    '#In@ : ID
    '#Out@ : Nothing
    '#Mode@ : Select 
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Rebuilds the whole ID map through GetListHash on every call and then tests the key, so
        ' each check reads and converts every row.
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim tb As New DataTable
        strAction = f.ao(529961060)
        Dim params As New ArrayList
        ' The dates go as named parameters through GetActionByAr rather than as entity fields; the
        ' table is then given the same name that GetListTable uses.
        params.Add(New SqlParamValueEntity(f.ao(529961037), fromDate))
        params.Add(New SqlParamValueEntity(f.ao(529961022), toDate))
        Dim ds As DataSet = ImExportDirectDetailDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            tb = ds.Tables(0) : tb.TableName = f.ao(529964714) : Return tb
        End If
        Return tb
    End Function
End Class
