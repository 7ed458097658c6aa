' Wraps CustomerDataAccess so callers get customers as ArrayLists of CustomerEntity, Hashtables
' keyed by ID, or plain DataTables. Each method puts an SqlMapping action name in the shared
' cmdAction field. It then calls GetAction with a criteria CustomerEntity (or Nothing), or
' GetActionByAr with a list of SqlParamValueEntity name/value pairs. Only the first table of the
' returned DataSet is read, and each row becomes one entity through the CustomerEntity(DataRow)
' constructor. A Nothing DataSet gives an empty result, and the write methods discard the data
' layer's reply.
Imports EntityTier
Imports DataAccessTier

Public Class CustomerBus

    ' Khai báo BO
    Private Shared objBot As CustomerEntity
    ''' <summary>
    ''' This field and objBot above are Shared, so every call from every thread writes the same two
    ''' slots. Each method assigns them before reading them, so no value carries over from one call
    ''' to the next.
    ''' </summary>
    Private Shared cmdAction As String = String.Empty

    ''' <summary>
    ''' Returns every customer from the GET_LIST action in row order. When the data layer returns
    ''' Nothing the list is empty, never Nothing.
    ''' </summary>
    Public Shared Function GetListArr() As ArrayList

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.GET_LIST
        Dim dtsou As DataSet = CustomerDataAccess.GetAction(cmdAction, Nothing)

        If Not dtsou Is Nothing Then

            ' A non-null DataSet must hold at least one table, because Tables(0) is read here
            ' without checking Tables.Count.
            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                ' tạo đối tượng
                Dim currObj As New CustomerEntity(rowsou)
                'add vào danh sách
                arr.Add(currObj)

            Next
        End If

        Return arr


    End Function

    ''' <summary>
    ''' Returns the DataSet's own first table, not a copy, renamed to CUSTOMER_TABLENAME. With no
    ''' DataSet or no tables, the caller gets a new DataTable with no columns.
    ''' </summary>
    Public Shared Function GetListTable() As DataTable

        Dim dt As New DataTable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, Nothing)

        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = SqlMapping.CUSTOMER_TABLENAME
            Return dt
        Else
            Return dt
        End If

    End Function

    ''' <summary>
    ''' Builds the ID-to-entity lookup that isExist relies on, so changing the key used here changes
    ''' what isExist reports.
    ''' </summary>
    Public Shared Function GetListHash() As Hashtable

        Dim hashCus As New Hashtable
        cmdAction = SqlMapping.GET_LIST
        Dim ds As DataSet = CustomerDataAccess.GetAction(SqlMapping.GET_LIST, Nothing)

        If Not ds Is Nothing Then

            ' Hashtable.Add throws on a repeated or Nothing ID, so two rows with the same ID make
            ' the whole call fail rather than keep one.
            For Each rowsou As DataRow In ds.Tables(0).Rows
                ' tạo đối tượng
                Dim currObj As New CustomerEntity(rowsou)
                'add vào danh sách
                hashCus.Add(currObj.ID, currObj)
            Next
        End If

        Return hashCus

    End Function

    ''' <summary>
    ''' The criteria entity carries only ID. The first row of the first table becomes the result,
    ''' and any further matches are ignored. Nothing comes back when there is no DataSet or no row.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As CustomerEntity

        objBot = New CustomerEntity
        objBot.ID = ID

        ' Lấy dữ liệu ra tập
        Dim ds As DataSet = CustomerDataAccess.GetAction(SqlMapping.CUSTOMER_GET_BY_KEY, objBot)

        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                Return New CustomerEntity(ds.Tables(0).Rows(0))
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' The store ID goes as a named parameter (CUSTOMER_STOREID) through GetActionByAr instead of
    ''' inside an entity, and each row of the first table becomes one CustomerEntity.
    ''' </summary>
    Public Shared Function ListByStoreID(storeID As String) As ArrayList

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.CUSTOMER_GET_BY_STOREID

        Dim listSqlParamValue As New ArrayList

        listSqlParamValue.Add(New SqlParamValueEntity(SqlMapping.CUSTOMER_STOREID, storeID))

        Dim dtsou As DataSet = CustomerDataAccess.GetActionByAr(cmdAction, listSqlParamValue)

        If Not dtsou Is Nothing Then

            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                Dim currObj As New CustomerEntity(rowsou)
                arr.Add(currObj)
            Next
        End If

        Return arr

    End Function

    Public Shared Function ListByUserID(userID As String) As ArrayList

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.CUSTOMER_GET_BY_USERID

        Dim listSqlParamValue As New ArrayList

        listSqlParamValue.Add(New SqlParamValueEntity(SqlMapping.USER_USERID, userID))

        Dim dtsou As DataSet = CustomerDataAccess.GetActionByAr(cmdAction, listSqlParamValue)

        If Not dtsou Is Nothing Then

            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                Dim currObj As New CustomerEntity(rowsou)
                arr.Add(currObj)
            Next
        End If

        Return arr

    End Function

    ''' <summary>
    ''' Loads every customer through GetListHash for each check, so it costs a full list read and
    ''' fails the same ways. A Nothing ID makes ContainsKey throw.
    ''' </summary>
    Public Shared Function isExist(ByVal ID As String) As Boolean
        If GetListHash().ContainsKey(ID) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Always returns 1, because the DataSet from GetAction is dropped; only an exception from the
    ''' data layer tells the caller something went wrong. Update, Save and Delete keep the same
    ''' rule.
    ''' </summary>
    Public Shared Function AddNew(ByVal obj As CustomerEntity) As Integer
        cmdAction = SqlMapping.ADD_NEW
        CustomerDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As CustomerEntity) As Integer
        cmdAction = SqlMapping.UPDATE_DATA
        CustomerDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As CustomerEntity) As Integer
        cmdAction = SqlMapping.SAVE_DATA
        CustomerDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As CustomerEntity) As Integer
        cmdAction = SqlMapping.DELETE_DATA
        CustomerDataAccess.GetAction(cmdAction, obj)
        Return 1
    End Function

    ''' <summary>
    ''' Each search fills one field of a fresh entity (here ID) and leaves matching to the
    ''' SEARCH_BY_* action. It returns one entity per row, or an empty list.
    ''' </summary>
    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_ID
        objBot = New CustomerEntity
        objBot.ID = ID

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New CustomerEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Returns the first table as the data layer gave it, without the renaming GetListTable does,
    ''' or an empty DataTable.
    ''' </summary>
    Public Shared Function SearchTableByID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        cmdAction = SqlMapping.SEARCH_BY_ID
        objBot = New CustomerEntity
        objBot.ID = ID

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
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
        objBot = New CustomerEntity
        objBot.Name = name
        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New CustomerEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchTableByName(ByVal name As String) As DataTable
        Dim dt As New DataTable
        cmdAction = SqlMapping.SEARCH_BY_NAME
        objBot = New CustomerEntity
        objBot.Name = name

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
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
        objBot = New CustomerEntity
        objBot.Address = address

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New CustomerEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function
    Public Shared Function SearchByTel(ByVal tel As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_TEL
        objBot = New CustomerEntity
        objBot.Tel = tel

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New CustomerEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    Public Shared Function SearchByTaxCode(ByVal taxCode As String) As ArrayList
        Dim arr As New ArrayList
        cmdAction = SqlMapping.SEARCH_BY_TAXCODE
        objBot = New CustomerEntity
        objBot.TaxCode = taxCode

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, objBot)
        If Not ds Is Nothing Then
            For Each rowsou As DataRow In ds.Tables(0).Rows
                Dim dataObj As New CustomerEntity(rowsou)
                arr.Add(dataObj)
            Next
        End If
        Return arr
    End Function

    ''' <summary>
    ''' Uses the same action and USER_USERID parameter as ListByUserID, so both give equal lists for
    ''' the same user ID.
    ''' </summary>
    Public Shared Function GetListArrByUserID(ByVal userID As String) As ArrayList

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.CUSTOMER_GET_BY_USERID

        Dim listSqlParamValue As New ArrayList

        listSqlParamValue.Add(New SqlParamValueEntity(SqlMapping.USER_USERID, userID))

        Dim dtsou As DataSet = CustomerDataAccess.GetActionByAr(cmdAction, listSqlParamValue)

        If Not dtsou Is Nothing Then

            For Each rowsou As DataRow In dtsou.Tables(0).Rows
                Dim currObj As New CustomerEntity(rowsou)
                arr.Add(currObj)
            Next
        End If

        Return arr

    End Function

    ''' <summary>
    ''' The area parameter is sent even when areaID is omitted, with value Nothing. The first table
    ''' is returned as is, or an empty DataTable when no DataSet comes back.
    ''' </summary>
    Public Shared Function ListForExportExcel(Optional areaID As String = Nothing) As DataTable

        Dim arr As New ArrayList()

        cmdAction = SqlMapping.CUSTOMER_LIST

        Dim listSqlParamValue As New ArrayList

        listSqlParamValue.Add(New SqlParamValueEntity(SqlMapping.CUSTOMER_AREAID, areaID))

        Dim dtsou As DataSet = CustomerDataAccess.GetActionByAr(cmdAction, listSqlParamValue)

        If Not dtsou Is Nothing Then

            Return dtsou.Tables(0)

        End If

        Return New DataTable()

    End Function

    ''' <summary>
    ''' Sends CUSTOMER_DELETE_TEMP with no entity and returns 1 whatever the data layer does.
    ''' </summary>
    Public Shared Function DeleteCustomerTemp() As Integer
        cmdAction = SqlMapping.CUSTOMER_DELETE_TEMP
        CustomerDataAccess.GetAction(cmdAction, Nothing)
        Return 1
    End Function

    ''' <summary>
    ''' Sends CUSTOMER_TEMP_TO_CUSTOMER with no entity and returns its first result table, or an
    ''' empty DataTable when the DataSet is Nothing.
    ''' </summary>
    Public Shared Function CustomerTempToCustomer() As DataTable
        Dim arrCus As New ArrayList
        cmdAction = SqlMapping.CUSTOMER_TEMP_TO_CUSTOMER


        objBot = New CustomerEntity

        Dim ds As DataSet = CustomerDataAccess.GetAction(cmdAction, Nothing)
        If Not ds Is Nothing Then

            Return ds.Tables(0)
        End If

        Return New DataTable
    End Function

End Class
