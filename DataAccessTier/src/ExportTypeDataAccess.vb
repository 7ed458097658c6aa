' Calls the spd_Export_Type stored procedure and returns its result sets in a DataSet. GetAction
' passes Action with the ID, Name and Note of an optional ExportTypeEntity. GetActionByAr passes
' Action with parameter pairs the caller builds. Failures in either method are shown in a message
' box and turned into an empty DataSet.
Imports EntityTier
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports SMcommon.DateTimeProc

Public Class ExportTypeDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ExportTypeEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            ' None of the three values is checked or converted; each is sent exactly as the entity
            ' holds it.
            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("ID", .ID)
                    cmd.Parameters.AddWithValue("Name", .Name)
                    cmd.Parameters.AddWithValue("Note", .Note)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            ' Both methods target this same procedure, so the Action value is the only difference
            ' between calls that send no other parameters.
            cmd.CommandText = "spd_Export_Type"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            If Not arParamValue Is Nothing Then
                ' The list order only sets the order in which parameters are added.
                ' Stored-procedure parameters bind by name, so the Param text is what must match.
                For Each obj As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Type"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
