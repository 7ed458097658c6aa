' Sends unit requests to the GetActionUnit stored procedure and returns its result sets as a
' DataSet. GetAction passes a UnitEntity's name, ID and note, while GetActionByAr passes any
' caller-listed pairs. Both always add @Action. On error, both show a message box and return an
' empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class UnitDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As UnitEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If Not obj Is Nothing Then

                With obj

                    ' Adding @Name before @ID has no effect on the call, because stored-procedure
                    ' parameters bind by name.
                    cmd.Parameters.AddWithValue("@Name", .Name)
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Note", .Note)


                End With

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionUnit"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            ' This handler shows the full exception text, while GetActionByAr below shows only the
            ' message. Either way, the caller receives an empty DataSet with no tables.
            MsgBox(ex.ToString)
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

                For Each itemParamValue In arParamValue
                    cmd.Parameters.AddWithValue(itemParamValue.Param, itemParamValue.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionUnit"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function

End Class
