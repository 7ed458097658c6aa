' Connects callers to IncomeVoucherDataAccess for income vouchers. Plain reads and writes go
' through GetAction with a voucher entity or Nothing. Month, year, date-range and store-based
' queries instead go through GetActionByAr with named SQL parameters. Results come from the first
' table of the returned DataSet. GetNewNumberIncomeVoucher turns the highest stored number for a
' period into the next four-digit voucher number, and IsExistNumber lets callers check a number
' against a month and year.
Imports EntityTier
Imports DataAccessTier
Imports System.Data.SqlClient
Public Class IncomeVoucherBus
    Private Shared objEntity As IncomeVoucherEntity
    Private Shared strAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim Lst As New ArrayList
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeVoucherEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim td As New DataTable
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_IncomeVoucher"
            Return td
        Else
            Return td
        End If
    End Function

    ''' <summary>
    ''' Hashtable.Add throws when two vouchers share an ID, so IDs must be unique in the result.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim has As New Hashtable
        strAction = "GetAllItem"
        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction("GetAllItem", Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeVoucherEntity(dr)
                has.Add(se.ID, se)
            Next
        End If
        Return has
    End Function

    ''' <summary>
    ''' Same mapping as GetListArr, but with the ListActive action, so the data-access layer decides
    ''' which vouchers count as active.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim Lst As New ArrayList
        strAction = "ListActive"
        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeVoucherEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer) As ArrayList
        Dim Lst As New ArrayList
        strAction = "ListByMonthYear"
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity("@Month", month))
        arrValue.Add(New SqlParamValueEntity("@Year", year))
        Dim ds As DataSet = IncomeVoucherDataAccess.GetActionByAr(strAction, arrValue)
        If Not ds Is Nothing Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim se As New IncomeVoucherEntity(dr)
                Lst.Add(se)
            Next
        End If
        Return Lst
    End Function

    ''' <summary>
    ''' Returns the first table directly under its original name. A new empty table is returned when
    ''' no data comes back.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        Dim Lst As New ArrayList
        strAction = "ListActive"
        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction(strAction, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If
    End Function
    ''' <summary>
    ''' Only the first returned row is used, and Nothing means no match.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As IncomeVoucherEntity
        objEntity = New IncomeVoucherEntity
        objEntity.ID = ID

        Dim ds As DataSet = IncomeVoucherDataAccess.GetAction("GetItemByKey", objEntity)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New IncomeVoucherEntity(ds.Tables(0).Rows(0))
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns True if the first table holds at least one row for this number in the given month
    ''' and year. Only the named parameters are sent, not the entity.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer) As Boolean
        strAction = "IsExistNumber"
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity("@Number", Number))
        arrValue.Add(New SqlParamValueEntity("@Month", month))
        arrValue.Add(New SqlParamValueEntity("@Year", year))
        objEntity = New IncomeVoucherEntity
        objEntity.Number = Number
        Dim ds As DataSet = IncomeVoucherDataAccess.GetActionByAr(strAction, arrValue)
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The data-access result is ignored, so 1 only means the call did not throw.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As IncomeVoucherEntity) As Integer
        strAction = "AddNew"
        IncomeVoucherDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Update(ByVal obj As IncomeVoucherEntity) As Integer
        strAction = "Update"
        IncomeVoucherDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Save(ByVal obj As IncomeVoucherEntity) As Integer
        strAction = "Save"
        IncomeVoucherDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    Public Shared Function Delete(ByVal obj As IncomeVoucherEntity) As Integer
        strAction = "Delete"
        IncomeVoucherDataAccess.GetAction(strAction, obj)
        Return 1
    End Function
    ''' <summary>
    ''' Builds a fresh entity holding only ID and Status, so the action receives no other voucher
    ''' fields.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        strAction = "UpdateStatus"
        objEntity = New IncomeVoucherEntity
        objEntity.ID = ID
        objEntity.Status = Status
        IncomeVoucherDataAccess.GetAction("UpdateStatus", objEntity)
        Return 1
    End Function
    Public Shared Function isExist(ByVal ID As String) As Boolean
        Dim hasLst As Hashtable = GetListHash()
        If hasLst.ContainsKey(ID) = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the next number as a four-character string, or an empty string when the call fails.
    ''' </summary>
    Public Shared Function GetNewNumberIncomeVoucher(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim numberFinal As String = String.Empty
            strAction = "GetNewNumberIncomeVoucher"
            Dim arrValue As New ArrayList
            arrValue.Add(New SqlParamValueEntity("@Month", month))
            arrValue.Add(New SqlParamValueEntity("@Year", year))
            arrValue.Add(New SqlParamValueEntity("@StoreID", storeID))
            Dim ds As DataSet = IncomeVoucherDataAccess.GetActionByAr(strAction, arrValue)
            ' No DataSet gives an empty string rather than "0001", so callers can tell a failed
            ' query from an empty period.
            If ds Is Nothing Then
                Return String.Empty
            End If
            Dim number9 As String = String.Empty
            ' With no rows, number9 stays empty. Its length is under four, so the method returns
            ' "0001".
            If ds.Tables(0).Rows.Count = 0 Then
                number9 = String.Empty
            Else
                number9 = ds.Tables(0).Rows(0)(0).ToString
            End If

            ' This takes the last four characters, adds 1 and keeps the last four again. For
            ' example, "00123" becomes "0123", then 124, then "000124" and "0124". "9999" becomes
            ' 10000, then "0000".
            If number9.Length >= 4 Then
                number9 = Right(number9, 4)
                number9 = "000" & (CInt(number9) + 1)
                number9 = Right(number9, 4)
                numberFinal = number9
                Return numberFinal
            Else
                ' Any stored value shorter than four characters, such as "12", also restarts the
                ' sequence at "0001".
                Return "0001"
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function
    Public Shared Function ListInTimePeriod(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Dim td As New DataTable
        strAction = "ListInTimePeriod"
        Dim arrValue As New ArrayList
        arrValue.Add(New SqlParamValueEntity("@FromDate", fromDate))
        arrValue.Add(New SqlParamValueEntity("@ToDate", toDate))

        Dim ds As DataSet = IncomeVoucherDataAccess.GetActionByAr(strAction, arrValue)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            td = ds.Tables(0)
            td.TableName = "Table_IncomeVoucher"
            Return td
        Else
            Return td
        End If
    End Function
End Class
