' Wraps ImportDataAccess for import records: each Shared method picks an action key from f.ao,
' builds either an ImportEntity or a list of SqlParamValueEntity name/value pairs, and calls
' GetAction or GetActionByAr. Results come back as ImportEntity lists, a Hashtable keyed by ID,
' DataTables, a Boolean or a string. The month/year search family sends the same type, month, year
' and user parameters and differs only in the action key and the search value. GetNewNumberImport
' derives the next four-character number from the value the data layer returns, and IsExistNumber
' checks a number against the same period and store. Write methods return 1 without inspecting the
' result.
Imports EntityTier
Imports DataAccessTier
Public Class ImportBus
    ''' <summary>
    ''' Scratch entity that GetItemByKey, UpdateStatus and UpdateStatusByRootID each replace with a
    ''' new instance before setting only the fields they send.
    ''' </summary>
    Private Shared objEntity As ImportEntity
    ''' <summary>
    ''' Action key of the latest call; one value is shared by every caller of this class.
    ''' </summary>
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImportDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImportEntity
            ' Each row of the first table becomes one ImportEntity; when the DataSet is Nothing an
            ' empty list is returned.
            For Each dr In ds.Tables(0).Rows
                item = New ImportEntity(dr)
                arr.Add(item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim tbl As New DataTable
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImportDataAccess.GetAction(strAction, Nothing)
        ' A null or table-less result returns the empty DataTable created above rather than
        ' Nothing.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            tbl = ds.Tables(0)
            ' Renames the table inside the returned DataSet; ListInTimePeriod gives its table the
            ' same name.
            tbl.TableName = f.ao(529957234)
            Return tbl
        End If
        Return tbl
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim tb As New DataTable
        strAction = f.ao(529961060)
        Dim params As New ArrayList
        ' Both bounds are passed as named parameters through GetActionByAr.
        params.Add(New SqlParamValueEntity(f.ao(529961037), fromDate))
        params.Add(New SqlParamValueEntity(f.ao(529961022), toDate))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            tb = ds.Tables(0) : tb.TableName = f.ao(529957234) : Return tb
        End If
        Return tb
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim arr As New Hashtable
        strAction = f.ao(529961339)
        Dim ds As DataSet = ImportDataAccess.GetAction(f.ao(529961339), Nothing)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImportEntity
            For Each dr In ds.Tables(0).Rows
                item = New ImportEntity(dr)
                ' Hashtable.Add throws ArgumentException when two rows share an ID, so the map
                ' depends on IDs being unique.
                arr.Add(item.ID, item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        ' Same action key as GetTableListActive, which returns the rows as a DataTable instead of
        ' entities.
        strAction = f.ao(529961310)
        Dim ds As DataSet = ImportDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImportEntity
            For Each dr In ds.Tables(0).Rows
                item = New ImportEntity(dr)
                arr.Add(item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function ListByImportTypeID_Month_Year(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arr As New ArrayList
        strAction = f.ao(529957221)
        Dim params As New ArrayList
        ' These four parameter names and their order recur in SearchAll and, with a search value
        ' added, in the other search methods.
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing Then
            Dim dr As DataRow
            Dim item As ImportEntity
            For Each dr In ds.Tables(0).Rows
                item = New ImportEntity(dr) : arr.Add(item)
            Next
        End If
        Return arr
    End Function
    Public Shared Function GetTableListActive() As DataTable
        Dim arr As New ArrayList
        strAction = f.ao(529961310)
        Dim ds As DataSet = ImportDataAccess.GetAction(strAction, Nothing)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        ' An empty DataTable rather than Nothing when no table comes back.
        Return New DataTable
    End Function
    '#Type@ : b_Function
    '#For@ : Import
    '#In@ : ID
    '#Out@ : Nothing
    '#Mode@ : Select 
    Public Shared Function GetItemByKey(ByVal ID As String) As ImportEntity
        objEntity = New ImportEntity
        objEntity.ID = ID
        Dim ds As DataSet = ImportDataAccess.GetAction(f.ao(529961235), objEntity)
        ' Only the first row is converted; zero rows give Nothing.
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return (New ImportEntity(ds.Tables(0).Rows(0)))
        End If
        Return Nothing
    End Function
    '#Type@ : b_Sub
    '#For@ : Import
    '#In@ : importTypeID,Number,month,year,storeID
    '#Out@ : Nothing
    '#Mode@ : Select
    Public Shared Function IsExistNumber(ByVal importTypeID As Integer, ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        ' Checks one number within the given type, month, year and store.
        strAction = f.ao(529961216)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961452), Number))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961439), storeID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        ' True as soon as any row comes back; the row contents are not examined.
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then Return True
        Return False
    End Function
    '#Type@ : b_Sub
    '#For@ : Import
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Insert 
    Public Shared Function AddNew(ByVal obj As ImportEntity) As Integer
        strAction = f.ao(529961425)
        ' The DataSet from GetAction is ignored; 1 is returned whenever no exception escapes.
        ImportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Sub
    '#For@ : Import
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Update 
    Public Shared Function Update(ByVal obj As ImportEntity) As Integer
        strAction = f.ao(529961412)
        ' Same pattern as AddNew with a different action key; the result is not checked.
        ImportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As ImportEntity) As Integer
        ' Save has an action key of its own, separate from the ones AddNew and Update use.
        strAction = f.ao(529961399)
        ImportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Sub
    '#For@ : Import
    '#In@ : obj
    '#Out@ : Nothing
    '#Mode@ : Delete 
    Public Shared Function Delete(ByVal obj As ImportEntity) As Integer
        strAction = f.ao(529961388)
        ' The caller's entity is passed whole; the returned 1 does not confirm that a row was
        ' removed.
        ImportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    '#Type@ : b_Update
    '#For@ : Import
    '#In@ : ID,Status
    '#Out@ : Nothing
    '#Mode@ : Update Status
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strAction = f.ao(529961375)
        ' A fresh entity carries only ID and Status, so every other field is at its default when
        ' sent.
        objEntity = New ImportEntity
        objEntity.ID = ID
        objEntity.Status = Status
        ' The key is passed directly here; it is the same value just stored in strAction.
        ImportDataAccess.GetAction(f.ao(529961375), objEntity)
        Return 1
    End Function
    '#Type@ : b_Function
    '#For@ : Import
    '#In@ : ID
    '#Out@ : Nothing
    '#Mode@ : Select 
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Builds the whole ID map through GetListHash on every call before testing the key.
        If GetListHash.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function GetNewNumberImport(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Dim strNumberImport As String = String.Empty
        Dim result As String = String.Empty
        Try
            strAction = f.ao(529961356)
            Dim params As New ArrayList
            params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
            params.Add(New SqlParamValueEntity(f.ao(529961271), month))
            params.Add(New SqlParamValueEntity(f.ao(529961259), year))
            params.Add(New SqlParamValueEntity(f.ao(529961439), storeID))
            Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
            ' A null DataSet yields an empty string, the same result as the error path below.
            If ds Is Nothing Then Return String.Empty
            strNumberImport = String.Empty
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first column of the first row is used, converted with ToString.
                strNumberImport = ds.Tables(0).Rows(0).Item(0).ToString
            End If
            ' Values shorter than four characters, including the case with no rows, skip to the
            ' default number returned after this block.
            If strNumberImport.Length >= 4 Then
                strNumberImport = Right(strNumberImport, 4)
                ' VB evaluates + before &, so the number is incremented before being appended to
                ' the f.ao(529961081) prefix; e.g. a tail of "0041" gives CInt 41, plus 1 is 42,
                ' and the text becomes the prefix followed by "42".
                strNumberImport = f.ao(529961081) & CInt(strNumberImport) + 1
                ' Keeps the last four characters; a tail of "9999" becomes 10000, and its last
                ' four characters are "0000" whatever the prefix is.
                strNumberImport = Right(strNumberImport, 4)
                result = strNumberImport
                Return result
            End If
            ' Default number for a period that has no usable previous value.
            Return f.ao(529961071)
        Catch ex As Exception
            ' A non-numeric tail makes CInt throw; the error is shown in a message box and an
            ' empty string is returned, so callers must treat empty as failure.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function
    Public Shared Function SearchAll(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        ' Same four parameters as ListByImportTypeID_Month_Year, but returns the raw DataTable, or
        ' an empty one, instead of entities.
        strAction = f.ao(529961767)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDate(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        ' The search value is a Date here, unlike the string values in the other search methods.
        strAction = f.ao(529961751)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957166), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByObjectName(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        ' This and the four search methods below send the same five parameters in the same order;
        ' only the action key differs, and strSearch is passed as text.
        strAction = f.ao(529961972)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByTotalAmount(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        ' Amount search: the amount travels as a string, so any parsing happens beyond this layer.
        strAction = f.ao(529961947)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDetailAmount(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        strAction = f.ao(529961921)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDescription(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        strAction = f.ao(529961894)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDetailDescription(ByVal importTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arr As New ArrayList
        strAction = f.ao(529961868)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529961271), month))
        params.Add(New SqlParamValueEntity(f.ao(529961259), year))
        params.Add(New SqlParamValueEntity(f.ao(529961732), strSearch))
        params.Add(New SqlParamValueEntity(f.ao(529961248), userID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function ListForExportVendor(ByVal importTypeID As Integer, ByVal [date] As Date, ByVal vendorID As String) As DataTable
        Dim arr As New ArrayList
        ' Filters by import type, one date and a vendor ID; returns an empty table when nothing
        ' comes back.
        strAction = f.ao(529964642)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        params.Add(New SqlParamValueEntity(f.ao(529962687), [date]))
        params.Add(New SqlParamValueEntity(f.ao(529964616), vendorID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function GetExportVendorID(ByVal ID As String) As String
        Dim arr As New ArrayList
        strAction = f.ao(529964601)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529962403), ID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            ' Concatenating with String.Empty turns a DBNull cell into an empty string, so a null
            ' value and no rows both give the same result.
            Return ds.Tables(0).Rows(0).Item(0) & String.Empty
        End If
        Return String.Empty
    End Function
    '#Type@ : b_Update
    '#For@ : Import
    '#In@ : rootID,Status
    '#Out@ : Nothing
    '#Mode@ : Update Status
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        strAction = f.ao(529961819)
        ' Only RootID and Status are set on the new entity; the other fields stay at their
        ' defaults.
        objEntity = New ImportEntity
        objEntity.RootID = rootID
        objEntity.Status = Status
        ImportDataAccess.GetAction(f.ao(529961819), objEntity)
        Return 1
    End Function
    Public Shared Function UpdateOrderVendorID(ByVal orderVendorID As String, ByVal NewOrderVendorID As String) As Integer
        strAction = f.ao(529964783)
        Dim params As New ArrayList
        ' The old and new IDs are sent as two named parameters; the returned DataSet is ignored
        ' and 1 is returned.
        params.Add(New SqlParamValueEntity(f.ao(529964757), orderVendorID))
        params.Add(New SqlParamValueEntity(f.ao(529964737), NewOrderVendorID))
        ImportDataAccess.GetActionByAr(strAction, params)
        Return 1
    End Function
    Public Shared Function ListForApportion(ByVal importTypeID As Integer) As DataTable
        Dim arr As New ArrayList
        ' Filtered by import type alone; an empty table comes back when no table is returned.
        strAction = f.ao(529964577)
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity(f.ao(529957185), importTypeID))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Every import of the month, one ImportEntity per row (frmImport).
    ''' </summary>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer) As ArrayList
        Dim arr As New ArrayList
        ' The action key and parameter names are literal strings here rather than values from
        ' f.ao.
        strAction = "ListByMonthYear"
        Dim params As New ArrayList
        params.Add(New SqlParamValueEntity("@Month", month))
        params.Add(New SqlParamValueEntity("@Year", year))
        Dim ds As DataSet = ImportDataAccess.GetActionByAr(strAction, params)
        ' Checks for a table before looping, so a DataSet with no tables gives an empty list.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                arr.Add(New ImportEntity(dr))
            Next
        End If
        Return arr
    End Function
End Class
