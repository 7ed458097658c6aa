' Reads and writes receipt records through ReceiptDataAccess. Each shared method sets a
' CommandText value, sends either a ReceiptEntity or an ArrayList of SqlParamValueEntity
' parameters, and shapes the DataSet into a list, an ID-keyed Hashtable, a DataTable, a single
' entity, a Boolean or a four-digit number string. A missing DataSet yields an empty result rather
' than an exception, while errors from the data access propagate everywhere except in
' GetNewNumberReceipt, which catches them. The shared SQLCommand and obj fields are reassigned per
' call, so calls need no particular order but do share that state.
Imports EntityTier
Imports DataAccessTier
Public Class ReceiptBus

    ''' <summary>
    ''' Scratch entity filled by GetItemByKey, UpdateStatus and UpdateStatusByRootID before they
    ''' call the data access. Locals and parameters named obj shadow it in the other methods.
    ''' </summary>
    Private Shared obj As ReceiptEntity

    ''' <summary>
    ''' The last command text chosen. Every method sets it before use, so no value carries over
    ''' between calls.
    ''' </summary>
    Private Shared SQLCommand As String = String.Empty

    ''' <summary>
    ''' Runs GetAll and wraps each row of the first table in a ReceiptEntity, in the order the data
    ''' access returns them.
    ''' </summary>
    Public Overloads Shared Function GetListArr() As ArrayList
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            ' Tables(0) is read unguarded, which relies on a non-Nothing DataSet always having at
            ' least one table.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptEntity = New ReceiptEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list
    End Function
    ''' <summary>
    ''' Hands back the GetAll table itself, renamed from GetRes(5498). It falls back to a new empty
    ''' DataTable, so callers never get Nothing.
    ''' </summary>
    Public Overloads Shared Function GetListTable() As DataTable
        Dim table As DataTable = New DataTable
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                table = ds.Tables(0)
                table.TableName = GetRes(5498)
                Return table
            End If

        End If
        Return table
    End Function
    Public Overloads Shared Function GetListHash() As Hashtable
        Dim ht As Hashtable = New Hashtable()
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptDataAccess.GetAction(CommandText.GetAll, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptEntity = New ReceiptEntity(dr)
                ' Hashtable.Add throws on a duplicate key, so two rows with the same ID make this
                ' call, and isExist with it, fail.
                ht.Add(obj.ID, obj)
            Next
        End If

        Return ht
    End Function

    ''' <summary>
    ''' Same as GetListArr except that the GetAllByStatus command decides which rows are included.
    ''' </summary>
    Public Overloads Shared Function GetArrListActive() As ArrayList
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAllByStatus
        Dim ds As DataSet = ReceiptDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptEntity = New ReceiptEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list

    End Function
    ''' <summary>
    ''' Sends month, year and user, in that order, as parameters and returns one ReceiptEntity per
    ''' row, or an empty list when no DataSet comes back.
    ''' </summary>
    Public Overloads Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arrList As ArrayList = New ArrayList()
        SQLCommand = CommandText.ListByMonthYear
        Dim arrParValue As ArrayList = New ArrayList()
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
        Dim ds As DataSet = ReceiptDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptEntity = New ReceiptEntity(dr)
                arrList.Add(obj)
            Next
        End If

        Return arrList


    End Function


    ''' <summary>
    ''' Returns the unrenamed first table of GetAllByStatus, or a new empty DataTable when there is
    ''' no DataSet or no table.
    ''' </summary>
    Public Overloads Shared Function GetTableListActive() As DataTable
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAllByStatus
        Dim ds As DataSet = ReceiptDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            Else
                Return New DataTable
            End If


        End If
        Return New DataTable

    End Function
    ''' <summary>
    ''' Only the ID is set on the probe entity that GetItemByList reads. The first row wins, and
    ''' Nothing signals no match.
    ''' </summary>
    Public Overloads Shared Function GetItemByKey(ByVal ID As String) As ReceiptEntity
        obj = New ReceiptEntity()
        obj.ID = ID
        Dim ds As DataSet = ReceiptDataAccess.GetAction(CommandText.GetItemByList, obj)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New ReceiptEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' True when the IsExist command returns any row for the number, month, year and store. The
    ''' match rule is defined by that command.
    ''' </summary>
    Public Overloads Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        SQLCommand = CommandText.IsExist
        Dim arrParValue As ArrayList = New ArrayList
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.Number, Number))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
        Dim ds As DataSet = ReceiptDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Writes return 1 unconditionally and discard the DataSet, so the value says nothing about
    ''' rows affected. Data-access exceptions are not caught here.
    ''' </summary>
    Public Overloads Shared Function AddNew(ByVal obj As ReceiptEntity) As Integer
        SQLCommand = CommandText.AddNew
        ReceiptDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    Public Overloads Shared Function Update(ByVal obj As ReceiptEntity) As Integer
        SQLCommand = CommandText.Update
        ReceiptDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    ''' <summary>
    ''' The Save command, not this method, decides between insert and update.
    ''' </summary>
    Public Overloads Shared Function Save(ByVal obj As ReceiptEntity) As Integer
        SQLCommand = CommandText.Save
        ReceiptDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    Public Overloads Shared Function Delete(ByVal obj As ReceiptEntity) As Integer
        SQLCommand = CommandText.Delete
        ReceiptDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function

    ''' <summary>
    ''' The command receives an entity with only ID and Status set. Status is an Object and is
    ''' passed as given.
    ''' </summary>
    Public Overloads Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        SQLCommand = CommandText.UpdateStatus
        obj = New ReceiptEntity()
        obj.ID = ID
        obj.Status = Status
        ReceiptDataAccess.GetAction(CommandText.UpdateStatus, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Identical to UpdateStatus except that RootID is set instead of ID, so the command selects by
    ''' RootID.
    ''' </summary>
    Public Overloads Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        SQLCommand = CommandText.UpdateStatusByRoodID
        obj = New ReceiptEntity
        obj.RootID = rootID
        obj.Status = Status
        ReceiptDataAccess.GetAction(CommandText.UpdateStatusByRoodID, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Calls GetListHash, so each check reads the whole table and throws if the data holds a
    ''' repeated ID.
    ''' </summary>
    Public Overloads Shared Function isExist(ByVal ID As String) As Boolean

        Dim ht As Hashtable
        ht = GetListHash()
        If ht.ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Builds the next four-digit number for a month, year and store from the first cell that
    ''' GetNewNum returns.
    ''' </summary>
    Public Overloads Shared Function GetNewNumberReceipt(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim NewNumber As String = String.Empty
            SQLCommand = CommandText.GetNewNum
            Dim arrPar As ArrayList = New ArrayList
            arrPar.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
            arrPar.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
            arrPar.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
            Dim ds As DataSet = ReceiptDataAccess.GetActionByAr(SQLCommand, arrPar)
            Dim MaxNumber As String
            If ds Is Nothing Then
                Return String.Empty
            End If

            MaxNumber = String.Empty
            ' No rows means MaxNumber stays empty and the method returns "0001".
            If ds.Tables(0).Rows.Count = 0 Then
                MaxNumber = String.Empty
            Else
                MaxNumber = ds.Tables(0).Rows(0)(0).ToString
            End If

            ' Any value of four or more characters keeps its last four as the counter. For
            ' example, "0041" gives 42, then "00042", then "0042". "R-0099" gives "0099", then
            ' 100, then "000100", then "0100". "9999" becomes 10000 and wraps to "0000". Anything
            ' shorter, such as "041", restarts at "0001".
            If MaxNumber.Length >= 4 Then
                MaxNumber = Right(MaxNumber, 4)
                ' Non-numeric trailing characters make CInt throw, which is handled by the Catch
                ' below.
                MaxNumber = "000" & CStr(CInt(MaxNumber) + 1)
                MaxNumber = Right(MaxNumber, 4)
                NewNumber = MaxNumber
                Return NewNumber
            Else
                Return "0001"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try

    End Function
    ''' <summary>
    ''' Sends fromDate and toDate as parameters, and the command sets how the bounds apply. The
    ''' returned table is named with GetRes(5498), like GetListTable.
    ''' </summary>
    Public Overloads Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim table As DataTable = New DataTable
        SQLCommand = CommandText.ListInTimePeriod
        Dim arrParValue As ArrayList = New ArrayList()
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.FromDate, fromDate))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.ToDate, toDate))

        Dim ds As DataSet = ReceiptDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                table = ds.Tables(0)
                table.TableName = GetRes(5498)
                Return table
            End If

        End If
        Return table

    End Function
    ''' <summary>
    ''' Sends the current and replacement export IDs to the UpdateExportID command and returns 1
    ''' without reading the DataSet.
    ''' </summary>
    Public Overloads Shared Function UpdateExportID(ByVal exportID As String, ByVal newExportID As String) As Integer
        Dim table As DataTable = New DataTable
        SQLCommand = CommandText.UpdateExportID
        Dim arrParValue As ArrayList = New ArrayList()
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.ExportID, exportID))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.NewExportID, newExportID))

        Dim ds As DataSet = ReceiptDataAccess.GetActionByAr(SQLCommand, arrParValue)
        Return 1

    End Function
End Class
