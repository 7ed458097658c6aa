Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports EntityTier
Public Class QuotationDetail2DataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As QuotationDetail2Entity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' With obj left as Nothing, the call carries only @Action.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@QuotationDetailID", .QuotationDetailID)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    ' Qty1 and Qty2 are sent exactly as held on the entity. Nothing here converts
                    ' one into the other.
                    cmd.Parameters.AddWithValue("@Qty1", .Qty1)
                    cmd.Parameters.AddWithValue("@Qty2", .Qty2)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is counted in seconds, so 1000 allows about 16.7 minutes.
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuoteDetail2"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' On any error the full exception text is shown and an empty DataSet with no tables is
            ' returned, so callers see zero tables instead of an exception.
            MsgBox(ex.ToString)
            Return New DataSet

        End Try
    End Function
    ''' <summary>
    ''' Each parameter name is taken from the entry's Param, so it must match a name the stored
    ''' procedure declares.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' A Nothing list and an empty list both send only @Action.
            If arrSql IsNot Nothing Then
                ' Any element that is not a SqlParamValueEntity throws an InvalidCastException,
                ' which the Catch below handles.
                For Each p As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(p.Param, p.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuoteDetail2"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
End Class
