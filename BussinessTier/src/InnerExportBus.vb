' Business-layer wrapper for inner-export records that turns each request into a named
' stored-procedure call on InnerExportDataAccess. Reads go one of two ways. GetAction takes an
' entity, or Nothing, as its input. GetActionByAr takes an ArrayList of SqlParamValueEntity
' name/value pairs. The returned DataSet is then used either as a raw DataTable or turned into
' InnerExportEntity objects, one per row. Every method is Shared, and all of them write the same
' class-level strAction field before calling the data layer.
Imports DataAccessTier
Imports EntityTier

Public Class InnerExportBus
    ''' <summary>
    ''' Shared scratch entity that GetItemByKey, UpdateStatus and UpdateStatusByRootID rebuild on
    ''' each call, setting only the key and status fields they need before handing it to GetAction.
    ''' </summary>
    Shared objEntity As InnerExportEntity
    ''' <summary>
    ''' Name of the stored procedure for the current call. Every method overwrites it, and it is
    ''' shared across all callers, so it only reflects the most recent call.
    ''' </summary>
    Shared strAction As String = String.Empty
    ''' <summary>
    ''' Runs the list procedure and wraps each row of its first table in an InnerExportEntity,
    ''' keeping the order of the result rows; a Nothing DataSet gives an empty list.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_GetList"
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            ' Tables(0) is read without checking Tables.Count, so a DataSet that has no tables
            ' throws here instead of giving an empty list.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New EntityTier.InnerExportEntity(dr)

                listData.Add(itm)
            Next
        End If

        Return listData
    End Function

    ''' <summary>
    ''' Returns the first result table of the list procedure, or a new empty DataTable when the
    ''' DataSet is Nothing or holds no tables, so callers never receive Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExport_GetList"
        ds = DataAccessTier.InnerExportDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                ' The returned table is the DataSet's own table object, renamed in place; code
                ' that binds or merges by table name sees this name.
                data.TableName = "Tbl_InnerExport_InnerExport"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function

    ''' <summary>
    ''' Same return pattern as GetListTable, but filtered by a date range passed as the named
    ''' parameters FromDate and ToDate.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim data As New DataTable
        Dim ds As DataSet
        strAction = "spr_InnerExport_ListInTimePeriod"
        Dim listParam As New ArrayList
        ' These names must match the procedure's parameter names; the data layer is given only
        ' name/value pairs.
        listParam.Add(New SqlParamValueEntity("FromDate", fromDate))
        listParam.Add(New SqlParamValueEntity("ToDate", toDate))
        ds = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)

        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                data = ds.Tables(0)
                data.TableName = "Tbl_InnerExport_InnerExport"
                Return data
            Else
                Return data
            End If
        Else
            Return data
        End If
    End Function

    ''' <summary>
    ''' Builds a Hashtable from the full list, keyed by each entity's ID, for lookups by key.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim listDataHash As New Hashtable
        Dim ds As DataSet
        strAction = "spr_InnerExport_GetList"
        ds = DataAccessTier.InnerExportDataAccess.GetAction("spr_InnerExport_GetList", Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New InnerExportEntity(dr)

                ' Hashtable.Add throws ArgumentException if two rows share an ID, so the result
                ' set must have unique IDs.
                listDataHash.Add(itm.ID, itm)
            Next
        End If

        Return listDataHash
    End Function

    ''' <summary>
    ''' Like GetListArr, but uses the active-list procedure, so only the rows that procedure returns
    ''' are wrapped.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_GetListActive"
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New EntityTier.InnerExportEntity(dr)

                listData.Add(itm)
            Next
        End If

        Return listData
    End Function
    ''' <summary>
    ''' Four named parameters (type ID, month, year, user ID) select the rows, which come back as
    ''' InnerExportEntity objects; Nothing from the data layer gives an empty list.
    ''' </summary>
    Public Shared Function ListByMonth_Year(ByVal InnerExportTypeID As String, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_ListByMonth_Year"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("InnerExportTypeID", InnerExportTypeID))
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim itm As New EntityTier.InnerExportEntity(dr)

                listData.Add(itm)
            Next
        End If

        Return listData
    End Function

    ''' <summary>
    ''' Returns the active-list table directly, or a new empty DataTable when nothing comes back.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_GetListActive"
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetAction(strAction, Nothing)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Sends an entity with only ID set to the by-key procedure and builds an entity from the first
    ''' row; returns Nothing when the DataSet is Nothing or has no rows.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EntityTier.InnerExportEntity
        objEntity = New InnerExportEntity
        objEntity.ID = ID

        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetAction("spr_InnerExport_GetItemByKey", objEntity)
        If Not ds Is Nothing Then
            ' Only the first row is used if the procedure returns several.
            If ds.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow = ds.Tables(0).Rows(0)
                Dim itm As EntityTier.InnerExportEntity = New InnerExportEntity(dr)
                Return itm
            End If
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' True when the procedure returns at least one row for this number, month, year and type ID; a
    ''' Nothing DataSet gives False.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal InnerExportTypeID As String) As Boolean
        strAction = "spr_InnerExport_IsExistByNumber"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("Number", Number))
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("InnerExportTypeID", InnerExportTypeID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Passes the whole entity to the add procedure and discards the result; the return value is
    ''' always 1 whatever the database did.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EntityTier.InnerExportEntity) As Integer
        strAction = "spr_InnerExport_AddNew"
        DataAccessTier.InnerExportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern as AddNew, using the update procedure; always returns 1.
    ''' </summary>
    Public Shared Function Update(ByVal obj As EntityTier.InnerExportEntity) As Integer
        strAction = "spr_InnerExport_Update"
        DataAccessTier.InnerExportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern using the save procedure; always returns 1.
    ''' </summary>
    Public Shared Function Save(ByVal obj As EntityTier.InnerExportEntity) As Integer
        strAction = "spr_InnerExport_Save"
        DataAccessTier.InnerExportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern using the delete procedure; always returns 1.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As EntityTier.InnerExportEntity) As Integer
        strAction = "spr_InnerExport_Delete"
        DataAccessTier.InnerExportDataAccess.GetAction(strAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Sends an entity carrying only ID and Status, so the procedure gets no other field values;
    ''' always returns 1.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strAction = "spr_InnerExport_UpdateStatus"
        objEntity = New InnerExportEntity
        objEntity.ID = ID
        objEntity.Status = Status

        DataAccessTier.InnerExportDataAccess.GetAction("spr_InnerExport_UpdateStatus", objEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Like UpdateStatus, but keyed by RootID instead of ID, so the procedure can change several
    ''' rows that share a root; always returns 1.
    ''' </summary>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        strAction = "spr_InnerExport_UpdateStatusByRootID"
        objEntity = New InnerExportEntity
        objEntity.RootID = rootID
        objEntity.Status = Status

        DataAccessTier.InnerExportDataAccess.GetAction("spr_InnerExport_UpdateStatusByRootID", objEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Loads the entire list through GetListHash and checks the key, so each call costs a full list
    ''' query.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Gets the highest existing number for the month, year and type, then returns the next one as
    ''' a four-digit string. Returns "0001" when no number exists yet, and String.Empty when the
    ''' query gives Nothing or fails.
    ''' </summary>
    Public Shared Function GetNewNumberInnerExport(ByVal month As Integer, ByVal year As Integer, ByVal InnerExportTypeID As String) As String
        Try
            Dim strBack As String = String.Empty

            strAction = "spr_InnerExport_GetNewNumber"

            Dim listParam As New ArrayList
            listParam.Add(New SqlParamValueEntity("month", month))
            listParam.Add(New SqlParamValueEntity("year", year))
            listParam.Add(New SqlParamValueEntity("InnerExportTypeID", InnerExportTypeID))

            Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
            If ds Is Nothing Then
                Return String.Empty
            End If
            Dim strMax As String = String.Empty
            If ds.Tables(0).Rows.Count > 0 Then
                ' Reads the first column of the first row as text; a DBNull value becomes an empty
                ' string and falls through to "0001".
                strMax = ds.Tables(0).Rows(0)(0).ToString()
            End If

            ' Example: a maximum of "IE0012" keeps its last four characters, "0012", which gives
            ' 12 + 1 = 13. Then "000" & 13 is "00013", and its last four characters give "0013". A
            ' maximum ending in 9999 becomes "0000".
            If strMax.Length >= 1 Then
                strMax = Microsoft.VisualBasic.Right(strMax, 4)
                ' + binds tighter than &, so the increment is done on the integer before the zeros
                ' are joined on; a non-numeric tail makes CInt throw into the Catch.
                strMax = "000" & CInt(strMax) + 1
                strMax = Microsoft.VisualBasic.Right(strMax, 4)

                strBack = strMax
                Return strBack
            Else
                Return "0001"
            End If

        Catch ex As Exception
            ' Shows the exception in a message box and returns an empty string, so callers must
            ' treat String.Empty as "no number".
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Runs the search-all procedure filtered by month, year and user ID, and returns its first
    ''' table or a new empty DataTable.
    ''' </summary>
    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchAll"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    ''' <summary>
    ''' Same filter as SearchAll plus strSearch; here strSearch is a DateTime and is passed as such.
    ''' </summary>
    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As DateTime, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByDate"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Same four parameters and return pattern as SearchByDate, but strSearch is text, matched by
    ''' the object-name procedure.
    ''' </summary>
    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByObjectName"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Same pattern; the amount to search for is passed as text in strSearch.
    ''' </summary>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByTotalAmount"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Same pattern as SearchByTotalAmount, using the detail-amount procedure.
    ''' </summary>
    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByDetailAmount"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Same pattern, searching by description.
    ''' </summary>
    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByDescription"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Same pattern, searching by detail description.
    ''' </summary>
    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        Dim listData As New ArrayList
        strAction = "spr_InnerExport_SearchByDetailDescription"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("month", month))
        listParam.Add(New SqlParamValueEntity("year", year))
        listParam.Add(New SqlParamValueEntity("strSearch", strSearch))
        listParam.Add(New SqlParamValueEntity("UserID", userID))
        Dim ds As DataSet = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Passes the old and new order IDs to the procedure and discards its result; always returns 1.
    ''' </summary>
    Public Shared Function UpdateOrderID(ByVal orderID As String, ByVal NewOrderID As String) As Integer
        strAction = "spr_InnerExport_UpdateOrderID"
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("OrderID", orderID))
        listParam.Add(New SqlParamValueEntity("NewOrderID", NewOrderID))
        DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam)
        Return 1
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as a Double, or 0 when there are no rows; any
    ''' failure is rethrown to the caller.
    ''' </summary>
    Public Shared Function GetAmountByKey(ByVal ID As String) As Double
        Try
            strAction = "spr_InnerExport_GetAmountByKey"
            Dim listParam As New ArrayList
            listParam.Add(New SqlParamValueEntity("ID", ID))
            ' A Nothing DataSet or one without tables throws here, and the Catch below rethrows
            ' it.
            Dim data As DataTable = DataAccessTier.InnerExportDataAccess.GetActionByAr(strAction, listParam).Tables(0)
            If data.Rows.Count > 0 Then
                ' CDbl throws InvalidCastException on DBNull, so a null amount does not become 0.
                Return CDbl(data.Rows(0)(0))
            End If
            Return 0
        Catch ex As Exception
            Throw ex
        End Try

    End Function
End Class
