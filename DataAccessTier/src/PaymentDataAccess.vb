' Passes actions and payment data to the spr_Payment stored procedure and returns its result sets
' as a DataSet. GetAction builds parameters from a PaymentEntity, while GetActionByAr takes an
' ArrayList of SqlParamValueEntity pairs. Both always send @Action first, run with a 1000-second
' timeout and fill a new DataSet. A failure at any step shows a message box and returns an empty
' DataSet instead of throwing.
Imports EntityTier
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class PaymentDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As PaymentEntity = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Amount", obj.Amount)
                ' A date whose year is 1900 or earlier, such as an unset DateTime in year 1,
                ' becomes Nothing. The parameter then counts as not supplied, and the procedure's
                ' default is used.
                cmd.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue("@Description", obj.Description)
                cmd.Parameters.AddWithValue("@Doccument", obj.Doccument)
                cmd.Parameters.AddWithValue("@Number", obj.Number)
                cmd.Parameters.AddWithValue("@RootID", obj.RootID)
                cmd.Parameters.AddWithValue("@Status", obj.Status)
                cmd.Parameters.AddWithValue("@VendorID", obj.VendorID)
                cmd.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                cmd.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                cmd.Parameters.AddWithValue("@IsExpense", obj.IsExpense)
                cmd.Parameters.AddWithValue("@ExpenseID", obj.ExpenseID)
                ' UpdateTime follows the same cutoff, so an unassigned time is left to the
                ' procedure.
                cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue("@UserID", obj.UserID)
                cmd.Parameters.AddWithValue("@PaymentType", obj.PaymentType)
                cmd.Parameters.AddWithValue("@StoreID", obj.StoreID)

            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_Payment"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            ' Only ex.Message is shown here. The empty DataSet has no tables, so callers must test
            ' Tables.Count before reading rows.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' Use this when an action needs only a few parameters. Every list item is cast to
    ''' SqlParamValueEntity, and a wrong type throws and is reported like any other failure.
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
            cmd.CommandText = "spr_Payment"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
