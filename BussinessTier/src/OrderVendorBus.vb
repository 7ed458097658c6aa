Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Imports System.Data
''' <summary>
''' Static facade over OrderVendorDataAccess for supplier purchase orders. Each method names a
''' stored procedure and maps its first result set. List methods return an empty ArrayList, and
''' table methods an empty DataTable, when no DataSet comes back. GetItemByKey returns Nothing in
''' that case.
''' </summary>
Public Class OrderVendorBus
    ''' <summary>
    ''' Shared by every method. Each method writes its procedure name here just before its own
    ''' data-access call, so the value only means something between that assignment and the call
    ''' that follows. GetListHash and GetItemByKey pass a literal name instead. UpdateStatus sets
    ''' this field but also passes a literal.
    ''' </summary>
    Private Shared StoreProcedureName As String = String.Empty
    ''' <summary>
    ''' Scratch entity that GetItemByKey and UpdateStatus replace with a new instance on each call.
    ''' They fill in the ID, and UpdateStatus also the status, then hand it to the data layer as the
    ''' parameter source. Nothing reads it after that call.
    ''' </summary>
    Private Shared OrderveEn As OrderVendorEntity

    ''' <summary>
    ''' Runs the list-all procedure and turns each row of its first result table into an
    ''' OrderVendorEntity, in row order. GetListTable and GetListHash run the same procedure and
    ''' differ only in the shape they return.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim listOrderve As New ArrayList
        StoreProcedureName = "OrderVendor_ListAll"

        ' Nothing is passed in place of an entity, so the procedure is called without an entity to
        ' draw parameters from.
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            ' Only the DataSet is checked here, not its table count, so a DataSet without tables
            ' makes Tables(0) throw. A first table with zero rows gives an empty list.
            For Each row In DS.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                listOrderve.Add(objOrderve)
            Next
        End If
        GetListArr = listOrderve
    End Function
    ''' <summary>
    ''' The returned table is renamed "OrderVendor", so callers that look it up by name find it
    ''' under that name.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        StoreProcedureName = "OrderVendor_ListAll"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        ' Unlike the list methods, this also checks the table count. A missing DataSet and an
        ' empty table collection both fall through to the fresh, unnamed DataTable created above.
        If DS IsNot Nothing AndAlso DS.Tables.Count > 0 Then
            ' dt now refers to the DataSet's own first table rather than a copy, so the rename
            ' below applies to that table inside the DataSet as well.
            dt = DS.Tables(0)
            dt.TableName = "OrderVendor"
            Return dt
        End If
        Return dt
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As New DataTable
        StoreProcedureName = "OrderVendor_ListInTimePeriod"
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arr.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "OrderVendor"
            Return dt
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Keyed by entity ID. Hashtable.Add throws if the procedure returns two rows with the same ID.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hs As New Hashtable
        StoreProcedureName = "OrderVendor_ListAll"
        ' The name is passed as a literal. The assignment above only keeps StoreProcedureName in
        ' step with it.
        Dim DS As DataSet = OrderVendorDataAccess.GetAction("OrderVendor_ListAll", Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            For Each row In DS.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                ' The key is the entity's ID as read from the row. isExist tests a caller's ID
                ' against these keys, so both methods depend on this choice of key.
                hs.Add(objOrderve.ID, objOrderve)
            Next
        End If
        GetListHash = hs
    End Function

    ''' <summary>
    ''' Row-by-row counterpart of GetTableListActive. Both use the same procedure.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim listOrderve As New ArrayList
        ' The same procedure name appears in GetTableListActive, so a rename of the procedure has
        ' to be made in both places.
        StoreProcedureName = "OrderVendor_ListByStatus_Active"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            For Each row In DS.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                listOrderve.Add(objOrderve)
            Next
        End If
        GetArrListActive = listOrderve
    End Function

    ''' <summary>
    ''' Filters by month, year and user together. All three parameters are always sent.
    ''' </summary>
    Public Shared Function ListByMonth_Year(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arrs As New ArrayList
        StoreProcedureName = "OrderVendor_ListByMonth_Year"
        Dim arr_parameter As New ArrayList
        ' Month and year are sent as separate integers with no range check, so a value such as
        ' month 13 reaches the procedure unchanged.
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        ' userID is sent as given. Nothing here checks for Nothing or an empty string.
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing Then
            Dim row As DataRow
            For Each row In ds.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                arrs.Add(objOrderve)
            Next
        End If
        Return arrs
    End Function
    ''' <summary>
    ''' The delivery state is passed as a plain integer. Any meaning of its values lives in the
    ''' procedure.
    ''' </summary>
    Public Shared Function ListByDeliveryStatus(ByVal deliveryStatus As Integer) As ArrayList
        Dim arrs As New ArrayList
        StoreProcedureName = "OrderVendor_ListByDeliveryStatus"
        Dim arr_parameter As New ArrayList
        ' The integer goes out unchanged. There is no range check, so any value, negatives
        ' included, reaches the procedure.
        arr_parameter.Add(New SqlParamValueEntity("@DeliveryStatus", deliveryStatus))
        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing Then
            Dim row As DataRow
            For Each row In ds.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                arrs.Add(objOrderve)
            Next
        End If
        Return arrs
    End Function

    ''' <summary>
    ''' Same filter as ListByDeliveryStatus, narrowed to one user.
    ''' </summary>
    Public Shared Function ListByDeliveryStatus_UserID(ByVal deliveryStatus As Integer, ByVal userID As String) As ArrayList
        Dim arrs As New ArrayList
        StoreProcedureName = "OrderVendor_ListByDeliveryStatus_UserID"
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@DeliveryStatus", deliveryStatus))
        ' Both parameters are always added. No path drops @UserID when the user is empty.
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing Then
            Dim row As DataRow
            For Each row In ds.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                arrs.Add(objOrderve)
            Next
        End If
        Return arrs
    End Function

    ''' <summary>
    ''' Takes no parameters. The empty parameter list is never passed on.
    ''' </summary>
    Public Shared Function ListInImport() As ArrayList
        Dim arrs As New ArrayList
        StoreProcedureName = "OrderVendor_ListInImport"
        Dim arr_parameter As New ArrayList
        ' GetAction with Nothing makes the same parameterless call that ListNotInImport uses. Only
        ' the procedure name differs between the two.
        Dim ds As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        If ds IsNot Nothing Then
            Dim row As DataRow
            For Each row In ds.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                arrs.Add(objOrderve)
            Next
        End If
        Return arrs
    End Function

    ''' <summary>
    ''' Same row-to-entity mapping as ListInImport, run over a different procedure. A change to how
    ''' rows become entities has to be made in both methods.
    ''' </summary>
    Public Shared Function ListNotInImport() As ArrayList
        Dim listOrderve As New ArrayList
        StoreProcedureName = "OrderVendor_ListNotInImport"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        If DS IsNot Nothing Then
            Dim row As DataRow
            For Each row In DS.Tables(0).Rows
                Dim objOrderve As New OrderVendorEntity(row)
                listOrderve.Add(objOrderve)
            Next
        End If
        ListNotInImport = listOrderve
    End Function

    ''' <summary>
    ''' Reads the first cell of the first row as a count. Only a count of exactly 1 returns True. A
    ''' missing DataSet returns False.
    ''' </summary>
    Public Shared Function IsInImport(ByVal ID As String) As Boolean
        StoreProcedureName = "OrderVendor_IsExistInImport"
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity("@ID", ID))
        Dim DS As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr)
        If DS IsNot Nothing Then
            ' Only the DataSet is checked, so an empty first table makes Rows(0) throw, and a
            ' DBNull cell makes CInt throw. Since the test below is for equality with 1, a count
            ' of 0 and a count of 2 both return False.
            Dim count As Integer = CInt(DS.Tables(0).Rows(0)(0))
            If (count = 1) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the first table as it comes, without the "OrderVendor" rename that GetListTable
    ''' applies, so its TableName is whatever the data layer gave it. A missing DataSet, or one with
    ''' no tables, gives a new empty DataTable.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim listOderve As New ArrayList
        StoreProcedureName = "OrderVendor_ListByStatus_Active"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, Nothing)
        If DS IsNot Nothing AndAlso DS.Tables.Count > 0 Then
            Return DS.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Only the first row is used. Returns Nothing when the lookup yields no row.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As OrderVendorEntity
        ' The new entity carries only the ID and is passed to GetAction as the source of the
        ' lookup parameters.
        OrderveEn = New OrderVendorEntity
        OrderveEn.ID = ID
        Dim DS As DataSet = OrderVendorDataAccess.GetAction("OrderVendor_GetItemByKey", OrderveEn)
        ' The table count is not checked, so a DataSet without tables throws here instead of
        ' returning Nothing. A first table with no rows returns Nothing.
        If DS IsNot Nothing AndAlso DS.Tables(0).Rows.Count > 0 Then
            Return New OrderVendorEntity(DS.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Any returned row means the number exists, and its contents are not read. The lookup is
    ''' scoped by the month and year sent with the number.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer) As Boolean
        StoreProcedureName = "OrderVendor_IsExistNumber"
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity("@Number", Number))
        arr.Add(New SqlParamValueEntity("@Month", month))
        arr.Add(New SqlParamValueEntity("@Year", year))
        Dim DS As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr)
        ' The answer comes from the row count, not from a cell value, unlike IsInImport, which
        ' reads a count from the first cell. An empty first table gives False.
        If DS IsNot Nothing AndAlso DS.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns 1 whatever the procedure did, because the DataSet is never inspected. Update, Save
    ''' and Delete keep the same contract.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As OrderVendorEntity) As Integer
        StoreProcedureName = "OrderVendor_AddNew"
        ' There is no Try here, so an exception from GetAction reaches the caller instead of a
        ' return value. The same holds for Update, Save, Delete and UpdateStatus.
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Same shape as AddNew. The whole entity goes to the update procedure, and the method returns
    ''' 1 unless GetAction throws.
    ''' </summary>
    Public Shared Function Update(ByVal obj As OrderVendorEntity) As Integer
        StoreProcedureName = "OrderVendor_Update"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Same call shape as AddNew and Update, with the save procedure. Only the fields of obj supply
    ''' the procedure's inputs.
    ''' </summary>
    Public Shared Function Save(ByVal obj As OrderVendorEntity) As Integer
        StoreProcedureName = "OrderVendor_Save"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Takes a full entity rather than an ID, so any field the data layer reads for this procedure
    ''' must already be set on obj.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As OrderVendorEntity) As Integer
        StoreProcedureName = "OrderVendor_Delete"
        Dim DS As DataSet = OrderVendorDataAccess.GetAction(StoreProcedureName, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Status goes through CInt. Nothing becomes 0, and a non-numeric string throws
    ''' InvalidCastException before any database call.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        StoreProcedureName = "OrderVendor_UpdateStatus"
        ' Only ID and Status are set on this entity. Its other fields are left as the constructor
        ' made them when it reaches the procedure.
        OrderveEn = New OrderVendorEntity
        OrderveEn.ID = ID
        OrderveEn.Status = CInt(Status)
        ' The literal here is the same name that was stored in StoreProcedureName above.
        Dim DS As DataSet = OrderVendorDataAccess.GetAction("OrderVendor_UpdateStatus", OrderveEn)
        Return 1
    End Function
    ''' <summary>
    ''' Loads the whole vendor-order list into a hashtable on every call, just to test one key.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' ContainsKey uses the Hashtable's key equality, so ID has to match the stored key in both
        ' value and type. A string ID would not match an integer key, for example. A duplicate ID
        ' in the data makes GetListHash throw, and so makes this method throw too.
        Dim lst As Collections.Hashtable = GetListHash()
        If (lst.ContainsKey(ID)) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Proposes the next order number for a store in a given month and year, based on the value the
    ''' procedure returns. Returns "" when there is no DataSet, and "0001" for no row or a value shorter than
    ''' four characters.
    ''' </summary>
    Public Shared Function GetNewNumberOrderVendor(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        ' Every exception inside is shown in a message box and turned into an empty string. This
        ' covers a DataSet with no tables and a non-numeric tail, and the result is the same as
        ' for a missing DataSet.
        Try
            Dim number As String = String.Empty
            StoreProcedureName = "OrderVendor_GetNumber"

            Dim arr As New ArrayList
            arr.Add(New SqlParamValueEntity("@Month", month))
            arr.Add(New SqlParamValueEntity("@Year", year))
            arr.Add(New SqlParamValueEntity("@StoreID", storeID))
            Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr)
            ' An empty string here signals a missing DataSet. It stays distinct from the "0001"
            ' returned when there is no usable value.
            If ds Is Nothing Then Return String.Empty
            Dim _num As String = String.Empty
            ' With no row, _num stays empty, which leads to the "0001" branch below.
            If ds.Tables(0).Rows.Count > 0 Then
                ' A DBNull cell's ToString gives an empty string, so a NULL value also leads to
                ' "0001".
                _num = ds.Tables(0).Rows(0)(0).ToString()
            End If
            ' Only the last four characters count as the sequence, so any longer prefix is
            ' dropped. Example: "0041" gives 41 + 1 = 42, then "0042". "0123" gives 124, then
            ' "000124", then "0124".
            If (_num.Length >= 4) Then
                ' Right keeps the last four characters. If they are not all digits, as in "12AB",
                ' CInt on the next line throws and the Catch handles it.
                _num = Right(_num, 4)
                ' & binds looser than +, so the increment runs before the "000" pad is added.
                _num = "000" & CInt(_num) + 1
                ' This trim also handles rollover: "9999" gives 10000, padded to "00010000", and
                ' this keeps "0000".
                _num = Right(_num, 4)
                number = _num
                Return number
            Else
                ' Values of one to three characters, such as "7", are not incremented. The
                ' sequence restarts at "0001" instead.
                Return "0001"
            End If
        Catch ex As Exception
            ' The exception text is shown to the user through a message box before the method
            ' returns the empty string.
            MsgBox(ex.ToString())
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Sends month, year and user and returns the first table unchanged. Unlike ListByMonth_Year,
    ''' the result stays a DataTable and keeps whatever columns the procedure returns.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchAll"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByDate"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByObjectName"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' The amount arrives as a string and is passed on without parsing.
    ''' </summary>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByTotalAmount"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Like SearchByTotalAmount, the amount arrives as a string and is passed on without parsing.
    ''' Only the procedure differs.
    ''' </summary>
    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByDetailAmount"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByDescription"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Same parameter set as SearchByDescription, run against the detail-description procedure. An
    ''' empty result gives a new DataTable.
    ''' </summary>
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        StoreProcedureName = "OrderVendor_SearchByDetailDescription"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@Month", month))
        arr_parameter.Add(New SqlParamValueEntity("@Year", year))
        arr_parameter.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arr_parameter.Add(New SqlParamValueEntity("@UserID", userID))

        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Takes the same date pair as ListInTimePeriod but runs a different procedure. No rename is
    ''' applied, so the result keeps the table name the data layer gave it.
    ''' </summary>
    Public Shared Function ListByDeliveryDate(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        StoreProcedureName = "OrderVendor_ListByDeliveryDate"
        Dim listOrderve As New ArrayList
        Dim arr_parameter As New ArrayList
        arr_parameter.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arr_parameter.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = OrderVendorDataAccess.GetActionByAr(StoreProcedureName, arr_parameter)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
End Class
