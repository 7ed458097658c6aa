' Gives callers expenses from ExpenseDataAccess as ExpenseEntity lists, an ID-keyed Hashtable or a
' DataTable. Each method first stores an SqlMapping action name in the shared cmdAction field. It
' then calls GetAction with that name and either a criteria ExpenseEntity holding one field or
' Nothing. Only the first returned table is read, one entity per row, and a Nothing DataSet yields
' an empty result.
Imports EntityTier
Imports DataAccessTier

Public Class ExpenseBus
    ' Khai báo BO
    Private Shared objBot As ExpenseEntity
    ''' <summary>
    ''' Shared with objBot by every caller; each method reassigns both before reading them.
    ''' </summary>
    Private Shared cmdAction As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        Dim arr As New ArrayList()

        cmdAction = SqlMapping.GET_LIST
        Dim dtsou As DataSet = ExpenseDataAccess.GetAction(cmdAction, Nothing)

        If Not dtsou Is Nothing Then

            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                Dim currObj As New ExpenseEntity(rowsou)
                arr.Add(currObj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Returns the DataSet's first table itself, renamed to COMMON_TABLENAME_EXPENSE, or a new
    ''' empty table when there is none.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = ExpenseDataAccess.GetAction(cmdAction, Nothing)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = SqlMapping.COMMON_TABLENAME_EXPENSE
            Return dt
        Else
            Return dt
        End If
    End Function

    ''' <summary>
    ''' A repeated or Nothing expense ID makes Hashtable.Add throw, which makes this method and
    ''' isExist fail.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable
        Dim hashRes As New Hashtable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = ExpenseDataAccess.GetAction(SqlMapping.GET_LIST, Nothing)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                ' tạo đối tượng
                Dim currObj As New ExpenseEntity(rowsou)
                'add vào danh sách
                hashRes.Add(currObj.ID, currObj)
            Next
        End If
        Return hashRes
    End Function

    ''' <summary>
    ''' Returns the first row matched by EXPENSE_GET_BY_KEY for an entity carrying only ID, or
    ''' Nothing when no row comes back.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As ExpenseEntity

        objBot = New ExpenseEntity
        objBot.ID = ID

        ' Lấy dữ liệu ra tập
        Dim ds As DataSet = ExpenseDataAccess.GetAction(SqlMapping.EXPENSE_GET_BY_KEY, objBot)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New ExpenseEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Always 1; the DataSet is discarded, so only an exception reports failure. The other write
    ''' methods share this rule.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As ExpenseEntity) As Integer
        cmdAction = SqlMapping.ADD_NEW
        ExpenseDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As ExpenseEntity) As Integer
        cmdAction = SqlMapping.UPDATE_DATA
        ExpenseDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As ExpenseEntity) As Integer
        cmdAction = SqlMapping.SAVE_DATA
        ExpenseDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As ExpenseEntity) As Integer
        cmdAction = SqlMapping.DELETE_DATA
        ExpenseDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Reloads every expense through GetListHash on each call; a Nothing ID makes ContainsKey
    ''' throw.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_ID
        objBot = New ExpenseEntity
        objBot.ID = ID

        Dim ds As DataSet = ExpenseDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New ExpenseEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList

        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_NAME
        objBot = New ExpenseEntity
        objBot.Name = name
        Dim ds As DataSet = ExpenseDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New ExpenseEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr

    End Function

End Class
