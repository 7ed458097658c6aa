' Wraps calls to the stored procedure appOrderDetail2 and returns its result sets as a DataSet.
' GetAction sends the action plus the fields of an OrderDetail2Entity, while GetActionByAr sends
' the action plus caller-supplied name/value pairs. Both share one command setup. On any error
' they show a message box and return an empty DataSet instead of throwing.
Imports System.Data.SqlClient
Imports EntityTier

Public Class OrderDetail2DataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As OrderDetail2Entity = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            ' Every field is passed exactly as stored. Unlike OrderDataAccess, there is no year
            ' check here that replaces a value with Nothing.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue(My.Resources.constID, .ID)
                    cmd.Parameters.AddWithValue(My.Resources.constOrderDetailID, .OrderDetailID)
                    cmd.Parameters.AddWithValue(My.Resources.constNote, .Note)
                    cmd.Parameters.AddWithValue(My.Resources.constQty1, .Qty1)
                    cmd.Parameters.AddWithValue(My.Resources.constQty2, .Qty2)
                    cmd.Parameters.AddWithValue(My.Resources.constQty3, .Qty3)
                    cmd.Parameters.AddWithValue(My.Resources.constDescription, .Description)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderDetail2"
            da = New SqlClient.SqlDataAdapter(cmd)
            ' ds gets one table for each result set. If the procedure returns none, ds has no
            ' tables, just as on the error path.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            If arrSql IsNot Nothing Then
                ' An element of any other type fails this cast, so the method ends in the Catch
                ' with an empty DataSet.
                For Each sql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(sql.Param, sql.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderDetail2"
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
