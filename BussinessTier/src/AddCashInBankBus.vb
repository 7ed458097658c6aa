' Gives the business-layer access to add-cash-in-bank records by routing shared calls to
' AddCashInBankDataAccess. Each function chooses a procedure name from sp_AddCashInBank. It sends
' either an AddCashInBankEntity through GetAction or SqlParamValueEntity pairs through
' GetActionByAr. Results come from the first table of the returned DataSet and are shaped into
' entity lists, a DataTable, an ID-keyed Hashtable or a yes/no answer. Add, update, save, delete
' and status calls discard what the data layer returns. GetNewNumberAddCashInBank builds the next
' four-digit number for a given month, year and store from the last number the database reports.
Imports EntityTier
Imports DataAccessTier
Public Class AddCashInBankBus
    ''' <summary>
    ''' Shared entity reused by GetItemByKey and UpdateStatus; each call replaces it with a new
    ''' instance holding just the ID, plus Status for UpdateStatus.
    ''' </summary>
    Private Shared _objEntity As AddCashInBankEntity
    ''' <summary>
    ''' Shared holder for the current procedure name; every method sets it first, so a value from an
    ''' earlier call is never what gets sent.
    ''' </summary>
    Private Shared sentence As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCashInBank.GetList
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sentence, Nothing)
        ' No DataSet means an empty list; otherwise the rows of table 0 are converted one by one
        ' into AddCashInBankEntity objects.
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashInBankEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        sentence = sp_AddCashInBank.GetList
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sentence, Nothing)
        ' Both a Nothing DataSet and one with zero tables fall through to the empty DataTable
        ' built at the top.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' Naming the table table_AddCashInBank gives callers a predictable name for binding or
            ' lookups.
            dt.TableName = table_AddCashInBank
            Return dt
        Else
            Return dt
        End If
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim h As New Hashtable
        sentence = sp_AddCashInBank.GetList
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sp_AddCashInBank.GetList, Nothing)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashInBankEntity(dr)
                ' Each entity is stored under its ID; a repeated ID in the result makes
                ' Hashtable.Add throw ArgumentException and the whole call fails.
                h.Add(el.ID, el)
            Next
        End If
        Return h
    End Function

    Public Shared Function GetArrListActive() As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCashInBank.GetListActive
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sentence, Nothing)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashInBankEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function

    ''' <summary>
    ''' The three filters travel as named parameters through GetActionByAr, and each returned row
    ''' becomes one entity, as in GetListArr.
    ''' </summary>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCashInBank.ListByMonthYear
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_month, month))
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_year, year))
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_UserID, userID))
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetActionByAr(sentence, arrValue)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashInBankEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function

    ''' <summary>
    ''' Returns table 0 as the data layer named it, without the rename that GetListTable applies.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim lst As New ArrayList
        sentence = sp_AddCashInBank.GetListActive
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sentence, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    Public Shared Function GetItemByKey(ByVal ID As String) As AddCashInBankEntity
        _objEntity = New AddCashInBankEntity
        _objEntity.ID = ID
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetAction(sp_AddCashInBank.GetItemByKey, _objEntity)
        ' The first row becomes the returned entity and any further rows are ignored; when nothing
        ' matches, the result is Nothing.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AddCashInBankEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        sentence = sp_AddCashInBank.Is_Exist_Number
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_number, Number))
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_month, month))
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_year, year))
        arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_StoreID, storeID))
        Dim ds As DataSet
        ds = AddCashInBankDataAccess.GetActionByAr(sentence, arrValue)
        ' The answer depends only on whether any row comes back for the number, month, year and
        ' store combination.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Always returns 1 when GetAction returns; nothing from the resulting DataSet is checked.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As AddCashInBankEntity) As Integer
        sentence = sp_AddCashInBank.AddNew
        AddCashInBankDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As AddCashInBankEntity) As Integer
        sentence = sp_AddCashInBank.Update
        AddCashInBankDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As AddCashInBankEntity) As Integer
        sentence = sp_AddCashInBank.Save
        AddCashInBankDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As AddCashInBankEntity) As Integer
        sentence = sp_AddCashInBank.Delete
        AddCashInBankDataAccess.GetAction(sentence, obj)
        Return 1
    End Function
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        sentence = sp_AddCashInBank.UpdateStatus
        _objEntity = New AddCashInBankEntity
        _objEntity.ID = ID
        _objEntity.Status = Status
        ' The procedure receives an entity with only ID and Status assigned.
        AddCashInBankDataAccess.GetAction(sp_AddCashInBank.UpdateStatus, _objEntity)
        Return 1
    End Function
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Builds the complete ID-keyed table with GetListHash on every call and then tests whether
        ' the key is present.
        Dim h As Hashtable = AddCashInBankBus.GetListHash
        If h.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function GetNewNumberAddCashInBank(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim NewNumber As String = String.Empty
            sentence = sp_AddCashInBank.GetNewNumber
            Dim arrValue As New ArrayList
            arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_month, month))
            arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_year, year))
            arrValue.Add(New SqlParamValueEntity(key_AddCashInBank_StoreID, storeID))
            Dim ds As DataSet
            ds = AddCashInBankDataAccess.GetActionByAr(sentence, arrValue)
            ' Returns an empty string when the data layer gives no DataSet, unlike the 0001 used
            ' when no previous number is found.
            If ds Is Nothing Then Return String.Empty

            NewNumber = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                NewNumber = String.Empty
            Else
                NewNumber = ds.Tables(0).Rows(0).Item(0).ToString
            End If
            ' The empty string left by an empty result, or any value under seven characters,
            ' restarts numbering at 0001.
            If NewNumber.Length >= 7 Then
                ' Keeps the last four characters, adds one, prefixes 000 and keeps four again. For
                ' example, XYZ1999 gives 1999, then 2000, then 0002000, then 2000.
                NewNumber = Right(NewNumber, 4)
                NewNumber = "000" & CType(CInt(NewNumber) + 1, String)
                NewNumber = Right(NewNumber, 4)
                NewNumber = NewNumber
                Return NewNumber
            Else

                Return "0001"
            End If
        Catch ex As Exception
            ' Any failure, such as CInt on a non-numeric tail, shows the exception text in a
            ' message box and returns an empty string.
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dtb As New DataTable
        sentence = sp_AddCashInBank.ListInTimePeriod

        Dim arValue As New ArrayList
        arValue.Add(New SqlParamValueEntity(key_AddCashInBank_FromDate, fromDate))
        arValue.Add(New SqlParamValueEntity(key_AddCashInBank_ToDate, toDate))
        Dim ds As DataSet = AddCashInBankDataAccess.GetActionByAr(sentence, arValue)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dtb = ds.Tables(0)
            ' The period's rows are returned under the name table_AddCashInBank; without a table,
            ' the new empty DataTable is returned.
            dtb.TableName = table_AddCashInBank
            Return dtb
        Else
            Return dtb
        End If
    End Function
End Class
