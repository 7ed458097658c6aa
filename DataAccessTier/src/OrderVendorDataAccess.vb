' Runs the stored procedure appOrderVendor and returns its result sets in a DataSet. It follows
' the same pattern as OrderDataAccess but sends vendor and receiver fields in place of customer
' ones. GetAction maps the fields of an OrderVendorEntity to named parameters, and GetActionByAr
' lets the caller choose the parameters through SqlParamValueEntity pairs. In both, the action
' value is added first and the command runs with a 1000-second timeout. Any exception is shown to
' the user and turned into an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class OrderVendorDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As OrderVendorEntity = Nothing) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Try
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue(My.Resources.constAction, Action)
            ' If obj is omitted, only the action value is sent. If obj is given, all fields below
            ' are sent on every call, whatever the action, and each parameter name is read from
            ' the project resources.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue(My.Resources.constID, .ID)
                    cmd.Parameters.AddWithValue(My.Resources.constNumber, .Number)
                    ' A date in year 1900 or earlier is sent as Nothing rather than as a date. An
                    ' unset DateTime (1/1/0001) and 12/31/1900 are both replaced, while 1/1/1901
                    ' is passed unchanged. The same check applies to BeginDateOfPayment,
                    ' ReceivedDate, UpdateTime and DeliveryDate.
                    cmd.Parameters.AddWithValue(My.Resources.constDate, IIf(.Date.Year <= 1900, Nothing, .Date))
                    cmd.Parameters.AddWithValue(My.Resources.constSign, .Sign)
                    cmd.Parameters.AddWithValue(My.Resources.constBeginDateOfPayment, IIf(.BeginDateOfPayment.Year <= 1900, Nothing, .BeginDateOfPayment))
                    cmd.Parameters.AddWithValue(My.Resources.constNumberDateOfPayment, .NumberDateOfPayment)
                    cmd.Parameters.AddWithValue(My.Resources.constDeposit, .Deposit)
                    cmd.Parameters.AddWithValue(My.Resources.constReceivedDate, IIf(.ReceivedDate.Year <= 1900, Nothing, .ReceivedDate))
                    cmd.Parameters.AddWithValue(My.Resources.constReceiver, .Receiver)
                    cmd.Parameters.AddWithValue(My.Resources.constVendorID, .VendorID)
                    cmd.Parameters.AddWithValue(My.Resources.constVendorName, .VendorName)
                    cmd.Parameters.AddWithValue(My.Resources.constVendorAddress, .VendorAddress)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryStatus, .DeliveryStatus)
                    cmd.Parameters.AddWithValue(My.Resources.constFax, .Fax)
                    cmd.Parameters.AddWithValue(My.Resources.constNote, .Note)
                    cmd.Parameters.AddWithValue(My.Resources.constPaymentTerm, .paymentTerm)
                    cmd.Parameters.AddWithValue(My.Resources.constQuotationID, .QuotationID)
                    cmd.Parameters.AddWithValue(My.Resources.constOrderVendorStatus, .OrderVendorStatus)
                    cmd.Parameters.AddWithValue(My.Resources.constTel, .Tel)
                    cmd.Parameters.AddWithValue(My.Resources.constUpdateTime, IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue(My.Resources.constUserID, .UserID)
                    cmd.Parameters.AddWithValue(My.Resources.constStatus, .Status)
                    cmd.Parameters.AddWithValue(My.Resources.constRootID, .RootID)
                    cmd.Parameters.AddWithValue(My.Resources.constExtras, .Extras)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryDate, IIf(.DeliveryDate.Year <= 1900, Nothing, .DeliveryDate))
                    cmd.Parameters.AddWithValue(My.Resources.constStoreID, .StoreID)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryAddress, .DeliveryAddress)
                    cmd.Parameters.AddWithValue(My.Resources.constDeliveryTime, .DeliveryTime)
                    cmd.Parameters.AddWithValue(My.Resources.constReceiverIDAddress, .ReceiverIDAddress)
                    ' ReceiverIDDate is added as it stands, without the year check used for the
                    ' dates above, so whatever the entity holds reaches the procedure unchanged.
                    cmd.Parameters.AddWithValue(My.Resources.constReceiverIDDate, .ReceiverIDDate)
                    cmd.Parameters.AddWithValue(My.Resources.constReceiverIDNumber, .ReceiverIDNumber)
                    cmd.Parameters.AddWithValue(My.Resources.constNoteOther, .NoteOther)
                    cmd.Parameters.AddWithValue(My.Resources.constReceiverTel, .ReceiverTel)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderVendor"
            da = New SqlClient.SqlDataAdapter(cmd)
            ' Fill runs the procedure and adds one DataTable to ds for each result set returned.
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
                ' If arrSql is Nothing or empty, only the action is sent. An element that is not a
                ' SqlParamValueEntity fails the cast and sends control to the Catch.
                For Each sql As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(sql.Param, sql.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "appOrderVendor"
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only ex.Message is shown here, while GetAction shows ex.ToString with the stack
            ' trace.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
