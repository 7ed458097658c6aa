' Sends actions to the spr_PaymentBank stored procedure and returns its result sets. GetAction
' maps every field of a PaymentBankEntity to a parameter, and GetActionByAr sends only the
' name/value pairs the caller lists. Both share the same command setup, which uses the stored
' procedure command type and a 1000-second timeout. On any exception, both show the message and
' return an empty DataSet with no tables.
Imports EntityTier
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class PaymentBankDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As PaymentBankEntity = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Amount", obj.Amount)
                ' An unset DateTime has year 1, so 1 <= 1900 sends Nothing. A parameter whose
                ' value is Nothing counts as not supplied, so the procedure's default for @Date
                ' applies instead of a year-1 date. IIf evaluates both branches, which is harmless
                ' here because both are plain values.
                cmd.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue("@Description", obj.Description)
                cmd.Parameters.AddWithValue("@Doccument", obj.Doccument)
                cmd.Parameters.AddWithValue("@Number", obj.Number)
                cmd.Parameters.AddWithValue("@RootID", obj.RootID)
                cmd.Parameters.AddWithValue("@Status", obj.Status)
                cmd.Parameters.AddWithValue("@ObjectID", obj.ObjectID)
                cmd.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                cmd.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                cmd.Parameters.AddWithValue("@IsExpense", obj.IsExpense)
                cmd.Parameters.AddWithValue("@ExpenseID", obj.ExpenseID)
                ' UpdateTime follows the same year-1900 cutoff as @Date.
                cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue("@UserID", obj.UserID)

                cmd.Parameters.AddWithValue("@StoreID", obj.StoreID)
                cmd.Parameters.AddWithValue("@BankID", obj.BankID)
                cmd.Parameters.AddWithValue("@BankName", obj.BankName)
                cmd.Parameters.AddWithValue("@PaymentBankType", obj.PaymentBankType)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_PaymentBank"
            Dim apt As New SqlDataAdapter(cmd)
            ' Each result set becomes its own DataTable in dt, in the order the procedure returns
            ' them.
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' The list must hold only SqlParamValueEntity items, and their Param strings are passed
    ''' through unchanged as parameter names.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                For Each obj As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_PaymentBank"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
