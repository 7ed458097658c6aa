' Runs _Contractor_GetAction on BaseData's shared connection with an @Action selector and returns
' the procedure's result sets as a DataSet. GetAction sends the eight contact and tax fields of a
' ContractorEntity. GetActionByAr sends only the SqlParamValueEntity pairs the caller supplies, so
' it can run actions that need a few parameters. Errors never reach the caller: GetAction shows
' the full exception text, GetActionByAr shows its message, and both return an empty DataSet.
Imports System.Data.SqlClient

Imports EntityTier
Public Class ContractorDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ContractorEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' A string field that is Nothing yields a parameter with no value, not an empty
            ' string.
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Name", obj.Name)
                cmd.Parameters.AddWithValue("@Address", obj.Address)
                cmd.Parameters.AddWithValue("@Tel", obj.Tel)
                cmd.Parameters.AddWithValue("@Email", obj.Email)
                cmd.Parameters.AddWithValue("@Fax", obj.Fax)
                cmd.Parameters.AddWithValue("@TaxCode", obj.TaxCode)
                cmd.Parameters.AddWithValue("@Note", obj.Note)
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is 1000 seconds, against the 30-second SqlCommand default.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Contractor_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            ' ToString shows the exception type and stack trace as well as the message.
            MsgBox(ex.ToString)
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
                ' Parameters are added in list order. Names must match the procedure's parameter
                ' names and include "@".
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "_Contractor_GetAction"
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
