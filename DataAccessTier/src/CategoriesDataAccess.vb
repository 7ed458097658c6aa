' Runs _Categories_GetAction on BaseData's shared connection and returns the procedure's result
' sets as a DataSet, with @Action choosing the operation. GetAction sends the sixteen
' CategoriesEntity fields under parameter names equal to the field names. GetActionByAr sends
' whatever SqlParamValueEntity pairs the caller lists. Both methods catch every error, show its
' message and return an empty DataSet, so callers cannot tell a failure from an empty result.
Imports System.Data.SqlClient

Imports EntityTier
Public Class CategoriesDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As CategoriesEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' When obj is Nothing only @Action is sent. When obj is given, all sixteen fields go
            ' in, even ones the chosen action may not read.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Name", .Name)
                    cmd.Parameters.AddWithValue("@Origin", .Origin)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("@UnitIn", .UnitIn)
                    cmd.Parameters.AddWithValue("@UnitOut", .UnitOut)
                    cmd.Parameters.AddWithValue("@Number", .Number)
                    cmd.Parameters.AddWithValue("@UnitIDSpec", .UnitIDSpec)
                    cmd.Parameters.AddWithValue("@IsExportBySpec", .IsExportBySpec)
                    cmd.Parameters.AddWithValue("@IsService", .IsService)
                    cmd.Parameters.AddWithValue("@IsMaterial", .IsMaterial)
                    cmd.Parameters.AddWithValue("@IsCode", .IsCode)
                    cmd.Parameters.AddWithValue("@UnitIDlength", .UnitIDlength)
                    cmd.Parameters.AddWithValue("@UnitIDwidth", .UnitIDwidth)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is 1000 seconds, well above the 30-second default, to allow long-running
            ' actions.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Categories_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            ' Fill adds one DataTable per result set the procedure returns. An action that returns
            ' no rows still gives a DataSet.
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
                ' Each item's Param string must include the "@" prefix, like the fixed names used
                ' above.
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Categories_GetAction"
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
