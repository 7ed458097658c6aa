' Runs the stored procedure ControlText_Update_Insert_Select and returns its result sets as a
' DataSet. GetAction builds its parameters from the five text and file fields of a
' ControlTextEntity. GetActionByAr takes name/value pairs from an ArrayList, so a caller can send
' any subset of parameters. Both methods send @ActionMode first and call the same procedure, so
' only the parameter set differs between calls.
Imports System.Data.SqlClient
Imports EntityTier

Public Class ControlTextDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ControlTextEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            ' @ActionMode is sent on every call. When obj is Nothing it is the only parameter the
            ' procedure receives.
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    sqlComm.Parameters.AddWithValue("@EnText", obj.EnText)
                    sqlComm.Parameters.AddWithValue("@File1", obj.File1)
                    sqlComm.Parameters.AddWithValue("@File2", obj.File2)
                    sqlComm.Parameters.AddWithValue("@Name", obj.Name)
                    sqlComm.Parameters.AddWithValue("@VnText", obj.VnText)
                End With
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "ControlText_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            ' Unlike GetActionByAr, this method passes failures on to the caller as exceptions
            ' instead of returning an empty DataSet.
            Throw ex
        End Try
    End Function
    Public Shared Function GetActionByAr(Action As String, Optional arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (arParamValue IsNot Nothing) Then
                ' The typed loop variable casts each element. An element that is not a
                ' SqlParamValueEntity throws InvalidCastException, which the Catch below handles.
                For Each arr As SqlParamValueEntity In arParamValue
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "ControlText_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            ' An empty DataSet has no tables, just like a call whose procedure returned no result
            ' set, so callers cannot tell the two apart by table count.
            Return New DataSet
        End Try
    End Function


End Class
