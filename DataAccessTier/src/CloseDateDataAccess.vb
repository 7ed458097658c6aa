' Runs _CloseDate_GetAction on BaseData's shared connection, with @Action choosing the operation,
' and returns its result sets in a DataSet. GetAction sends @IsClosed and @Date from a
' CloseDateEntity. GetActionByAr sends caller-supplied SqlParamValueEntity pairs. Every error ends
' in a message box and an empty DataSet.
Imports System.Data.SqlClient

Imports EntityTier
Public Class CloseDateDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As CloseDateEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Without an entity only @Action is sent. With an entity both fields are always sent
            ' together.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@IsClosed", .IsClosed)
                    ' AddWithValue infers the SQL type from .Date's runtime value, so a DateTime
                    ' goes in as a date/time parameter.
                    cmd.Parameters.AddWithValue("@Date", .Date)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_CloseDate_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            ' If the procedure returns no result set, ds keeps zero tables. Callers should check
            ' Tables.Count before reading Tables(0).
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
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
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_CloseDate_GetAction"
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
