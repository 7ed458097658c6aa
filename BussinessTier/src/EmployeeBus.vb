' Gives callers employees from EmployeeDataAccess as ArrayLists of EmployeeEntity, an ID-keyed
' Hashtable, or raw DataTables. Every method writes an SqlMapping action name into the shared
' cmdAction field. It passes that name to GetAction, together with an EmployeeEntity whose single
' filled field is the criteria, or Nothing for whole-list actions. Results come only from the
' first table of the DataSet, one entity per row, and a Nothing DataSet turns into an empty
' result.
Imports EntityTier
Imports DataAccessTier

Public Class EmployeeBus

    ' Khai báo BO
    Private Shared objBot As EmployeeEntity
    ''' <summary>
    ''' Shared with objBot across all callers; every method overwrites both before use, so neither
    ''' keeps meaning between calls.
    ''' </summary>
    Private Shared cmdAction As String = String.Empty

    ''' <summary>
    ''' Returns all employees from GET_LIST; a Nothing DataSet gives an empty list, while a DataSet
    ''' with no tables would fail at Tables(0).
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.GET_LIST
        Dim dtsou As DataSet = EmployeeDataAccess.GetAction(cmdAction, Nothing)

        If Not dtsou Is Nothing Then

            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                ' tạo đối tượng
                Dim currObj As New EmployeeEntity(rowsou)
                'add vào danh sách
                arr.Add(currObj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Hands back the DataSet's own first table renamed to EMPLOYEE_TABLENAME, so the rename is
    ''' visible through the DataSet as well. Otherwise it returns a new table with no columns.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable

        Dim dt As New DataTable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, Nothing)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = SqlMapping.EMPLOYEE_TABLENAME
            Return dt
        Else
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Keys each employee by its ID. isExist reads this map, so a repeated or Nothing ID in the
    ''' data makes Hashtable.Add throw and makes isExist throw too.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable

        Dim hashEm As New Hashtable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = EmployeeDataAccess.GetAction(SqlMapping.GET_LIST, Nothing)

        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                ' tạo đối tượng
                Dim currObj As New EmployeeEntity(rowsou)
                'add vào danh sách
                hashEm.Add(currObj.ID, currObj)
            Next
        End If
        Return hashEm
    End Function

    ''' <summary>
    ''' Sends EMPLOYEE_GET_BY_KEY with an entity holding only the ID. It returns the first row as an
    ''' entity, or Nothing when there is no DataSet or the first table is empty.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As EmployeeEntity

        objBot = New EmployeeEntity
        objBot.ID = ID

        ' Lấy dữ liệu ra tập
        Dim ds As DataSet = EmployeeDataAccess.GetAction(SqlMapping.EMPLOYEE_GET_BY_KEY, objBot)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New EmployeeEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Each check reloads the full employee list through GetListHash, so its cost grows with the
    ''' table. A Nothing ID makes ContainsKey throw.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The return value is always 1, since GetAction's DataSet is discarded. Only an exception
    ''' shows a failure, and Update, Save and Delete behave the same way.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As EmployeeEntity) As Integer
        cmdAction = SqlMapping.ADD_NEW
        EmployeeDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As EmployeeEntity) As Integer
        cmdAction = SqlMapping.UPDATE_DATA
        EmployeeDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As EmployeeEntity) As Integer
        cmdAction = SqlMapping.SAVE_DATA
        EmployeeDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As EmployeeEntity) As Integer
        cmdAction = SqlMapping.DELETE_DATA
        EmployeeDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Fills just the ID of a fresh entity and lets the SEARCH_BY_ID action do the matching,
    ''' collecting one entity per returned row.
    ''' </summary>
    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_ID
        objBot = New EmployeeEntity
        objBot.ID = ID

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New EmployeeEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Same search as SearchByID, but the first table comes back unchanged and unrenamed, or an
    ''' empty DataTable.
    ''' </summary>
    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        cmdAction = SqlMapping.SEARCH_BY_ID
        objBot = New EmployeeEntity
        objBot.ID = ID

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return dt
    End Function
    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_NAME
        objBot = New EmployeeEntity
        objBot.Name = name
        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New EmployeeEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dt As New DataTable
        cmdAction = SqlMapping.SEARCH_BY_NAME
        objBot = New EmployeeEntity
        objBot.Name = name

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            If ds.Tables.Count > 0 Then
                Return ds.Tables(0)
            End If
        End If
        Return dt
    End Function
    Public Shared Function SearchByAddress(ByVal address As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_ADDRESS
        objBot = New EmployeeEntity
        objBot.Address = address

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New EmployeeEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchByTel(ByVal tel As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_TEL
        objBot = New EmployeeEntity
        objBot.Tel = tel

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New EmployeeEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchByTaxCode(ByVal taxCode As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_TAXCODE
        objBot = New EmployeeEntity
        objBot.TaxCode = taxCode

        Dim ds As DataSet = EmployeeDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New EmployeeEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function
End Class
