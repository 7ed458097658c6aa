' Runs the stored procedure appOrder and returns its result sets as a DataSet. GetAction builds
' the parameters from an OrderEntity. GetActionByAr instead takes name/value pairs from an
' ArrayList of SqlParamValueEntity. Both add the action value first, take their connection from
' OpenConnection in BaseData and use the same command setup. Neither method throws: any failure is
' shown in a message box and an empty DataSet is returned.
Imports System.Data.SqlClient
Imports EntityTier

Public Class OrderDataAccess
    Inherits BaseData

    ''' <summary>
    ''' If obj is omitted, only the action value is sent. If obj is given, every listed field
    ''' becomes a named parameter whose name is read from the project resources, so changing a
    ''' resource string changes the parameter name the procedure receives.
    ''' </summary>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As OrderEntity = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue(My.Resources.constID, .ID)
                    cmd.Parameters.AddWithValue(My.Resources.constNumber, .Number)
                    ' A date in year 1900 or earlier is sent as Nothing instead of as a date. An
                    ' unset Date (1/1/0001, year 1) and 12/31/1900 are both replaced, while
                    ' 1/1/1901 passes unchanged. The four other IIf date lines below follow the
                    ' same rule.
                    cmd.Parameters.AddWithValue(My.Resources.constDate, IIf(.Date.Year <= 1900, Nothing, .Date))
                    cmd.Parameters.AddWithValue(My.Resources.constSign, .Sign)
                    cmd.Parameters.AddWithValue(My.Resources.constBeginDateOfPayment, IIf(.BeginDateOfPayment.Year <= 1900, Nothing, .BeginDateOfPayment))
                    cmd.Parameters.AddWithValue(My.Resources.constNumberDateOfPayment, .NumberDateOfPayment)
                    cmd.Parameters.AddWithValue(My.Resources.constDeposit, .Deposit)
                    cmd.Parameters.AddWithValue(My.Resources.constReceivedDate, IIf(.ReceivedDate.Year <= 1900, Nothing, .ReceivedDate))
                    cmd.Parameters.AddWithValue(My.Resources.constReceiver, .Receiver)
                    cmd.Parameters.AddWithValue(My.Resources.constCustomerID, .CustomerID)
                    cmd.Parameters.AddWithValue(My.Resources.constCustomerName, .CustomerName)
                    cmd.Parameters.AddWithValue(My.Resources.constCustomerAddress, .CustomerAddress)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryStatus, .DeliveryStatus)
                    cmd.Parameters.AddWithValue(My.Resources.constFax, .Fax)
                    cmd.Parameters.AddWithValue(My.Resources.constNote, .Note)
                    cmd.Parameters.AddWithValue(My.Resources.constPaymentTerm, .paymentTerm)
                    cmd.Parameters.AddWithValue(My.Resources.constQuotationID, .QuotationID)
                    cmd.Parameters.AddWithValue(My.Resources.constOrderStatus, .OrderStatus)
                    cmd.Parameters.AddWithValue(My.Resources.constTel, .Tel)
                    cmd.Parameters.AddWithValue(My.Resources.constUpdateTime, IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue(My.Resources.constUserID, .UserID)
                    cmd.Parameters.AddWithValue(My.Resources.constStatus, .Status)
                    cmd.Parameters.AddWithValue(My.Resources.constRootID, .RootID)
                    cmd.Parameters.AddWithValue(My.Resources.constExtras, .Extras)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryDate, IIf(.DeliveryDate.Year <= 1900, Nothing, .DeliveryDate))
                    cmd.Parameters.AddWithValue(My.Resources.constEmployeeID, .EmployeeID)
                    cmd.Parameters.AddWithValue(My.Resources.constStoreID, .StoreID)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so a call can run for about 16.7 minutes before it times
            ' out and lands in the Catch.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrder"
            da = New SqlClient.SqlDataAdapter(cmd)
            ' Fill adds one table to ds for each result set the procedure returns.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Callers see a failure only as a DataSet with no tables, the same shape as a
            ' procedure that returns nothing.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    ''' <summary>
    ''' Each element must be a SqlParamValueEntity; any other type fails the cast in the loop and
    ''' ends in the Catch. Names are not checked for duplicates.
    ''' </summary>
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
                For Each sql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(sql.Param, sql.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrder"
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the message is shown here, whereas GetAction shows the full exception text.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
