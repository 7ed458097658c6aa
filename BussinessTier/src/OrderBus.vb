' Exposes the order operations of the business tier as shared functions. Most of them record an
' action name in the shared sqlAction field and pass it to OrderDataAccess, either with an
' OrderEntity through GetAction or with an ArrayList of SqlParamValueEntity name/value pairs
' through GetActionByAr. The returned DataSet comes back in one of three shapes: an ArrayList of
' OrderEntity built row by row, a Hashtable keyed by ID, or the first DataTable as is. The shared
' fields objE and sqlAction are overwritten by every call that uses them, so they hold a
' meaningful value only for the call in progress. The write methods discard the DataSet and report
' the constant 1.
Imports EntityTier
Imports DataAccessTier

Public Class OrderBus
    ''' <summary>
    ''' Scratch entity built by GetItemByKey, UpdateStatus and UpdateStatusByRootID to carry only
    ''' key and status values; it is shared by all callers, replaced on each such call and never
    ''' read back afterwards.
    ''' </summary>
    Shared objE As OrderEntity
    ''' <summary>
    ''' Holds the action name most recently assigned. Most methods pass this field straight to
    ''' OrderDataAccess, while GetListHash and both UpdateStatus methods pass an equal literal, and
    ''' GetItemByKey passes a literal without assigning the field.
    ''' </summary>
    Shared sqlAction As String = String.Empty
    ''' <summary>
    ''' Loads every order through the SelectAll action and wraps each row in an OrderEntity. A
    ''' Nothing DataSet yields an empty list, but a non-null DataSet must contain at least one table
    ''' because Tables(0) is read without a count check.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderEntity
        Dim arrReturn As New ArrayList
        sqlAction = "SelectAll"
        dt = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderEntity(rData)
                arrReturn.Add(obj)
            Next
        End If
        Return arrReturn
    End Function

    ''' <summary>
    ''' Returns the first table of the SelectAll result renamed to TableCatalog. When the DataSet is
    ''' Nothing or has no tables it returns a new empty DataTable, so callers never receive Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As DataSet
        Dim dtReturn As New DataTable
        sqlAction = "SelectAll"
        dt = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                dtReturn = dt.Tables(0)
                dtReturn.TableName = "TableCatalog"
                Return dtReturn
            End If
        End If
        Return dtReturn
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dtReturn As New DataTable
        sqlAction = "ListInTimePeriod"
        Dim arr As New ArrayList
        arr.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arr.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arr)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                dtReturn = dt.Tables(0)
                dtReturn.TableName = "TableCatalog"
                Return dtReturn
            End If
        End If
        Return dtReturn
    End Function

    ''' <summary>
    ''' Builds an ID-keyed lookup of all orders. Hashtable.Add throws ArgumentException if two rows
    ''' share an ID, so IDs in the SelectAll result must be unique; isExist depends on this method.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hash As New Hashtable
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderEntity
        sqlAction = "SelectAll"
        dt = OrderDataAccess.GetAction("SelectAll", Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderEntity(rData)
                hash.Add(obj.ID, obj)
            Next
        End If
        Return hash
    End Function

    ''' <summary>
    ''' Uses the same row-to-entity mapping as GetListArr, driven by the SelectAllActive action, so
    ''' that query alone defines which orders count as active.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderEntity
        Dim arrReturn As New ArrayList
        sqlAction = "SelectAllActive"
        dt = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderEntity(rData)
                arrReturn.Add(obj)
            Next
        End If
        Return arrReturn
    End Function

    ''' <summary>
    ''' Filters by month, year and user through named parameters. The values are forwarded
    ''' unchecked, so a month such as 13 reaches the query as is.
    ''' </summary>
    Public Shared Function ListByMonth_Year(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arrData As New ArrayList
        Dim arrParams As ArrayList
        sqlAction = "ListByMonth_Year"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            For Each rData As DataRow In dt.Tables(0).Rows
                Dim obj = New OrderEntity(rData)
                arrData.Add(obj)
            Next
        End If
        Return arrData
    End Function

    Public Shared Function ListByDeliveryStatus(ByVal deliveryStatus As Integer) As ArrayList
        Dim arrData As New ArrayList
        Dim arrParams As ArrayList
        sqlAction = "ListByDeliveryStatus"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@DeliveryStatus", deliveryStatus))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            For Each rData As DataRow In dt.Tables(0).Rows
                Dim obj = New OrderEntity(rData)
                arrData.Add(obj)
            Next
        End If
        Return arrData
    End Function

    Public Shared Function ListByDeliveryStatus_UserID(ByVal deliveryStatus As Integer, ByVal userID As String) As ArrayList
        Dim arrData As New ArrayList
        Dim arrParams As ArrayList
        sqlAction = "ListByDeliveryStatus_UserID"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@DeliveryStatus", deliveryStatus))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            For Each rData As DataRow In dt.Tables(0).Rows
                Dim obj = New OrderEntity(rData)
                arrData.Add(obj)
            Next
        End If
        Return arrData
    End Function

    ''' <summary>
    ''' Lists the orders returned by the parameterless ListInExport action. ListNotInExport is the
    ''' list counterpart, and IsInExport checks a single order.
    ''' </summary>
    Public Shared Function ListInExport() As ArrayList
        Dim arr As New ArrayList
        Dim arrParam As ArrayList
        sqlAction = "ListInExport"
        arrParam = New ArrayList
        Dim dt As DataSet = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            For Each rData As DataRow In dt.Tables(0).Rows
                Dim obj As New OrderEntity(rData)
                arr.Add(obj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function ListNotInExport() As ArrayList
        Dim dt As DataSet
        Dim rData As DataRow
        Dim obj As OrderEntity
        Dim arrReturn As New ArrayList
        sqlAction = "ListNotInExport"
        dt = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            For Each rData In dt.Tables(0).Rows
                obj = New OrderEntity(rData)
                arrReturn.Add(obj)
            Next
        End If
        Return arrReturn
    End Function

    ''' <summary>
    ''' Reads the first cell of the first row and returns True only when it converts to 1; any other
    ''' number gives False. A Nothing DataSet gives False, while an empty result set makes Rows(0)
    ''' throw and a DBNull cell makes CInt throw.
    ''' </summary>
    Public Shared Function IsInExport(ByVal ID As String) As Boolean
        Dim dt As DataSet
        sqlAction = "IsInExport"
        Dim arrParam As New ArrayList
        arrParam.Add(New SqlParamValueEntity("@ID", ID))
        dt = OrderDataAccess.GetActionByAr(sqlAction, arrParam)
        If Not dt Is Nothing Then
            If CInt(dt.Tables(0).Rows(0).Item(0)) = 1 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Table form of GetArrListActive: it returns the first table of SelectAllActive, or an empty
    ''' DataTable. Unlike GetListTable, it keeps the table's original name.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim dt As DataSet
        Dim arrReturn As New ArrayList
        sqlAction = "SelectAllActive"
        dt = OrderDataAccess.GetAction(sqlAction, Nothing)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Sends a fresh OrderEntity carrying only the ID so the data layer can read its key. Returns
    ''' the first matching row as an entity, or Nothing when no row matches or the DataSet is
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As OrderEntity
        objE = New OrderEntity
        objE.ID = ID
        Dim dt As DataSet = OrderDataAccess.GetAction("GetItemByKey", objE)
        If Not dt Is Nothing Then
            If dt.Tables(0).Rows.Count > 0 Then
                Dim rData As DataRow = dt.Tables(0).Rows(0)
                Dim obj As New OrderEntity(rData)
                Return obj
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks whether the order number already exists for the store in the given month and year. It
    ''' returns True as soon as the query yields any row, whatever that row contains; it uses the
    ''' same scope parameters as GetNewNumberOrder.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        Dim arrParams As ArrayList
        sqlAction = "IsExistNumber"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Number", Number))
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StoreID", storeID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables(0).Rows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns 1 whenever GetAction completes, and the DataSet it returns is ignored, so a failure
    ''' reaches the caller only as an exception from the data layer. Update, Save and Delete follow
    ''' the same pattern.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As OrderEntity) As Integer
        Dim strReturn As Integer
        sqlAction = "AddNew"
        OrderDataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Update(ByVal obj As OrderEntity) As Integer
        Dim strReturn As Integer
        sqlAction = "Update"
        OrderDataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Save(ByVal obj As OrderEntity) As Integer
        Dim strReturn As Integer
        sqlAction = "Save"
        OrderDataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    Public Shared Function Delete(ByVal obj As OrderEntity) As Integer
        Dim strReturn As Integer
        sqlAction = "Delete"
        OrderDataAccess.GetAction(sqlAction, obj)
        strReturn = 1
        Return strReturn
    End Function

    ''' <summary>
    ''' Status arrives as Object and is converted with CInt. The text "3" becomes 3, 2.5 becomes 2
    ''' under banker's rounding, and non-numeric text throws InvalidCastException before any
    ''' database call. Only ID and Status are set on the entity sent to the data layer.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        Dim strReturn As Integer
        sqlAction = "UpdateStatus"
        objE = New OrderEntity
        objE.ID = ID
        objE.Status = CInt(Status)
        OrderDataAccess.GetAction("UpdateStatus", objE)
        strReturn = 1
        Return strReturn
    End Function

    ''' <summary>
    ''' Loads the entire order list through GetListHash just to check one key, so each call costs a
    ''' full SelectAll. A duplicate ID in the data makes it throw rather than return.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim hash As Hashtable = GetListHash()
        If hash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Derives the next four-digit sequence number from the value the GetNewNumberOrder query
    ''' returns for the month, year and store. A Nothing DataSet returns an empty string, and no
    ''' rows or a value shorter than four characters returns "0001".
    ''' </summary>
    Public Shared Function GetNewNumberOrder(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim newNumber As String = String.Empty
            Dim currentNumber As String
            sqlAction = "GetNewNumberOrder"
            Dim arrParams As New ArrayList
            arrParams.Add(New SqlParamValueEntity("@Month", month))
            arrParams.Add(New SqlParamValueEntity("@Year", year))
            arrParams.Add(New SqlParamValueEntity("@StoreID", storeID))
            Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
            If dt Is Nothing Then Return String.Empty
            currentNumber = String.Empty
            If dt.Tables(0).Rows.Count > 0 Then
                currentNumber = dt.Tables(0).Rows(0).Item(0).ToString
            End If
            ' Only the last four characters are used, incremented and re-padded. For example,
            ' "ORD0041" gives "0041", then 41 + 1 = 42, then "000" & 42 = "00042", and Right 4
            ' gives "0042". Because + binds tighter than &, the addition happens before the
            ' concatenation. At "9999" the text becomes "00010000" and Right 4 gives "0000".
            If currentNumber.Length >= 4 Then
                currentNumber = Right(currentNumber, 4)
                currentNumber = "000" & CInt(currentNumber) + 1
                currentNumber = Right(currentNumber, 4)
                newNumber = currentNumber
                Return newNumber
            Else
                Return "0001"
            End If
        Catch ex As Exception
            ' Any failure shows the full exception text in a message box and returns an empty
            ' string; this includes non-numeric trailing characters that make CInt throw. Callers
            ' must therefore treat "" as meaning no number is available.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function


    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchAll"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByDate"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByObjectName"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' The amount arrives as a String and is forwarded without conversion, leaving any numeric
    ''' interpretation to the query.
    ''' </summary>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByTotalAmount"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByDetailAmount"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByDescription"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "SearchByDetailDescription"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@Month", month))
        arrParams.Add(New SqlParamValueEntity("@Year", year))
        arrParams.Add(New SqlParamValueEntity("@StrSearch", strSearch))
        arrParams.Add(New SqlParamValueEntity("@UserID", userID))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Same date parameters as ListInTimePeriod, but the returned table keeps its original name
    ''' instead of being renamed to TableCatalog.
    ''' </summary>
    Public Shared Function ListByDeliveryDate(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim arrParams As ArrayList
        sqlAction = "ListByDeliveryDate"
        arrParams = New ArrayList
        arrParams.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrParams.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim dt As DataSet = OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        If Not dt Is Nothing Then
            If dt.Tables.Count > 0 Then
                Return dt.Tables(0)
            End If
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Sends an entity carrying only RootID and Status, so the action is keyed by RootID rather
    ''' than ID. Status follows the same CInt conversion rules as in UpdateStatus.
    ''' </summary>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        Dim strReturn As Integer
        sqlAction = "UpdateStatusByRootID"
        objE = New OrderEntity
        objE.RootID = rootID
        objE.Status = CInt(Status)
        OrderDataAccess.GetAction("UpdateStatusByRootID", objE)
        strReturn = 1
        Return strReturn
    End Function

    ''' <summary>
    ''' Passes the old and new quotation IDs as named parameters instead of an entity. It returns 1
    ''' regardless of how many rows the action affects.
    ''' </summary>
    Public Shared Function UpdateQuationtionID(ByVal quotationID As String, ByVal NewQuotationID As String) As Integer
        Dim strReturn As Integer
        sqlAction = "UpdateQuationtionID"
        Dim arrParams As New ArrayList
        arrParams.Add(New SqlParamValueEntity("@QuotationID", quotationID))
        arrParams.Add(New SqlParamValueEntity("@NewQuotationID", NewQuotationID))
        OrderDataAccess.GetActionByAr(sqlAction, arrParams)
        strReturn = 1
        Return strReturn
    End Function

End Class
