' Runs the GetActionUser stored procedure with an action name and returns the result sets as a
' DataSet. When an entity is given, it also sends the user's ID, name, password and two flags.
Imports System.Data.SqlClient
Imports EntityTier

Public Class UserDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As UserEntity = Nothing) As DataSet

        Dim cmd As New SqlCommand
        cmd.CommandText = "GetActionUser"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = BaseData.OpenConnection()
        cmd.CommandTimeout = 1000
        cmd.Parameters.AddWithValue("@Action", Action)

        If Not obj Is Nothing Then
            With obj
                cmd.Parameters.AddWithValue("@userID", .userID)
                cmd.Parameters.AddWithValue("@userName", .userName)
                cmd.Parameters.AddWithValue("@passWord", .passWord)

                cmd.Parameters.AddWithValue("@IsEditCode", .IsEditCode)
                cmd.Parameters.AddWithValue("@isHidePrice", .isHidePrice)

            End With
        End If
        ' There is no Try block, so connection and procedure errors propagate to the caller
        ' instead of producing an empty DataSet.
        Dim da As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds

    End Function

End Class
