' Runs the stored procedure named by the GetVendorAction resource for a given action code and
' returns its result sets as a DataSet. GetAction binds a fixed set of vendor fields from an
' entity, while GetActionByAr binds whatever name/value pairs the caller supplies. Both show any
' failure in a message box and return an empty DataSet instead of throwing.
Imports EntityTier
Public Class VendorDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As VendorEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Without an entity, only @Action is sent.
            If obj IsNot Nothing Then
                Dim acc As VendorEntity = obj
                With acc
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Name", .Name)
                    cmd.Parameters.AddWithValue("@Address", .Address)
                    cmd.Parameters.AddWithValue("@Tel", .Tel)
                    cmd.Parameters.AddWithValue("@Email", .Email)
                    cmd.Parameters.AddWithValue("@Fax", .Fax)
                    cmd.Parameters.AddWithValue("@taxcode", .TaxCode)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@DebtLimit", .DebtLimit)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 1000 lets an action run for roughly 16 minutes.
            cmd.CommandTimeout = 1000
            cmd.CommandText = My.Resources.GetVendorAction
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            ' Each result set becomes one table, named Table, Table1 and so on, in the order the
            ' procedure returns them.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' A failure therefore looks like an empty result to callers, and the full exception
            ' text, including the stack trace, is shown.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' An element of any other type raises InvalidCastException, which the catch below
                ' handles. Param is used as the parameter name exactly as given.
                For Each paramValue As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(paramValue.Param, paramValue.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = My.Resources.GetVendorAction
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Unlike GetAction, only the exception message is shown.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
