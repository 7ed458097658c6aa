' Business-layer access to quotations. Each static function picks an action name and hands it to
' QuotationDataAccess, either with a QuotationEntity carrying key fields (GetAction) or with a
' list of @-named SqlParamValueEntity parameters (GetActionByAr). It then turns the first table of
' the returned DataSet into a list of entities, a Hashtable keyed by ID, a DataTable, a Boolean or
' a sequence string. The shared fields _strAction and _objEntity are rewritten by each call before
' use, so no call order is required, but they keep only the latest request.
Imports System
Imports System.Collections
Imports System.Data
Imports EntityTier
Imports DataAccessTier

Public Class QuotationBus


#Region " Members "

    ''' <summary>
    ''' Scratch entity that holds only the key fields a request needs (ID, RootID, Status or Number)
    ''' before it goes to GetAction; each lookup or status call replaces it.
    ''' </summary>
    Private Shared _objEntity As QuotationEntity
    ''' <summary>
    ''' Action name passed to the data layer. Being Shared, one value serves every caller.
    ''' GetItemByKey passes its literal directly and leaves this field unchanged.
    ''' </summary>
    Private Shared _strAction As String = String.Empty

#End Region


    ''' <summary>
    ''' Builds one QuotationEntity per row of the first table, keeping row order; a Nothing DataSet
    ''' gives an empty list.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        Dim row As DataRow
        Dim I As QuotationEntity
        _strAction = "EntityList"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationEntity(row)
                arr.Add(I)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Renames the first table "Quotation" so consumers that look tables up by name find it. With
    ''' no DataSet or no tables, a new column-less DataTable comes back instead of Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim tbl As New DataTable
        Dim ds As DataSet
        _strAction = "EntityList"
        ds = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            tbl.TableName = "Quotation"
            Return tbl
        Else
            Return tbl
        End If
    End Function

    ''' <summary>
    ''' Keys each entity by its ID. Hashtable.Add throws ArgumentException when two rows share an
    ''' ID, so "EntityList" must return unique IDs.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hs As New Hashtable
        Dim row As DataRow
        Dim I As QuotationEntity
        _strAction = "EntityList"
        Dim ds As DataSet = QuotationDataAccess.GetAction("EntityList", Nothing)

        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationEntity(row)
                hs.Add(I.ID, I)
            Next
        End If
        Return hs
    End Function

    ''' <summary>
    ''' Same row-to-entity conversion as GetListArr, but the "EntityListActive" action decides which
    ''' rows are included.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        Dim row As DataRow
        Dim I As QuotationEntity
        _strAction = "EntityListActive"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationEntity(row)
                arr.Add(I)
            Next
        End If
        Return arr
    End Function


    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer) As ArrayList
        Dim list As New ArrayList
        _strAction = "ListByMonthYear"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing Then
            Dim ro As DataRow
            Dim I As QuotationEntity
            For Each ro In ds.Tables(0).Rows
                I = New QuotationEntity(ro)
                list.Add(I)
            Next
        End If
        Return list
    End Function

    ''' <summary>
    ''' DataTable form of the active list; unlike GetListTable, the table keeps whatever name the
    ''' data layer gave it.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim arr As New ArrayList
        _strAction = "EntityListActive"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable()
    End Function

    ''' <summary>
    ''' Only ID is set on the fresh entity for the "ItemByKey" lookup, and the first row becomes the
    ''' result. Returns Nothing when there is no DataSet or no row, so callers must check.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As QuotationEntity
        _objEntity = New QuotationEntity
        _objEntity.ID = ID
        Dim ds As DataSet = QuotationDataAccess.GetAction("ItemByKey", _objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New QuotationEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' True when "IsExistNumber" returns at least one row for this number within the given month
    ''' and year. Only the three parameters in arrPr reach the query.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer) As Boolean
        _strAction = "IsExistNumber"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Number", Number))
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))


        _objEntity = New QuotationEntity
        _objEntity.Number = Number
        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Hands the caller's entity as-is to the "AddNew" action. This method, Update, Save and Delete
    ''' all return the constant 1 without reading the DataSet.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As QuotationEntity) As Integer
        _strAction = "AddNew"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As QuotationEntity) As Integer
        _strAction = "Update"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As QuotationEntity) As Integer
        _strAction = "Save"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As QuotationEntity) As Integer
        _strAction = "Delete"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Status arrives as Object and CInt converts it, so an Integer, numeric string or enum value
    ''' works, while a non-numeric value throws before any data call. Only ID and Status are set.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        _strAction = "UpdateStatus"
        _objEntity = New QuotationEntity
        _objEntity.ID = ID
        _objEntity.Status = CInt(Status)
        Dim ds As DataSet = QuotationDataAccess.GetAction("UpdateStatus", _objEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Same as UpdateStatus but keyed by RootID instead of ID; only RootID and Status are filled on
    ''' the entity.
    ''' </summary>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        _strAction = "UpdateStatusByRootID"
        _objEntity = New QuotationEntity
        _objEntity.RootID = rootID
        _objEntity.Status = CInt(Status)
        Dim ds As DataSet = QuotationDataAccess.GetAction("UpdateStatusByRootID", _objEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Loads the whole "EntityList" through GetListHash to test one key. Each call reads every
    ''' quotation and throws if any two rows share an ID.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Produces the next four-digit sequence string for a month and year from the first cell of the
    ''' first row that "GetNewNumberQuotation" returns.
    ''' </summary>
    Public Shared Function GetNewNumberQuotation(ByVal month As Integer, ByVal year As Integer) As String
        Try
            Dim strNumber As String = String.Empty
            _strAction = "GetNewNumberQuotation"


            Dim arrPr As ArrayList
            arrPr = New ArrayList
            arrPr.Add(New SqlParamValueEntity("@Month", month))
            arrPr.Add(New SqlParamValueEntity("@Year", year))


            Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
            ' A missing DataSet yields an empty string, which is distinct from the "0001" start
            ' value.
            If ds Is Nothing Then Return String.Empty


            Dim strCode As String = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                strCode = String.Empty
            Else
                strCode = ds.Tables(0).Rows(0).Item(0).ToString
            End If

            ' Takes the last four characters, adds one, pads with "000" and keeps the last four
            ' again. For example, "AB0041" gives "0041", then 42, then "00042", then "0042". For
            ' 9999 the result is 10000, giving "00010000" and then "0000".
            If strCode.Length >= 4 Then
                strCode = Right(strCode, 4)
                strCode = "000" + CStr(CInt(strCode) + 1)
                strCode = Right(strCode, 4)
                strNumber = strCode
                Return strNumber
            End If
            ' No rows, or a value shorter than four characters, starts the sequence at "0001".
            Return "0001"
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try

    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim tbl As New DataTable
        Dim ds As DataSet
        _strAction = "ListInTimePeriod"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrPr.Add(New SqlParamValueEntity("@ToDate", toDate))

        ds = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            tbl.TableName = "Quotation"
            Return tbl
        Else
            Return tbl
        End If
    End Function

    ''' <summary>
    ''' All quotations for the month and year as a DataTable, or a new empty DataTable when the data
    ''' layer returns nothing usable.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchAll"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByDate"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))


        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' This and the following Search methods differ only in action name. Each passes month, year
    ''' and the raw search string, and returns an empty DataTable when there is no result.
    ''' </summary>
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByObjectName"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByTotalAmount"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByDetailAmount"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByDescription"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String) As DataTable
        Dim arr As New ArrayList
        _strAction = "SearchByDetailDescription"

        Dim arrPr As ArrayList
        arrPr = New ArrayList
        arrPr.Add(New SqlParamValueEntity("@Month", month))
        arrPr.Add(New SqlParamValueEntity("@Year", year))
        arrPr.Add(New SqlParamValueEntity("@strSearch", strSearch))

        Dim ds As DataSet = QuotationDataAccess.GetActionByAr(_strAction, arrPr)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' One entity per row of "ListForOrder", in row order, with no parameters; empty list when no
    ''' DataSet.
    ''' </summary>
    Public Shared Function ListForOrder() As ArrayList
        Dim arr As New ArrayList
        Dim row As DataRow
        Dim I As QuotationEntity
        _strAction = "ListForOrder"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationEntity(row)
                arr.Add(I)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Same conversion as ListForOrder, using the "ListForOrderVendor" action.
    ''' </summary>
    Public Shared Function ListForOrderVendor() As ArrayList
        Dim arr As New ArrayList
        Dim row As DataRow
        Dim I As QuotationEntity
        _strAction = "ListForOrderVendor"
        Dim ds As DataSet = QuotationDataAccess.GetAction(_strAction, Nothing)
        If Not ds Is Nothing Then
            For Each row In ds.Tables(0).Rows
                I = New QuotationEntity(row)
                arr.Add(I)
            Next
        End If
        Return arr
    End Function
End Class
