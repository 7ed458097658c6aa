Imports System.Data.SqlClient
Imports EntityTier

Public Class StoreDataAccess
    Inherits BaseData

    ''' <summary>
    ''' Runs GetActionStore. On error it shows only ex.Message, not the full exception, and returns
    ''' a DataSet with no tables.
    ''' </summary>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As StoreEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = OpenConnection()

            ' Both methods call the same GetActionStore procedure, and @Action tells it which
            ' operation to run; it is always sent, even when no entity is given.
            cmd.Parameters.AddWithValue("@Action", Action)

            ' When an entity is given, all seven fields are sent for every action, whether or not
            ' the action reads them.
            If Not obj Is Nothing Then

                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Name", obj.Name)
                cmd.Parameters.AddWithValue("@Address", obj.Address)
                cmd.Parameters.AddWithValue("@Note", obj.Note)
                cmd.Parameters.AddWithValue("@Tel", obj.Tel)
                cmd.Parameters.AddWithValue("@IsDefault", obj.IsDefault)
                cmd.Parameters.AddWithValue("@Sign", obj.Sign)

            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so a slow call may run for up to 1000 seconds (about
            ' 16.7 minutes) before failing.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStore"
            Dim sda As New SqlDataAdapter(cmd)
            ' Fill adds one DataTable to ds for each result set the procedure returns, so an
            ' action that returns no rows set leaves ds with no tables.
            sda.Fill(ds)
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
            Dim itemParamValue As SqlParamValueEntity

            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If Not arParamValue Is Nothing Then

                ' Each ArrayList element is cast to SqlParamValueEntity, so an element of any
                ' other type throws here and ends in the Catch below.
                For Each itemParamValue In arParamValue
                    cmd.Parameters.AddWithValue(itemParamValue.Param, itemParamValue.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStore"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            ' As in GetAction, callers see a failure only as a DataSet whose Tables.Count is 0.
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function

End Class
