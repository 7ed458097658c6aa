' Shared functions for export detail records, built on the same pattern as the export layer. Each
' sets the shared strSQL to a procedure name and passes an ExportDetail2Entity or a list of
' SqlParamValueEntity values to ExportDetail2DataAccess. The first result table is shaped into
' entities, an ID-keyed Hashtable or a DataTable named TBL_ExportDetail2. Write methods discard
' the result and return 1, and the shared strSQL and objEntity fields are overwritten by each call
' that uses them.
Imports DataAccessTier
Imports EntityTier

Public Class ExportDetail2Bus
    Private Shared objEntity As ExportDetail2Entity
    Private Shared strSQL As String = String.Empty


    Public Shared Function GetListArr() As ArrayList
        Dim _arr As New ArrayList

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDetail2DataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing Then
            For Each _item As DataRow In _ds.Tables(0).Rows
                Dim _obj As New ExportDetail2Entity(_item)

                _arr.Add(_obj)
            Next
        End If
        Return _arr
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim _tbl As New DataTable

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDetail2DataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing AndAlso _ds.Tables.Count > 0 Then
            _tbl = _ds.Tables(0)
            _tbl.TableName = "TBL_ExportDetail2"
            Return _tbl
        End If
        Return _tbl
    End Function
    ''' <summary>
    ''' Hashtable.Add throws ArgumentException when two rows share an ID; isExist inherits this,
    ''' since it rebuilds the table on every call.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim _hs As New Hashtable

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDetail2DataAccess.GetAction("LI_ExportSTD", Nothing)

        If _ds IsNot Nothing Then
            For Each _item As DataRow In _ds.Tables(0).Rows
                Dim _obj As New ExportDetail2Entity(_item)
                _hs.Add(_obj.ID, _obj)
            Next
        End If
        Return _hs
    End Function

    ''' <summary>
    ''' Sends only exportDetailID, on a fresh shared entity, to FSFI_ListByExportDetailID. Unlike
    ''' the other table functions here, it returns Nothing rather than an empty table when no
    ''' DataSet or table comes back, so callers must check before use.
    ''' </summary>
    Public Shared Function ListByExportDetailID(ByVal ExportDetailID As String) As DataTable
        Dim arr As New ArrayList

        strSQL = "FSFI_ListByExportDetailID"

        objEntity = New ExportDetail2Entity
        objEntity.exportDetailID = ExportDetailID

        Dim ds As DataSet = ExportDetail2DataAccess.GetAction(strSQL, objEntity)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return Nothing
    End Function
    Public Shared Function GetItemByKey(ByVal ID As String) As ExportDetail2Entity
        objEntity = New ExportDetail2Entity
        objEntity.ID = ID

        Dim _ds As DataSet = ExportDetail2DataAccess.GetAction("GetItemBy_key_ExportSTD", objEntity)

        If _ds IsNot Nothing AndAlso _ds.Tables(0).Rows.Count > 0 Then
            Return New ExportDetail2Entity(_ds.Tables(0).Rows(0))
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Each write passes the whole entity to its procedure and returns a constant 1, whatever rows
    ''' are affected.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ExportDetail2Entity) As Integer
        strSQL = "AddnewExportSTD"

        ExportDetail2DataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function Update(ByVal obj As ExportDetail2Entity) As Integer
        strSQL = "ModifyExportSTD"

        ExportDetail2DataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function Save(ByVal obj As ExportDetail2Entity) As Integer
        strSQL = "SaveExportSTD"

        ExportDetail2DataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As ExportDetail2Entity) As Integer
        strSQL = "DeleteExportSTD"

        ExportDetail2DataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Sends the same two date parameters as the export layer's ListInTimePeriod, but through
    ''' ExportDetail2DataAccess, and renames the table TBL_ExportDetail2.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim _tbl As New DataTable
        strSQL = "FEXP_ListInTimePeriod"

        Dim _arr As New ArrayList
        _arr.Add(New SqlParamValueEntity("@fromDate", fromDate))
        _arr.Add(New SqlParamValueEntity("@toDate", toDate))

        Dim _ds As DataSet = ExportDetail2DataAccess.GetActionByAr(strSQL, _arr)

        If _ds IsNot Nothing AndAlso _ds.Tables.Count > 0 Then
            _tbl = _ds.Tables(0)
            _tbl.TableName = "TBL_ExportDetail2"
            Return _tbl
        End If
        Return _tbl
    End Function
End Class
