' Runs proc_AreaAction for area records and returns its result sets as a DataSet. The parameters
' come either from an AreaEntity's ID, Name and Note or from caller-supplied name/value pairs,
' with @Action sent first in both cases.
Imports System.Data.SqlClient
Imports EntityTier
Public Class AreaDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As AreaEntity = nothing) As DataSet
        Dim ds As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Try
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Name", obj.Name)
                cmd.Parameters.AddWithValue("@Note", obj.Note)
            End If
            ' No CommandTimeout is set here, so the SqlCommand default of 30 seconds applies,
            ' unlike the 1000 seconds used by the other classes.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "proc_AreaAction"
            da = New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Errors are shown in a message box and replaced by an empty DataSet, so callers see
            ' no tables rather than an exception.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Dim ds As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim i As SqlParamValueEntity
        Try
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' An element that is not a SqlParamValueEntity fails the cast, and the call ends
                ' in the Catch with an empty DataSet.
                For Each i In arParamValue
                    cmd.Parameters.AddWithValue(i.Param, i.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "proc_AreaAction"
            da = New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
