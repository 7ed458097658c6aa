' Calls proc_Bank for bank records and returns its result sets as a DataSet. The parameters come
' either from a BankEntity's contact and tax fields or from caller-built name/value pairs, with
' @Action first in both methods. Each method opens its own connection through the inherited
' OpenConnection and turns any error into a message box and an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier
Public Class BankDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As BankEntity = Nothing) As DataSet
        Dim ds As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Try
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' All eight BankEntity values are sent as they are, with nothing checked or trimmed
            ' here.
            If Not obj Is Nothing Then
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
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_Bank"
            da = New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' ToString includes the exception type and stack trace, while GetActionByAr shows only
            ' the message.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Dim ds As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ele As SqlParamValueEntity
        Try
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' Elements are cast to SqlParamValueEntity and added in list order. A name
                ' repeated in the list, or @Action given again, creates duplicate parameters that
                ' SQL Server refuses, which ends in the Catch.
                For Each ele In arParamValue
                    cmd.Parameters.AddWithValue(ele.Param, ele.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_Bank"
            da = New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
