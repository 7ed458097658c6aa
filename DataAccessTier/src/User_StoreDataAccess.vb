' Sends user-to-store links to the GetActionUser_Store stored procedure and returns its result
' sets as a DataSet. GetAction passes a user ID, a store ID and a primary flag from one entity.
' GetActionByAr passes any caller-listed pairs. Both add @Action first, show errors in a message
' box, and return an empty DataSet on failure.
Imports EntityTier
Imports System.Data.SqlClient

Public Class User_StoreDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As User_StoreEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@userID", .UserID)
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@IsPrimary", .IsPrimary)
                End With

            End If

            ' No CommandTimeout is set here, so the SqlCommand default of 30 seconds applies
            ' instead of the 1000 seconds used by the other data-access classes.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "GetActionUser_Store"
            Dim sda As New SqlDataAdapter(cmd)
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

                ' Each element is cast to SqlParamValueEntity as the loop reads it; an element of
                ' another type throws and ends in the Catch.
                For Each itemParamValue In arParamValue
                    cmd.Parameters.AddWithValue(itemParamValue.Param, itemParamValue.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "GetActionUser_Store"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function
End Class
