' Wraps the stock transfer stored procedures for the business tier. Each shared method picks a
' procedure name and hands it to StockTransferDataAccess. It passes either a StockTransferEntity
' or a list of SqlParamValueEntity name/value pairs. It then turns the returned DataSet into an
' entity list, an ID-keyed hashtable, a DataTable, a flag or a number string. Reads use only the
' first result table. No instance is needed, and the class keeps state only in two shared fields
' that methods overwrite before use.
Imports DataAccessTier
Imports EntityTier

Public Class StockTransferBus
    ''' <summary>
    ''' Scratch entity that GetItemByKey and UpdateStatus replace with a new instance on each call,
    ''' to carry the ID (and status) to the data layer. Its contents from a previous call are never
    ''' read back.
    ''' </summary>
    Private Shared objStockTransfer As StockTransferEntity

    ''' <summary>
    ''' Holds the procedure name of the most recent call. Each method assigns it just before calling
    ''' the data layer, so between calls it only reflects whichever method ran last.
    ''' </summary>
    Private Shared strSQL As String = String.Empty

    ''' <summary>
    ''' Returns one StockTransferEntity per row of the first result table, in row order. A Nothing
    ''' DataSet yields an empty list rather than Nothing.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        Dim arrResult As ArrayList = New ArrayList()
        strSQL = "sp_Get_StockTransfer"
        Dim ds As DataSet = StockTransferDataAccess.GetAction(strSQL, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim stockTransfer As StockTransferEntity = New StockTransferEntity(dr)
                arrResult.Add(stockTransfer)
            Next dr
        End If

        Return arrResult
    End Function

    ''' <summary>
    ''' Besides checking for Nothing, this also checks that at least one table came back. Otherwise
    ''' callers get an empty, column-less DataTable instead of Nothing.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As DataTable = New DataTable()
        strSQL = "sp_Get_StockTransfer"
        Dim ds As DataSet = StockTransferDataAccess.GetAction(strSQL, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The returned table is the DataSet's own table, renamed to StockTransfer, so callers
            ' that look it up by name or serialize it see that name.
            dt.TableName = "StockTransfer"
            Return dt
        Else
            Return dt
        End If
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dt As DataTable = New DataTable()
        strSQL = "spGetStockTransferInTime"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrInput.Add(New SqlParamValueEntity("@ToDate", toDate))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "StockTransfer"
            Return dt
        Else
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Builds an index of all transfers keyed by ID. Hashtable.Add throws ArgumentException if two
    ''' rows share an ID, and ArgumentNullException for a Nothing key, so the procedure must return
    ''' unique, non-null IDs.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim htResult As Hashtable = New Hashtable()
        strSQL = "sp_Get_StockTransfer"
        ' The procedure name is passed literally here and matches the value just stored in strSQL.
        Dim ds As DataSet = StockTransferDataAccess.GetAction("sp_Get_StockTransfer", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim stockTransfer As StockTransferEntity = New StockTransferEntity(dr)
                htResult.Add(stockTransfer.ID, stockTransfer)
            Next dr

        End If

        Return htResult
    End Function

    ''' <summary>
    ''' Same shape as GetListArr, but reads the active-only procedure.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arrResult As ArrayList = New ArrayList()
        strSQL = "sp_Get_StockTransferActive"
        Dim ds As DataSet = StockTransferDataAccess.GetAction(strSQL, Nothing)

        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim stockTransfer As StockTransferEntity = New StockTransferEntity(dr)
                arrResult.Add(stockTransfer)
            Next dr

        End If

        Return arrResult
    End Function

    Public Shared Function ListByMonth_Year(ByVal month As Integer, ByVal year As Integer) As ArrayList
        Dim arrResult As ArrayList = New ArrayList()
        strSQL = "GetStockTransferByMonth_Year"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim stockTransfer As StockTransferEntity = New StockTransferEntity(dr)
                arrResult.Add(stockTransfer)
            Next dr
        End If
        Return arrResult
    End Function

    ''' <summary>
    ''' DataTable counterpart of GetArrListActive. Unlike GetListTable, the table keeps whatever
    ''' name the data layer gave it.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        strSQL = "sp_Get_StockTransferActive"
        Dim ds As DataSet = StockTransferDataAccess.GetAction(strSQL, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable()
        End If
    End Function


    ''' <summary>
    ''' Fetches one transfer by ID, using a fresh entity with only ID set as the parameter source.
    ''' Returns Nothing when no DataSet or no row comes back; if several rows match, only the first
    ''' is used.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As StockTransferEntity
        objStockTransfer = New StockTransferEntity()

        objStockTransfer.ID = ID
        Dim ds As DataSet = StockTransferDataAccess.GetAction("sp_Get_StockTransferByKey", objStockTransfer)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New StockTransferEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' True when the procedure returns any row for this number in the given month and year, meaning
    ''' the number already exists in that period; otherwise False.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer) As Boolean
        strSQL = "GetStockTransferByNumber"
        Dim alParameters As ArrayList = New ArrayList
        alParameters.Add(New SqlParamValueEntity("@Number", Number))
        alParameters.Add(New SqlParamValueEntity("@month", month))
        alParameters.Add(New SqlParamValueEntity("@year", year))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, alParameters)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes pass the entity itself to GetAction. The resulting DataSet is ignored and 1 is
    ''' returned whatever the procedure did, so the value carries no row count.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As StockTransferEntity) As Integer
        strSQL = "sp_Add_StockTransfer"
        StockTransferDataAccess.GetAction(strSQL, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Same pattern as AddNew with the update procedure; also returns 1 unconditionally.
    ''' </summary>
    Public Shared Function Update(ByVal obj As StockTransferEntity) As Integer
        strSQL = "sp_Updated_StockTransfer"
        StockTransferDataAccess.GetAction(strSQL, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Save calls its own procedure, separate from AddNew and Update; whether it inserts or updates
    ''' is decided there.
    ''' </summary>
    Public Shared Function Save(ByVal obj As StockTransferEntity) As Integer
        strSQL = "sp_Save_StockTransfer"
        StockTransferDataAccess.GetAction(strSQL, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Which fields of the passed entity identify the row to delete is decided by the procedure.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As StockTransferEntity) As Integer
        strSQL = "sp_Delete_StockTransfer"
        StockTransferDataAccess.GetAction(strSQL, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Builds a throwaway entity holding only ID and Status, so the status can be changed without
    ''' loading the full record. Status is typed Object and assigned as given.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strSQL = "sp_UpdatedStatusStockTransfer"
        objStockTransfer = New StockTransferEntity()
        objStockTransfer.ID = ID
        objStockTransfer.Status = Status
        StockTransferDataAccess.GetAction("sp_UpdatedStatusStockTransfer", objStockTransfer)
        Return 1
    End Function

    ''' <summary>
    ''' Loads every transfer through GetListHash and then checks the key. The cost therefore grows
    ''' with the table size, and GetListHash's duplicate-ID exception can surface here too.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim ht As Hashtable = StockTransferBus.GetListHash()
        If (ht.ContainsKey(ID) = True) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Computes the next four-digit sequence number for a month and year from the last number the
    ''' procedure returns.
    ''' </summary>
    Public Shared Function GetNewNumberStockTransfer(ByVal month As Integer, ByVal year As Integer) As String
        Try
            Dim result As String = String.Empty
            strSQL = "sp_GetNewNumStockTransfers"
            Dim arrInput As ArrayList = New ArrayList()
            arrInput.Add(New SqlParamValueEntity("@month", month))
            arrInput.Add(New SqlParamValueEntity("@year", year))
            Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
            If ds Is Nothing Then
                Return String.Empty
            End If
            ' Reads the first column of the first row. An empty result makes Rows(0) throw, which
            ' the Catch turns into a message box and an empty string.
            Dim lastNumber As String = ds.Tables(0).Rows(0)(0).ToString()
            ' Only the first four characters are treated as the sequence and anything after them
            ' is dropped. Values shorter than four characters restart at 0001.
            If lastNumber.Length >= 4 Then
                lastNumber = lastNumber.Substring(0, 4)
                ' Pads with zeros and then keeps the last four characters. For 0042 the parse
                ' gives 42, plus one is 43, and 00043 becomes 0043. Non-numeric leading characters
                ' make CInt throw and fall into the Catch.
                lastNumber = "000" + CStr(CInt(lastNumber) + 1)
                lastNumber = Right(lastNumber, 4)
                result = lastNumber
                Return result
            Else
                Return "0001"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function

    Public Shared Function SearchByNumber(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByNumber"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function


    Public Shared Function SearchByDate(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As Date, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByDate"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function


    Public Shared Function SearchByObjectName(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByObjectName"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function


    ''' <summary>
    ''' The amount is passed as a string; converting it for comparison is left to the procedure.
    ''' </summary>
    Public Shared Function SearchByTotalAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByTotalAmount"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    Public Shared Function SearchByDetailAmount(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByDetailAmount"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function


    Public Shared Function SearchByDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByDescription"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function


    Public Shared Function SearchByDetailDescription(ByVal month As Integer, ByVal year As Integer, ByVal strSearch As String, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferByDetailDescription"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@strSearch", strSearch))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function

    Public Shared Function SearchAll(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As DataTable
        strSQL = "SearchStockTransferAll"
        Dim arrInput As ArrayList = New ArrayList()
        arrInput.Add(New SqlParamValueEntity("@month", month))
        arrInput.Add(New SqlParamValueEntity("@year", year))
        arrInput.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = StockTransferDataAccess.GetActionByAr(strSQL, arrInput)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
End Class
