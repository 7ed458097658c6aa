' Wraps the GetActionNhapXuat stored procedure behind two shared entry points. Each one builds a
' command, fills a DataSet from whatever result sets the procedure returns, and hands it back.
' GetAction maps an ImportTypeEntity onto fixed parameters, while GetActionByAr takes arbitrary
' name/value pairs; both send @Action first. Exceptions are caught, shown in a message box and
' replaced by an empty DataSet.
Imports System.Data.SqlClient
Public Class ImportTypeDataAccess : Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.ImportTypeEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            ' With no entity only @Action is sent, so the procedure gets no @ID, @Name or @Note
            ' values.
            If Not obj Is Nothing Then
                With obj
                    sqlCom.Parameters.AddWithValue("@ID", .ID)
                    sqlCom.Parameters.AddWithValue("@Name", .Name)
                    sqlCom.Parameters.AddWithValue("@Note", .Note)
                End With
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionNhapXuat"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' ToString shows the stack trace as well as the message. The empty DataSet has no
            ' tables, which is the same shape as a call whose procedure returned no result set.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' Each entry must be a SqlParamValueEntity; any other type fails the cast and ends
                ' in the Catch.
                For Each item As EntityTier.SqlParamValueEntity In arParamValue
                    sqlCom.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionNhapXuat"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
