' Gives static access to employee debit records through AddDebitEmployeeDataAccess. Every call
' sets a MyConst action key, sends it with an AddDebitEmployeeEntity or an ArrayList of
' SqlParamValueEntity pairs, and converts the first table of the result into collections, a table,
' one entity, a flag or a new sequence number. Write calls return 1 without checking what came
' back. The shared sqlString and entity fields are overwritten on each call, so they keep only the
' last call's values.
Imports EntityTier
Imports DataAccessTier
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class AddDebitEmployeeBus
    ''' <summary>
    ''' Receives the action key at the start of each method; GetListHash, GetItemByKey and
    ''' UpdateStatus still pass the constant directly, so this value is not what they send.
    ''' </summary>
    Private Shared sqlString As String = String.Empty
    'Tao object cho van de bao mat code
    Private Shared objAddDebitEmployeeEntity As AddDebitEmployeeEntity

    ''' <summary>
    ''' Maps each row of the first GET_ACTION table to an AddDebitEmployeeEntity in row order; an
    ''' empty list comes back when the DataSet is Nothing.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList
        'Khai bao bien arr 
        Dim arr As New ArrayList
        sqlString = MyConst.GET_ACTION
        Dim ds As DataSet

        ds = AddDebitEmployeeDataAccess.GetAction(sqlString, Nothing)

        If Not (ds Is Nothing) Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New AddDebitEmployeeEntity(row)
                arr.Add(obj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Hands back the first GET_ACTION table named ADDDEBITEMPLOYEE_TABLE, so callers can find it
    ''' by that name; without any table the result is a fresh, empty DataTable.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dtb As New DataTable()
        sqlString = MyConst.GET_ACTION
        Dim ds As DataSet = AddDebitEmployeeDataAccess.GetAction(sqlString, Nothing)
        'Tu lay table trong dataset tra ve danh sach can
        If (Not ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dtb = ds.Tables(0)
            dtb.TableName = ConstAddDebitEmployee.ADDDEBITEMPLOYEE_TABLE
            Return dtb
        End If
        Return dtb
    End Function

    ''' <summary>
    ''' Indexes entities by ID; because Hashtable.Add rejects a repeated key with ArgumentException,
    ''' a duplicate ID in the rows makes this method and isExist fail.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hs As New Hashtable
        sqlString = MyConst.GET_ACTION
        'Dis dung thi query lay danh sach tu AddDebitEmployeeDataAccess 
        Dim ds As DataSet = AddDebitEmployeeDataAccess.GetAction(MyConst.GET_ACTION, Nothing)
        If Not (ds Is Nothing) Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New AddDebitEmployeeEntity(row)
                hs.Add(obj.ID, obj)
            Next
        End If
        Return hs
    End Function
    ''' <summary>
    ''' Uses the GET_LIST_STATUS query, otherwise the same mapping as GetListArr.
    ''' </summary>
    Public Shared Function GetArrListActive() As ArrayList
        Dim arr As New ArrayList
        sqlString = MyConst.GET_LIST_STATUS
        Dim ds As DataSet

        ds = AddDebitEmployeeDataAccess.GetAction(sqlString, Nothing)

        If Not (ds Is Nothing) Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New AddDebitEmployeeEntity(row)
                arr.Add(obj)
            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' The three values travel as name/value pairs keyed by the ConstAddDebitEmployee column names;
    ''' each returned row becomes one entity.
    ''' </summary>
    Public Shared Function ListByMonthYear(ByVal month As Integer, ByVal year As Integer, ByVal userID As String) As ArrayList
        Dim arr As New ArrayList
        sqlString = MyConst.LIST_BY_MONTH_YEAR
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_MONTH, month))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_YEAR, year))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_USERID, userID))
        Dim ds As DataSet

        ds = AddDebitEmployeeDataAccess.GetActionByAr(sqlString, ar)

        If Not (ds Is Nothing) Then
            For Each row As DataRow In ds.Tables(0).Rows
                Dim obj As New AddDebitEmployeeEntity(row)
                arr.Add(obj)
            Next
        End If
        Return arr
    End Function
    ''' <summary>
    ''' Unlike GetListTable, the table keeps whatever name the data layer gave it.
    ''' </summary>
    Public Shared Function GetTableListActive() As DataTable
        'Khai bao bien arr 
        Dim arr As New ArrayList
        sqlString = MyConst.GET_LIST_STATUS
        Dim ds As DataSet

        ds = AddDebitEmployeeDataAccess.GetAction(sqlString, Nothing)

        If (Not ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

    ''' <summary>
    ''' Only the ID is filled in before the lookup, and the shared field receives this probe; the
    ''' result is a new entity from row 0, or Nothing when no row matches.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As AddDebitEmployeeEntity
        objAddDebitEmployeeEntity = New AddDebitEmployeeEntity
        objAddDebitEmployeeEntity.ID = ID
        Dim ds As DataSet = AddDebitEmployeeDataAccess.GetAction(MyConst.GET_ITEM_BY_KEY, objAddDebitEmployeeEntity)
        If (Not ds Is Nothing) AndAlso (ds.Tables(0).Rows.Count > 0) Then
            Return New AddDebitEmployeeEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Any returned row means the number is already used for that month, year and store.
    ''' </summary>
    Public Shared Function IsExistNumber(ByVal Number As String, ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As Boolean
        sqlString = MyConst.ExistNumber
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_NUMBER, Number))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_MONTH, month))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_YEAR, year))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_STOREID, storeID))
        Dim ds As DataSet = AddDebitEmployeeDataAccess.GetActionByAr(sqlString, ar)
        If ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' ADD_NEW, UPDATE, SAVE and DELETE each forward the caller's entity as it is and report 1
    ''' whatever GetAction returns.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As AddDebitEmployeeEntity) As Integer
        sqlString = MyConst.ADD_NEW
        AddDebitEmployeeDataAccess.GetAction(sqlString, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As AddDebitEmployeeEntity) As Integer
        sqlString = MyConst.UPDATE
        AddDebitEmployeeDataAccess.GetAction(sqlString, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As AddDebitEmployeeEntity) As Integer
        sqlString = MyConst.SAVE
        AddDebitEmployeeDataAccess.GetAction(sqlString, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As AddDebitEmployeeEntity) As Integer
        sqlString = MyConst.DELETE
        AddDebitEmployeeDataAccess.GetAction(sqlString, obj)
        Return 1
    End Function

    ''' <summary>
    ''' The shared entity is rebuilt with just ID and Status before UPDATE_STATUS runs, so no
    ''' earlier field values reach the call.
    ''' </summary>
    Public Shared Function UpdateStatus(ByVal ID As String, ByVal Status As Object) As Integer
        sqlString = MyConst.UPDATE_STATUS
        objAddDebitEmployeeEntity = New AddDebitEmployeeEntity
        objAddDebitEmployeeEntity.ID = ID
        objAddDebitEmployeeEntity.Status = Status
        AddDebitEmployeeDataAccess.GetAction(MyConst.UPDATE_STATUS, objAddDebitEmployeeEntity)
        Return 1
    End Function

    ''' <summary>
    ''' Fetches and hashes every record on each call just to test one key.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash.ContainsKey(ID) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the latest number from the first cell of GET_NEW_NUMBER and adds one to its final 4
    ''' characters, for example "X2300017" becomes "0018". An empty or short value gives "0001"; a
    ''' Nothing DataSet or any exception gives an empty string, the latter after a message box.
    ''' </summary>
    Public Shared Function GetNewNumberAddDebitEmployee(ByVal month As Integer, ByVal year As Integer, ByVal storeID As String) As String
        Try
            Dim strNumber As String = String.Empty
            Dim value As String
            sqlString = MyConst.GET_NEW_NUMBER
            Dim ar As New ArrayList
            ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_MONTH, month))
            ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_YEAR, year))
            ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_STOREID, storeID))
            Dim ds As DataSet = AddDebitEmployeeDataAccess.GetActionByAr(sqlString, ar)
            If ds Is Nothing Then
                Return String.Empty
            Else
                value = String.Empty
                If ds.Tables(0).Rows.Count = 0 Then
                    value = String.Empty
                Else
                    value = ds.Tables(0).Rows(0).Item(0).ToString
                End If
                ' Values shorter than 7 characters, including the no-row case, fall back to
                ' 0001.
                If (value.Length >= 7) Then
                    value = Strings.Right(value, 4)
                    ' The sum is zero-padded, so 0042 becomes "0043". CInt throws into the Catch
                    ' when those 4 characters are not numeric.
                    value = "000" & (CInt(value) + 1)
                    ' Trimming to 4 characters means 9999 rolls over to "0000".
                    value = Strings.Right(value, 4)
                    strNumber = value
                    Return strNumber
                Else
                    Return "0001"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Filters by the two dates through GetActionByAr and names the resulting table
    ''' ADDDEBITEMPLOYEE_TABLE; an empty DataTable comes back when nothing is returned.
    ''' </summary>
    Public Shared Function ListInTimePeriod(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        'Khai bao bien arr 
        Dim dtb As New DataTable
        sqlString = MyConst.LIST_IN_TIME_PERIOD
        Dim ar As New ArrayList
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_FROM_DATE, fromDate))
        ar.Add(New SqlParamValueEntity(ConstAddDebitEmployee.COL_TO_DATE, toDate))
        Dim ds As DataSet = AddDebitEmployeeDataAccess.GetActionByAr(sqlString, ar)

        If (Not ds Is Nothing) AndAlso (ds.Tables.Count > 0) Then
            dtb = ds.Tables(0)
            dtb.TableName = ConstAddDebitEmployee.ADDDEBITEMPLOYEE_TABLE
            Return dtb
        End If

        Return dtb
    End Function

End Class
