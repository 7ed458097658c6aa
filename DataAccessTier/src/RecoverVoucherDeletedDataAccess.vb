Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
''' <summary>
''' Exposes only the list form against spd_RecoverVoucherDeleted; there is no overload that takes an
''' entity.
''' </summary>
Public Class RecoverVoucherDeletedDataAccess
    Inherits BaseData
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not arrSql Is Nothing Then
                For Each sqlParamvalue As SqlParamValueEntity In arrSql
                    oCommand.Parameters.AddWithValue(sqlParamvalue.Param, sqlParamvalue.Value)
                Next
            End If
            oCommand.CommandType = CommandType.StoredProcedure
            oCommand.CommandText = "spd_RecoverVoucherDeleted"
            ' Setting the timeout after CommandText has the same effect, because it only has to be
            ' in place before Fill runs.
            oCommand.CommandTimeout = 1000
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            GetActionByAr = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetActionByAr = New DataSet
        End Try
    End Function

End Class
