' Reads and writes payment-to-import-detail rows through the spr_Payment_impDT stored procedure.
' GetAction sends every field of a Payment_impdtEntity, while GetActionByAr sends only the pairs
' listed by the caller. Both always pass @Action first, and both return the procedure's result
' sets in a DataSet. They return an empty DataSet after showing any error.
Imports EntityTier
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class Payment_impdtDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As Payment_impdtEntity = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@PaymentID", .PaymentID)
                    cmd.Parameters.AddWithValue("@ImportDetailID", .ImportDetailID)
                    cmd.Parameters.AddWithValue("@Amount", .Amount)
                    cmd.Parameters.AddWithValue("@Amount2", .Amount2)
                    cmd.Parameters.AddWithValue("@ApportionType", .ApportionType)
                    ' UpdateTime years of 1900 or earlier, such as the year 1 of an unset
                    ' DateTime, send Nothing. This leaves the procedure's default in place.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@PaymentType", .PaymentType)

                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_Payment_impDT"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            ' This shows ex.ToString, stack trace included, while GetActionByAr shows only the
            ' message.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' Every list item must be a SqlParamValueEntity, and its Param is used exactly as given as the
    ''' parameter name.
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
            cmd.CommandText = "spr_Payment_impDT"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
