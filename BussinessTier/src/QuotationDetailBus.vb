' Business-layer access to QuotationDetail rows through QuotationDetailDataAccess. Each function
' sets an action name, passes either an entity holding a key field or a date-parameter list, and
' turns the first returned table into entities, a Hashtable, a DataTable or a Boolean. The shared
' _strAction and _objEntity fields are rewritten on every call.
Imports System
Imports System.Collections
Imports System.Data
Imports EntityTier
Imports DataAccessTier

Public Class QuotationDetailBus

#Region " Members "

    ''' <summary>
    ''' Scratch entity that carries only ID or QuotationID into a lookup; each such call replaces
    ''' it.
    ''' </summary>
    Private Shared _objEntity As QuotationDetailEntity
    Private Shared _strAction As String = String.Empty

#End Region


    ''' <summary>
    ''' One entity per row of the first table, in row order; empty list when no DataSet.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        Dim row As DataRow
        Dim I As QuotationDetailEntity
        _strAction = "EntityList"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationDetailEntity(row)
                arr.Add(I)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Renames the first table "QuotationDetail", or returns a column-less empty DataTable when
    ''' there is no data.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim tbl As New DataTable
        Dim ds As DataSet
        _strAction = "EntityList"
        ds = QuotationDetailDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            tbl.TableName = "QuotationDetail"
            Return tbl
        Else
            Return tbl
        End If
    End Function

    ''' <summary>
    ''' Keys entities by ID; Hashtable.Add throws ArgumentException on a duplicate ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hs As New Hashtable
        Dim row As DataRow
        Dim I As QuotationDetailEntity
        _strAction = "EntityList"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction("EntityList", Nothing)

        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationDetailEntity(row)
                hs.Add(I.ID, I)
            Next
        End If
        Return hs
    End Function

    ''' <summary>
    ''' Only QuotationID is set for the lookup. This returns Nothing rather than an empty table when
    ''' no data comes back, so callers must check.
    ''' </summary>
    Public Shared Function ListByQuotationID(ByVal QuotationID As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "ListByQuotationID"
        _objEntity = New QuotationDetailEntity
        _objEntity.QuotationID = QuotationID
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, _objEntity)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' "ItemByKey" lookup by ID alone; returns the first row as an entity, or Nothing when there is
    ''' no DataSet or no row.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As QuotationDetailEntity
        _objEntity = New QuotationDetailEntity
        _objEntity.ID = ID
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction("ItemByKey", _objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New QuotationDetailEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' AddNew, Update, Save and Delete pass the caller's entity unchanged and return the constant 1
    ''' without reading the DataSet.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As QuotationDetailEntity) As Integer
        _strAction = "AddNew"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As QuotationDetailEntity) As Integer
        _strAction = "Update"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As QuotationDetailEntity) As Integer
        _strAction = "Save"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As QuotationDetailEntity) As Integer
        _strAction = "Delete"
        Dim ds As DataSet = QuotationDetailDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Loads the whole list through GetListHash on each check, so cost grows with table size and
    ''' duplicate IDs throw.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim tbl As New DataTable
        Dim ds As DataSet
        _strAction = "ListInTimePeriod"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrPr.Add(New SqlParamValueEntity("@ToDate", toDate))

        ds = QuotationDetailDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            tbl.TableName = "QuotationDetail"
            Return tbl
        Else
            Return tbl
        End If
    End Function

End Class
