' Runs the spConfig stored procedure on BaseData's shared connection. An Action parameter picks
' the operation, followed by either an entity's four fields or a list of name/value pairs. The
' DataSet is filled with each result set as a table. Any error is shown in a message box and an
' empty DataSet is returned, so callers see no tables instead of an exception.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class ConfigDataAccess
    Inherits BaseData
    Const spName as String = "spConfig"
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ConfigEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim comm As New SqlCommand()
            ' If no configuration exists this is Nothing, and Fill then throws into the catch
            ' below.
            comm.Connection = BaseData.OpenConnection()
            comm.Parameters.AddWithValue("Action", Action)
            If Not obj Is Nothing Then
                With obj
                    comm.Parameters.AddWithValue("Name", .Name)
                    comm.Parameters.AddWithValue("Value", .Value)
                    comm.Parameters.AddWithValue("UserID", .UserID)
                    ' A date in year 1900 or earlier, such as the year-1 value from a null
                    ' UpdateTime column, is sent as Nothing instead of the date.
                    comm.Parameters.AddWithValue("UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                End With
            End If
            comm.CommandType = CommandType.StoredProcedure
            ' Timeout is 1000 seconds.
            comm.CommandTimeout = 1000
            comm.CommandText = spName
            Dim adp As New SqlDataAdapter(comm)
            ' Fill leaves an already open connection open, so the shared connection stays open
            ' after the call.
            adp.Fill(ds)

            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim comm As New SqlCommand()
            comm.Connection = BaseData.OpenConnection()
            comm.Parameters.AddWithValue("Action", Action)
            If Not arParamValue Is Nothing Then
                ' Every list item must be a SqlParamValueEntity; any other type fails the cast and
                ' ends in the catch.
                For Each vbl As SqlParamValueEntity In arParamValue
                    comm.Parameters.AddWithValue(vbl.Param, vbl.Value)
                Next
            End If

            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 1000
            comm.CommandText = spName
            Dim adp As New SqlDataAdapter(comm)
            adp.Fill(ds)

            Return ds
        Catch ex As Exception
            ' Unlike GetAction, only the message is shown, not the stack trace.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
