Imports DataAccessTier
Imports EntityTier

''' <summary>
''' Links between users and the stores they work in (GetActionUser_Store), written like
''' Customer_StoreBus.
''' </summary>
Public Class User_StoreBus
    Private Shared sql As String = String.Empty

    ''' <summary>
    ''' The user's link whose IsPrimary equals isPrimary, or Nothing. Login takes its StoreID.
    ''' </summary>
    Public Shared Function GetItemByUser_Primary(ByVal userID As String, ByVal isPrimary As Boolean) As User_StoreEntity
        Dim model As New User_StoreEntity
        model.UserID = userID
        model.IsPrimary = isPrimary
        sql = "SP_USER_STORE_GETITEMBYUSER_PRIMARY"
        Dim ds As DataSet = User_StoreDataAccess.GetAction(sql, model)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Return New User_StoreEntity(ds.Tables(0).Rows(0))
        End If
        Return Nothing
    End Function

    Public Shared Function AddNew(ByVal obj As User_StoreEntity) As Integer
        sql = "SP_USER_STORE_ADDNEW"
        User_StoreDataAccess.GetAction(sql, obj)
        Return 1
    End Function

    Public Shared Function DeleteByUserID(ByVal userID As String) As Integer
        sql = "SP_USER_STORE_DELETEBYUSERID"
        Dim lstPar As New ArrayList
        lstPar.Add(New SqlParamValueEntity("@UserID", userID))
        User_StoreDataAccess.GetActionByAr(sql, lstPar)
        Return 1
    End Function

    Public Shared Function ListByUserID(ByVal userID As String) As ArrayList
        sql = "SP_USER_STORE_LISTBYUSERID"
        Dim listar As New ArrayList
        Dim lstPar As New ArrayList
        lstPar.Add(New SqlParamValueEntity("@UserID", userID))
        Dim ds As DataSet = User_StoreDataAccess.GetActionByAr(sql, lstPar)
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                listar.Add(New User_StoreEntity(dr))
            Next
        End If
        Return listar
    End Function
End Class
