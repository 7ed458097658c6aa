' Reads and writes receipt-bank records through ReceiptBankDataAccess. Each shared method picks a
' CommandText value and sends either a ReceiptBankEntity or an ArrayList of SqlParamValueEntity
' parameters to GetAction or GetActionByAr. It then turns the returned DataSet into an ArrayList,
' a Hashtable keyed by ID, a DataTable, a single entity, a Boolean or a four-digit number string.
' When no DataSet comes back, the reads give an empty list, an empty table, Nothing, False or an
' empty string instead of raising. The shared SQLCommand and obj fields are overwritten at the
' start of each method that uses them, so no call order is needed, but concurrent calls share
' them.
Imports EntityTier
Imports DataAccessTier
Public Class ReceiptBankBus


    ''' <summary>
    ''' Scratch entity that GetItemByKey, IsExistNumber, UpdateStatus and UpdateStatusByRootID fill
    ''' before a call. Loop locals and parameters that are also named obj shadow it inside their own
    ''' methods.
    ''' </summary>
    Private Shared obj As ReceiptBankEntity

    ''' <summary>
    ''' Holds the command chosen by the most recent call. Each method assigns it right before
    ''' calling the data access, and nothing reads it between calls.
    ''' </summary>
    Private Shared SQLCommand As String = String.Empty

    ''' <summary>
    ''' Runs GetAll with no parameter entity and wraps each row of the first table in a
    ''' ReceiptBankEntity, keeping the row order the data access returns.
    ''' </summary>
    Public Overloads Shared Function GetListArr() As ArrayList
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            ' Tables(0) is read without checking Tables.Count, so this relies on any non-Nothing
            ' DataSet holding at least one table.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptBankEntity = New ReceiptBankEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list
    End Function
    ''' <summary>
    ''' Returns the GetAll table itself, with its TableName set from GetRes(5917). If there is no
    ''' DataSet or no table, a new empty DataTable comes back, never Nothing.
    ''' </summary>
    Public Overloads Shared Function GetListTable() As DataTable
        Dim table As DataTable = New DataTable
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                table = ds.Tables(0)
                table.TableName = GetRes(5917)
                Return table
            End If

        End If
        Return table
    End Function
    ''' <summary>
    ''' Keys every entity by its ID. Hashtable.Add throws ArgumentException on a repeated key, so
    ''' two rows sharing an ID make the whole call fail instead of keeping one of them.
    ''' </summary>
    Public Overloads Shared Function GetListHash() As Hashtable
        Dim ht As Hashtable = New Hashtable()
        SQLCommand = CommandText.GetAll
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(CommandText.GetAll, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptBankEntity = New ReceiptBankEntity(dr)
                ht.Add(obj.ID, obj)
            Next
        End If

        Return ht
    End Function

    ''' <summary>
    ''' Same shape as GetListArr but runs GetAllByStatus. Which status counts as active is decided
    ''' by that command, not here.
    ''' </summary>
    Public Overloads Shared Function GetArrListActive() As ArrayList
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAllByStatus
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(SQLCommand, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptBankEntity = New ReceiptBankEntity(dr)
                list.Add(obj)
            Next
        End If

        Return list

    End Function
    ''' <summary>
    ''' Month, year and user go to GetActionByAr in that order, each paired with its ColumnNames
    ''' entry. Every returned row becomes a ReceiptBankEntity.
    ''' </summary>
    Public Overloads Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arrList As ArrayList = New ArrayList()
        SQLCommand = CommandText.ListByMonthYear
        Dim arrParValue As ArrayList = New ArrayList()
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.UserID, userID))
        Dim ds As DataSet = ReceiptBankDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim obj As ReceiptBankEntity = New ReceiptBankEntity(dr)
                arrList.Add(obj)
            Next
        End If

        Return arrList


    End Function


    ''' <summary>
    ''' Unlike GetListTable, the first table is returned without renaming. Both the no-DataSet case
    ''' and the no-table case give a new empty DataTable.
    ''' </summary>
    Public Overloads Shared Function GetTableListActive() As DataTable
        Dim list As ArrayList = New ArrayList()
        SQLCommand = CommandText.GetAllByStatus
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(SQLCommand, Nothing)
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
    ''' Sends a probe entity that carries only the ID as the parameter source for GetItemByList.
    ''' Only the first returned row is used, and Nothing means no match.
    ''' </summary>
    Public Overloads Shared Function GetItemByKey(ByVal ID As String) As ReceiptBankEntity
        obj = New ReceiptBankEntity()
        obj.ID = ID
        Dim ds As DataSet = ReceiptBankDataAccess.GetAction(CommandText.GetItemByList, obj)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New ReceiptBankEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Returns True as soon as the IsExist command yields at least one row for these four
    ''' parameters. The matching rule itself lives in that command.
    ''' </summary>
    Public Overloads Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        SQLCommand = CommandText.IsExist
        Dim arrParValue As ArrayList = New ArrayList
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.Number, Number))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
        obj = New ReceiptBankEntity()
        obj.Number = Number
        Dim ds As DataSet = ReceiptBankDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' This write and every other write here return 1 whatever GetAction did, and the DataSet it
    ''' returns is ignored. Exceptions from the data access propagate to the caller.
    ''' </summary>
    Public Overloads Shared Function AddNew(ByVal obj As ReceiptBankEntity) As Integer
        SQLCommand = CommandText.AddNew
        ReceiptBankDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    Public Overloads Shared Function Update(ByVal obj As ReceiptBankEntity) As Integer
        SQLCommand = CommandText.Update
        ReceiptBankDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Whether Save inserts or updates is decided by the Save command, not here.
    ''' </summary>
    Public Overloads Shared Function Save(ByVal obj As ReceiptBankEntity) As Integer
        SQLCommand = CommandText.Save
        ReceiptBankDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function
    Public Overloads Shared Function Delete(ByVal obj As ReceiptBankEntity) As Integer
        SQLCommand = CommandText.Delete
        ReceiptBankDataAccess.GetAction(SQLCommand, obj)
        Return 1
    End Function



    ''' <summary>
    ''' The entity carries only ID and Status, so the UpdateStatus command can rely on those two
    ''' properties alone. Status is passed through untyped.
    ''' </summary>
    Public Overloads Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        SQLCommand = CommandText.UpdateStatus
        obj = New ReceiptBankEntity()
        obj.ID = ID
        obj.Status = Status
        ReceiptBankDataAccess.GetAction(CommandText.UpdateStatus, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Works like UpdateStatus, but the entity carries RootID instead of ID, so the command matches
    ''' on RootID.
    ''' </summary>
    Public Overloads Shared Function UpdateStatusByRootID(ByVal rootID As String, ByVal Status As Object) As Integer
        SQLCommand = CommandText.UpdateStatusByRoodID
        obj = New ReceiptBankEntity
        obj.RootID = rootID
        obj.Status = Status
        ReceiptBankDataAccess.GetAction(CommandText.UpdateStatusByRoodID, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Sends the old and new export IDs as parameters. The returned DataSet is not read.
    ''' </summary>
    Public Overloads Shared Function UpdateExportID(ByVal exportID As String, ByVal newExportID As String) As Integer
        SQLCommand = CommandText.UpdateExportID
        Dim arrParValue As ArrayList = New ArrayList
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.ExportID, exportID))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.NewExportID, newExportID))
        Dim ds As DataSet = ReceiptBankDataAccess.GetActionByAr(SQLCommand, arrParValue)
        Return 1

    End Function
    ''' <summary>
    ''' Loads every record through GetListHash before checking the key. Each call therefore costs a
    ''' full GetAll read, and a repeated ID in the data makes it throw rather than answer.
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
    ''' Derives the next four-digit sequence number for a month, year and store from the first cell
    ''' of the GetNewNum result.
    ''' </summary>
    Public Overloads Shared Function GetNewNumberReceiptBank(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim NewNumber As String = String.Empty
            SQLCommand = CommandText.GetNewNum
            Dim arrPar As ArrayList = New ArrayList
            arrPar.Add(New SqlParamValueEntity(ColumnNames.MonthID, month))
            arrPar.Add(New SqlParamValueEntity(ColumnNames.YearID, year))
            arrPar.Add(New SqlParamValueEntity(ColumnNames.StoreID, storeID))
            Dim ds As DataSet = ReceiptBankDataAccess.GetActionByAr(SQLCommand, arrPar)
            Dim MaxNumber As String
            If ds Is Nothing Then
                Return String.Empty
            End If

            MaxNumber = String.Empty
            ' When there are no rows, MaxNumber stays empty and falls into the "0001" branch
            ' below.
            If ds.Tables(0).Rows.Count = 0 Then
                MaxNumber = String.Empty
            Else
                MaxNumber = ds.Tables(0).Rows(0)(0).ToString
            End If

            ' Values of seven or more characters keep their last four as the counter. For example,
            ' "ABC0041" gives "0041", then 41+1=42, then "00042", then "0042". "XYZ9999" gives
            ' 10000, then "00010000", which wraps to "0000". Shorter values, including the empty
            ' string, restart at "0001".
            If MaxNumber.Length >= 7 Then
                MaxNumber = Right(MaxNumber, 4)
                ' CInt throws when the last four characters are not numeric. The exception lands
                ' in the Catch below.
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
    ''' Both dates go as FromDate and ToDate parameters, and whether the range is inclusive is up to
    ''' the command. The result gets the same table name as GetListTable.
    ''' </summary>
    Public Overloads Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim table As DataTable = New DataTable
        SQLCommand = CommandText.ListInTimePeriod
        Dim arrParValue As ArrayList = New ArrayList()
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.FromDate, fromDate))
        arrParValue.Add(New SqlParamValueEntity(ColumnNames.ToDate, toDate))

        Dim ds As DataSet = ReceiptBankDataAccess.GetActionByAr(SQLCommand, arrParValue)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                table = ds.Tables(0)
                table.TableName = GetRes(5917)
                Return table
            End If

        End If
        Return table

    End Function
End Class
