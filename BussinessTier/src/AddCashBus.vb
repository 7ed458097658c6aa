' Wraps AddCashDataAccess with shared functions for add-cash records. Each function picks a
' stored-procedure name from sp_AddCash and passes either an AddCashEntity to GetAction or an
' ArrayList of SqlParamValueEntity name/value pairs to GetActionByAr. It then turns the returned
' DataSet into entities, a DataTable, a Hashtable or a Boolean. Reads only ever look at the first
' table of the DataSet, and write methods ignore the data-access result. GetNewNumberAddCash works
' out the next four-digit number from the value the database returns for a month, year and store.
Imports EntityTier
Imports DataAccessTier
Public Class AddCashBus
    ''' <summary>
    ''' Shared scratch entity that GetItemByKey and UpdateStatus overwrite on each call; only the
    ''' fields those methods set are filled before it goes to the data-access layer.
    ''' </summary>
    Private Shared _objEntity As AddCashEntity
    ''' <summary>
    ''' Holds the stored-procedure name most recently chosen by any method here; because it is
    ''' shared, each method assigns it again before use.
    ''' </summary>
    Private Shared sentence As String = String.Empty
    Public Shared Function GetListArr() As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCash.GetList
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sentence, Nothing)
        ' When the data layer returns Nothing, the empty list comes back; otherwise each row of
        ' the first table becomes one AddCashEntity, in row order.
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        sentence = sp_AddCash.GetList
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sentence, Nothing)
        ' Tables.Count is checked so that a DataSet with no tables yields the fresh empty
        ' DataTable instead of an index error.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            ' The result is renamed to the table_AddCash constant, so callers see a fixed table
            ' name whatever the data layer called it.
            dt.TableName = table_AddCash
            Return dt
        Else
            Return dt
        End If
    End Function
    Public Shared Function GetListHash() As Hashtable
        Dim h As New Hashtable
        sentence = sp_AddCash.GetList
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sp_AddCash.GetList, Nothing)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashEntity(dr)
                ' Keys are entity IDs, and Hashtable.Add throws ArgumentException when a key
                ' repeats, so this relies on the procedure returning each ID at most once.
                h.Add(el.ID, el)
            Next
        End If
        Return h
    End Function

    Public Shared Function GetArrListActive() As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCash.GetListActive
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sentence, Nothing)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function

    ''' <summary>
    ''' Month, year and user ID go to the procedure as named parameters through GetActionByAr; rows
    ''' are mapped to entities the same way as in GetListArr.
    ''' </summary>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim lst As New ArrayList
        sentence = sp_AddCash.ListByMonthYear
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity(key_AddCash_month, month))
        arrValue.Add(New SqlParamValueEntity(key_AddCash_year, year))
        arrValue.Add(New SqlParamValueEntity(key_AddCash_UserID, userID))
        Dim ds As DataSet
        ds = AddCashDataAccess.GetActionByAr(sentence, arrValue)
        If Not ds Is Nothing Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                Dim el As New AddCashEntity(dr)
                lst.Add(el)
            Next
        End If
        Return lst
    End Function

    ''' <summary>
    ''' Unlike GetListTable, this keeps whatever table name the data layer gave the result.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim lst As New ArrayList
        sentence = sp_AddCash.GetListActive
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sentence, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    Public Shared Function GetItemByKey(ByVal ID As String) As AddCashEntity
        _objEntity = New AddCashEntity
        _objEntity.ID = ID
        Dim ds As DataSet
        ds = AddCashDataAccess.GetAction(sp_AddCash.GetItemByKey, _objEntity)
        ' Only the first returned row is used; no rows or no DataSet gives Nothing, so callers
        ' must check for it.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New AddCashEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        sentence = sp_AddCash.Is_Exist_Number
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity(key_AddCash_number, Number))
        arrValue.Add(New SqlParamValueEntity(key_AddCash_month, month))
        arrValue.Add(New SqlParamValueEntity(key_AddCash_year, year))
        arrValue.Add(New SqlParamValueEntity(key_AddCash_StoreID, storeID))
        Dim ds As DataSet
        ds = AddCashDataAccess.GetActionByAr(sentence, arrValue)
        ' Any returned row counts as a match, and its contents are never read.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns 1 once GetAction comes back; the DataSet it returns is ignored, so the value carries
    ''' no row count or success flag.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As AddCashEntity) As Integer
        sentence = sp_AddCash.AddNew
        AddCashDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As AddCashEntity) As Integer
        sentence = sp_AddCash.Update
        AddCashDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As AddCashEntity) As Integer
        sentence = sp_AddCash.Save
        AddCashDataAccess.GetAction(sentence, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As AddCashEntity) As Integer
        sentence = sp_AddCash.Delete
        AddCashDataAccess.GetAction(sentence, obj)
        Return 1
    End Function
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        sentence = sp_AddCash.UpdateStatus
        _objEntity = New AddCashEntity
        _objEntity.ID = ID
        _objEntity.Status = Status
        ' Only ID and Status are set on the fresh entity, so those are the only values this call
        ' supplies to the procedure.
        AddCashDataAccess.GetAction(sp_AddCash.UpdateStatus, _objEntity)
        Return 1
    End Function
    Public Shared Function isExist(ByVal ID As String) As Boolean
        ' Each call runs the full GetList query through GetListHash and then tests the key.
        Dim h As Hashtable = AddCashBus.GetListHash
        If h.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function GetNewNumberAddCash(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim NewNumber As String = String.Empty
            sentence = sp_AddCash.GetNewNumber
            Dim arrValue As New ArrayList
            arrValue.Add(New SqlParamValueEntity(key_AddCash_month, month))
            arrValue.Add(New SqlParamValueEntity(key_AddCash_year, year))
            arrValue.Add(New SqlParamValueEntity(key_AddCash_StoreID, storeID))
            Dim ds As DataSet
            ds = AddCashDataAccess.GetActionByAr(sentence, arrValue)
            ' A missing DataSet yields an empty string, which differs from the 0001 returned when
            ' no earlier number exists.
            If ds Is Nothing Then Return String.Empty

            NewNumber = String.Empty
            If ds.Tables(0).Rows.Count = 0 Then
                NewNumber = String.Empty
            Else
                NewNumber = ds.Tables(0).Rows(0).Item(0).ToString
            End If
            ' Values shorter than seven characters restart the sequence at 0001; this includes the
            ' empty string produced when no rows come back.
            If NewNumber.Length >= 7 Then
                ' The last four characters act as a counter: they are incremented, prefixed with
                ' 000 and cut back to four. For example, ABC0041 gives 0041, then 42, then 00042,
                ' then 0042.
                NewNumber = Right(NewNumber, 4)
                NewNumber = "000" & CType(CInt(NewNumber) + 1, String)
                NewNumber = Right(NewNumber, 4)
                NewNumber = NewNumber
                Return NewNumber
            Else

                Return "0001"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function

    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim dtb As New DataTable
        sentence = sp_AddCash.ListInTimePeriod

        Dim arValue As New ArrayList
        arValue.Add(New SqlParamValueEntity(key_AddCash_FromDate, fromDate))
        arValue.Add(New SqlParamValueEntity(key_AddCash_ToDate, toDate))
        Dim ds As DataSet = AddCashDataAccess.GetActionByAr(sentence, arValue)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dtb = ds.Tables(0)
            ' The dates are passed as FromDate and ToDate parameters. A returned table is renamed
            ' to table_AddCash; otherwise the empty DataTable created above is returned.
            dtb.TableName = table_AddCash
            Return dtb
        Else
            Return dtb
        End If
    End Function
End Class
