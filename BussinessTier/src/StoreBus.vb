Imports DataAccessTier
Imports EntityTier

''' <summary>
''' Wrapper over GetActionStore, written like AreaBus: each method sets the SP_STORE_ action and
''' calls StoreDataAccess.
''' </summary>
Public Class StoreBus
    Private Shared action As String = String.Empty

    Public Shared Function GetListArr() As ArrayList
        action = "SP_STORE_GETLIST"
        Return ToList(StoreDataAccess.GetAction(action, Nothing))
    End Function

    Public Shared Function GetListTable() As DataTable
        Dim dt As New DataTable
        action = "SP_STORE_GETLIST"
        Dim ds As DataSet = StoreDataAccess.GetAction(action, Nothing)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            dt = ds.Tables(0)
            dt.TableName = "STORE"
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches the ID.
    ''' </summary>
    Public Shared Function GetItemByKey(ByVal ID As String) As StoreEntity
        Dim obj As New StoreEntity()
        obj.ID = ID
        action = "SP_STORE_GETITEMBYKEY"
        Return FirstItem(StoreDataAccess.GetAction(action, obj))
    End Function

    ''' <summary>
    ''' The store marked IsDefault, or Nothing.
    ''' </summary>
    Public Shared Function GetItemDefault() As StoreEntity
        action = "SP_STORE_GETITEMDEFAULT"
        Return FirstItem(StoreDataAccess.GetAction(action, Nothing))
    End Function

    ''' <summary>
    ''' The stores the user may work in (User_Store).
    ''' </summary>
    Public Shared Function ListByUserID(ByVal userID As String) As ArrayList
        Dim listParam As New ArrayList
        listParam.Add(New SqlParamValueEntity("@UserID", userID))
        action = "SP_STORE_LISTBYUSERID"
        Return ToList(StoreDataAccess.GetActionByAr(action, listParam))
    End Function

    Public Shared Function AddNew(ByVal obj As StoreEntity) As Integer
        action = "SP_STORE_ADDNEW"
        StoreDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Update(ByVal obj As StoreEntity) As Integer
        action = "SP_STORE_UPDATE"
        StoreDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Save(ByVal obj As StoreEntity) As Integer
        action = "SP_STORE_SAVE"
        StoreDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function Delete(ByVal obj As StoreEntity) As Integer
        action = "SP_STORE_DELETE"
        StoreDataAccess.GetAction(action, obj)
        Return 1
    End Function

    Public Shared Function isExist(ByVal ID As String) As Boolean
        Return GetItemByKey(ID) IsNot Nothing
    End Function

    Public Shared Function SearchByID(ByVal ID As String) As ArrayList
        Dim obj As New StoreEntity()
        obj.ID = ID
        action = "SP_STORE_SELECTBYID"
        Return ToList(StoreDataAccess.GetAction(action, obj))
    End Function

    Public Shared Function SearchByName(ByVal name As String) As ArrayList
        Dim obj As New StoreEntity()
        obj.Name = name
        action = "SP_STORE_SELECTBYNAME"
        Return ToList(StoreDataAccess.GetAction(action, obj))
    End Function

    Private Shared Function ToList(ByVal ds As DataSet) As ArrayList
        Dim listEntity As New ArrayList
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                listEntity.Add(New StoreEntity(dr))
            Next
        End If
        Return listEntity
    End Function

    Private Shared Function FirstItem(ByVal ds As DataSet) As StoreEntity
        Dim listEntity As ArrayList = ToList(ds)
        If listEntity.Count > 0 Then Return listEntity(0)
        Return Nothing
    End Function
End Class
