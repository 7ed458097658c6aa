' Runs _Config_GetAction on BaseData's shared connection and returns its result sets as a DataSet,
' with @Action choosing the operation. GetAction sends @Name, @Value, @Description, @UserID and
' @UpdateTime from a ConfigEntity. GetActionByAr sends arbitrary SqlParamValueEntity pairs. On
' error GetAction shows the full exception text and GetActionByAr only its message, and both
' return an empty DataSet.
Imports System.Data.SqlClient

Imports EntityTier

Public Class ConfigDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ConfigEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@Name", .Name)
                    cmd.Parameters.AddWithValue("@Value", .Value)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    ' Any UpdateTime in year 1900 or earlier is sent as Nothing instead of the
                    ' date. For example, an unset DateTime.MinValue, year 1, lies below SQL
                    ' Server's datetime range and is replaced.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Config_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            ' ToString includes the exception type and stack trace, unlike the Message shown by
            ' GetActionByAr.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' Parameter names come straight from each item. A duplicate of "@Action" would add
                ' a second parameter with the same name.
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Config_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region
End Class
