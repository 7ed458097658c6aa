''' <summary>
''' Passes a user ID and password as named parameters to GlobalDataAccess under the InsertUser
''' action.
''' </summary>
Public Class GlobalBus

    Private Shared strAction As String = ""

    Public Shared Function InsertUser(ByVal userID As String, ByVal passWord As String) As Integer
        Try
            strAction = "InsertUser"
            Dim arrSql As New ArrayList
            arrSql.Add(New SqlParamValueEntity("userID", userID))
            arrSql.Add(New SqlParamValueEntity("passWord", passWord))
            Dim dts As DataSet = GlobalDataAccess.GetActionByAr(strAction, arrSql)
            ' The result is fixed at 1; any failure arrives as an exception instead.
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
