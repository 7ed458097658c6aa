' Sends stock-transfer header requests to the GetActionStockTransfer stored procedure and returns
' its result sets as a DataSet. GetAction maps each field of a StockTransferEntity to a parameter
' of the same name. GetActionByAr sends only the pairs the caller lists. Both add @Action first.
' On failure, GetAction shows the full exception text, GetActionByAr shows only its message, and
' both return an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class StockTransferDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As StockTransferEntity = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand


            cmd.Connection = OpenConnection()


            cmd.Parameters.AddWithValue("@Action", Action)

            If obj IsNot Nothing Then
                With obj
                    ' With CommandType set to StoredProcedure, parameters are matched to the
                    ' procedure by name, not position, so the order of these lines does not
                    ' matter.
                    cmd.Parameters.AddWithValue("@ID", obj.ID)
                    cmd.Parameters.AddWithValue("@Sign", obj.Sign)
                    cmd.Parameters.AddWithValue("@Number", obj.Number)
                    ' Both @Date and @UpdateTime use the same cutoff. A year of 1900 or earlier,
                    ' for example an unassigned date with year 1, is sent as Nothing rather than
                    ' as that date.
                    cmd.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                    cmd.Parameters.AddWithValue("@ObjectID", obj.ObjectID)
                    cmd.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                    cmd.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                    cmd.Parameters.AddWithValue("@Description", obj.Description)
                    cmd.Parameters.AddWithValue("@Doccument", obj.Doccument)
                    cmd.Parameters.AddWithValue("@Receiver", obj.Receiver)

                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", obj.UserID)
                    cmd.Parameters.AddWithValue("@Status", obj.Status)
                    cmd.Parameters.AddWithValue("@RootID", obj.RootID)

                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so a slow action may run for up to 1000 seconds before
            ' failing into the Catch.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStockTransfer"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New DataSet
        End Try

    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet

        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand


            cmd.Connection = OpenConnection()

            cmd.Parameters.AddWithValue("@Action", Action)

            If arrSql IsNot Nothing Then

                For Each itemSql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(itemSql.Param, itemSql.Value)
                Next

            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "GetActionStockTransfer"
            Dim sda As New SqlDataAdapter(cmd)
            sda.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function
End Class
