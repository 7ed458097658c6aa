' Wraps database stored procedures for export records behind shared functions. Most of them put a
' procedure name in the shared strSQL field and build parameters, either from an ExportEntity or
' from a list of SqlParamValueEntity name/value pairs, then hand both to ExportDataAccess. The
' first table of the returned DataSet is shaped into ExportEntity objects, a Hashtable keyed by
' ID, a DataTable, a single value or a Boolean. Write methods ignore the DataSet and report 1. No
' call order is needed, but strSQL and objEntity are shared by all callers and are overwritten by
' the calls that use them.
Imports EntityTier
Imports DataAccessTier
Public Class ExportBus
    ''' <summary>
    ''' Scratch entity that carries parameter values for GetItemByKey, UpdateStatus and
    ''' UpdateStatusByRootID; each of those replaces it with a new instance before filling it.
    ''' </summary>
    Private Shared objEntity As ExportEntity
    ''' <summary>
    ''' Holds the procedure name of the most recent call that set it; GetItemByKey and isExist leave
    ''' it unchanged, so its value may not match the procedure last sent.
    ''' </summary>
    Private Shared strSQL As String = String.Empty

    ''' <summary>
    ''' Runs LI_ExportSTD with no entity and wraps each row of the first result table in an
    ''' ExportEntity, keeping row order. A Nothing DataSet yields an empty list rather than Nothing.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim _arr As New ArrayList

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing Then
            For Each _item As DataRow In _ds.Tables(0).Rows
                Dim _obj As New ExportEntity(_item)

                _arr.Add(_obj)
            Next
        End If
        Return _arr
    End Function


    ''' <summary>
    ''' Uses the same procedure as GetListArr but returns the first table itself, renamed TBL_Export
    ''' so callers can look it up by that name. With no DataSet or no tables the caller gets a new
    ''' empty DataTable, never Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim _tbl As New DataTable

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing AndAlso _ds.Tables.Count > 0 Then
            _tbl = _ds.Tables(0)
            _tbl.TableName = "TBL_Export"
            Return _tbl
        End If
        Return _tbl
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim _tbl As New DataTable
        strSQL = "FEXP_ListInTimePeriod"

        Dim _arr As New ArrayList
        _arr.Add(New SqlParamValueEntity("@fromDate", fromDate))
        _arr.Add(New SqlParamValueEntity("@toDate", toDate))

        Dim _ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, _arr)

        If _ds IsNot Nothing AndAlso _ds.Tables.Count > 0 Then
            _tbl = _ds.Tables(0)
            _tbl.TableName = "TBL_Export"
            Return _tbl
        End If
        Return _tbl
    End Function

    ''' <summary>
    ''' Builds an ID-keyed lookup of every export from LI_ExportSTD. Hashtable.Add throws
    ''' ArgumentException when two rows share an ID, so this succeeds only while the procedure's IDs
    ''' are unique.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim _hs As New Hashtable

        strSQL = "LI_ExportSTD"

        Dim _ds As DataSet = ExportDataAccess.GetAction("LI_ExportSTD", Nothing)

        If _ds IsNot Nothing Then
            For Each _item As DataRow In _ds.Tables(0).Rows
                Dim _obj As New ExportEntity(_item)
                _hs.Add(_obj.ID, _obj)
            Next
        End If
        Return _hs
    End Function

    ''' <summary>
    ''' Returns the rows of LI_Ex_PR_Active as ExportEntity objects; GetTableListActive runs the
    ''' same procedure and returns the raw table instead.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim _arr As New ArrayList

        strSQL = "LI_Ex_PR_Active"

        Dim _ds As DataSet = ExportDataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing Then
            For Each _item As DataRow In _ds.Tables(0).Rows
                Dim _obj As New ExportEntity(_item)

                _arr.Add(_obj)
            Next
        End If
        Return _arr
    End Function

    ''' <summary>
    ''' Fetches exports of one type for a month and year, filtered by user, as ExportEntity objects;
    ''' an empty list comes back when there is no DataSet.
    ''' </summary>
    Public Shared Function ListByExportTypeID_Month_Year(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim il As New ArrayList
        strSQL = "FEXP_ListByExportType_By_Year_Month"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)
        If ds IsNot Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim ex As New ExportEntity(dr)
                il.Add(ex)
            Next
        End If

        Return il
    End Function
    ''' <summary>
    ''' Table form of GetArrListActive; unlike GetListTable, it leaves the table's name as the data
    ''' layer set it.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim _arr As New ArrayList

        strSQL = "LI_Ex_PR_Active"

        Dim _ds As DataSet = ExportDataAccess.GetAction(strSQL, Nothing)

        If _ds IsNot Nothing AndAlso _ds.Tables.Count > 0 Then
            Return _ds.Tables(0)
        End If

        Return New DataTable
    End Function

    ''' <summary>
    ''' Only ID is set on the shared entity, which is passed as the parameter source for
    ''' GetItemBy_key_ExportSTD. The first row becomes the result; zero rows or no DataSet give
    ''' Nothing, so callers must test for it.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As ExportEntity
        objEntity = New ExportEntity
        objEntity.ID = ID

        Dim _ds As DataSet = ExportDataAccess.GetAction("GetItemBy_key_ExportSTD", objEntity)

        If _ds IsNot Nothing AndAlso _ds.Tables(0).Rows.Count > 0 Then
            Return New ExportEntity(_ds.Tables(0).Rows(0))
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Any row from ExistsNumberExport counts as a match, whatever its content; an empty first
    ''' table gives False.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal ExportTypeID As Integer, ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        strSQL = "ExistsNumberExport"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@Number", Number))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@storeID", storeID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' AddNew, Update, Save and Delete each pass the whole entity to their procedure and discard
    ''' the DataSet; the returned 1 is constant and says nothing about rows affected.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ExportEntity) As Integer
        strSQL = "AddnewExportSTD"

        ExportDataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function Update(ByVal obj As ExportEntity) As Integer
        strSQL = "ModifyExportSTD"

        ExportDataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    ''' <summary>
    ''' SaveExportSTD is a separate procedure from AddnewExportSTD and ModifyExportSTD; whether it
    ''' inserts or updates is decided by the procedure.
    ''' </summary>
    Public Shared Function Save(ByVal obj As ExportEntity) As Integer
        strSQL = "SaveExportSTD"

        ExportDataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As ExportEntity) As Integer
        strSQL = "DeleteExportSTD"

        ExportDataAccess.GetAction(strSQL, obj)

        Return 1
    End Function

    ''' <summary>
    ''' A fresh entity carrying only ID and Status is sent to UpdateStatusExportSTD; its other
    ''' fields hold whatever the parameterless constructor gives them.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strSQL = "UpdateStatusExportSTD"

        objEntity = New ExportEntity
        objEntity.ID = ID
        objEntity.Status = Status

        ExportDataAccess.GetAction("UpdateStatusExportSTD", objEntity)

        Return 1
    End Function

    ''' <summary>
    ''' Rebuilds the full list through GetListHash on every call before checking the key, so cost
    ''' grows with the whole table, and the duplicate-ID exception can surface here too.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Produces the next four-digit sequence for an export type, month, year and store from the
    ''' first cell of the first row that GetNewNumberExport returns. Any failure, such as a
    ''' non-numeric tail that CInt rejects, is shown in a message box and returned as an empty
    ''' string.
    ''' </summary>
    Public Shared Function GetNewNumberExport(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim result As String = String.Empty

            strSQL = "GetNewNumberExport"

            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
            ar.Add(New SqlParamValueEntity("@month", month))
            ar.Add(New SqlParamValueEntity("@year", year))
            ar.Add(New SqlParamValueEntity("@storeID", storeID))

            Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

            ' A missing DataSet gives an empty string, which callers can tell apart from the
            ' "0001" start value.
            If ds Is Nothing Then Return String.Empty

            Dim _lastID As String = String.Empty

            If ds.Tables(0).Rows.Count > 0 Then
                ' A DBNull cell becomes an empty string through ToString and so falls to the
                ' "0001" branch.
                _lastID = ds.Tables(0).Rows(0).Item(0).ToString()
            End If

            ' Only the last four characters are incremented. "EX0012" gives 12 + 1 = 13, returned
            ' as "0013". "9999" gives 10000, which Right trims to "0000". A last number shorter than
            ' four characters, or no row at all, gives "0001".
            If _lastID.Length >= 4 Then
                Dim a As String = String.Empty

                a = Right(_lastID, 4)
                ' The three-zero prefix guarantees at least four digits before trimming, so 5
                ' becomes "00005" and then "0005"; a tail such as "12X9" makes CInt throw into the
                ' Catch.
                a = "000" & (CInt(a) + 1)
                a = Right(a, 4)

                result = a

                Return result
            Else
                Return "0001"
            End If
        Catch ex As Exception
            ' The dialog is raised from this business layer, so the call blocks until the user
            ' dismisses it.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try


    End Function

    ''' <summary>
    ''' The search functions below share one shape: export type, month, year and user ID, plus a
    ''' search value where given, go to a FEXP or FEXP2 procedure. The first result table is
    ''' returned, or a new empty DataTable when there is none, so callers never receive Nothing.
    ''' </summary>
    Public Shared Function SearchAll(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchAll"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable

    End Function
    Public Shared Function SearchByDate(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchByDate"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByObjectName(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchByObjectName"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If
        Return New DataTable
    End Function

    Public Shared Function SearchByTotalAmount(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchByTotalAmount"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    ''' <summary>
    ''' Runs FEXP2_SearchByTotalAmount, the FEXP2 counterpart of the procedure that
    ''' SearchByTotalAmount uses.
    ''' </summary>
    Public Shared Function SearchByDetailAmount(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "FEXP2_SearchByTotalAmount"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    Public Shared Function SearchByDescription(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchByDescription"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    ''' <summary>
    ''' Runs FEXP2_SearchByDescription rather than the FEXP_ variant that SearchByDescription uses.
    ''' </summary>
    Public Shared Function SearchByDetailDescription(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "FEXP2_SearchByDescription"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@strSearch", strSearch))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    ''' <summary>
    ''' Takes the same inputs as SearchAll with no search value; the rows come from
    ''' FEXP_SearchForAddCode.
    ''' </summary>
    Public Shared Function SearchForAddCode(ByVal ExportTypeID As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        strSQL = "FEXP_SearchForAddCode"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@month", month))
        ar.Add(New SqlParamValueEntity("@year", year))
        ar.Add(New SqlParamValueEntity("@userID", userID))

        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable

    End Function

    ''' <summary>
    ''' Sends the old and new order IDs to FEXP_UpdateOrderID; the result is discarded and 1 is
    ''' returned.
    ''' </summary>
    Public Shared Function UpdateOrderID(ByVal orderID As String, ByVal NewOrderID As String) As Integer
        strSQL = "FEXP_UpdateOrderID"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@orderID", orderID))
        ar.Add(New SqlParamValueEntity("@NewOrderID", NewOrderID))

        ExportDataAccess.GetActionByAr(strSQL, ar)

        Return 1
    End Function
    ''' <summary>
    ''' Filters by export type, date and customer through FEXP_ListForSaleReturn; an empty DataTable
    ''' comes back when nothing is returned.
    ''' </summary>
    Public Shared Function ListForSaleReturn(ByVal ExportTypeID As Integer, ByVal [date] As Date, ByVal customerID As String) As DataTable
        strSQL = "FEXP_ListForSaleReturn"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@date", [date]))
        ar.Add(New SqlParamValueEntity("@customerID", customerID))
        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable

    End Function
    ''' <summary>
    ''' Returns the first cell of FSAR_GetSaleReturnID's first row as text; concatenating with
    ''' String.Empty converts the Object cell to a String.
    ''' </summary>
    Public Shared Function GetSaleReturnID(ByVal ID As String) As String
        strSQL = "FSAR_GetSaleReturnID"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ID", ID))
        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item(0) & String.Empty
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns the first cell of FGetAmountBy_Key's first row, converted from Object to Double on
    ''' return, or 0 when the table has no rows. A non-numeric cell makes that conversion throw, and
    ''' the Catch passes the exception on to the caller.
    ''' </summary>
    Public Shared Function GetAmountByKey(ByVal ID As String) As Double
        Try
            strSQL = "FGetAmountBy_Key"

            Dim _arr As New ArrayList
            _arr.Add(New SqlParamValueEntity("@ID", ID))
            Dim _tbl As DataTable = ExportDataAccess.GetActionByAr(strSQL, _arr).Tables(0)

            If _tbl.Rows.Count > 0 Then
                Return _tbl.Rows(0)(0)
            End If
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Follows GetAmountByKey's pattern but reads FEXP_GetSaleReturnAmount; an empty result gives
    ''' 0.
    ''' </summary>
    Public Shared Function GetSaleReturnAmount(ByVal ID As String) As Double
        Try
            strSQL = "FEXP_GetSaleReturnAmount"

            Dim _arr As New ArrayList
            _arr.Add(New SqlParamValueEntity("@ID", ID))
            Dim _tbl As DataTable = ExportDataAccess.GetActionByAr(strSQL, _arr).Tables(0)

            If _tbl.Rows.Count > 0 Then
                Return _tbl.Rows(0)(0)
            End If
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only RootID and Status are filled on the fresh shared entity sent to UpStatexbyRootID, so
    ''' the match is by root ID rather than by ID.
    ''' </summary>
    Public Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        strSQL = "UpStatexbyRootID"

        objEntity = New ExportEntity
        objEntity.RootID = rootID
        objEntity.Status = Status

        ExportDataAccess.GetAction("UpStatexbyRootID", objEntity)

        Return 1
    End Function

    ''' <summary>
    ''' Receipt counterpart of ListForSaleReturn, filtering by user ID instead of customer ID
    ''' through FEXP_ListForReceipt.
    ''' </summary>
    Public Shared Function ListForReceipt(ByVal ExportTypeID As Integer, ByVal [date] As Date, ByVal userID As String) As DataTable
        strSQL = "FEXP_ListForReceipt"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ExportTypeID", ExportTypeID))
        ar.Add(New SqlParamValueEntity("@date", [date]))
        ar.Add(New SqlParamValueEntity("@userID", userID))
        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        End If

        Return New DataTable

    End Function
    ''' <summary>
    ''' Mirrors GetSaleReturnID, returning the first cell from FRC_GetReceiptID as a String.
    ''' </summary>
    Public Shared Function GetReceiptID(ByVal ID As String) As String
        strSQL = "FRC_GetReceiptID"

        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity("@ID", ID))
        Dim ds As DataSet = ExportDataAccess.GetActionByAr(strSQL, ar)

        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item(0) & String.Empty
        End If

        Return String.Empty
    End Function

End Class
