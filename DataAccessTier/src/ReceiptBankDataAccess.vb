Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
Public Class ReceiptBankDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ReceiptBankEntity = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                ' AddWithValue infers each SQL type from the property's .NET type. A string
                ' property that is Nothing is left out just like the early dates below; it is not
                ' sent as NULL.
                oCommand.Parameters.AddWithValue("@ID", obj.ID)
                oCommand.Parameters.AddWithValue("@Amount", obj.Amount)
                ' An unset DateTime is 1/1/0001 (Year 1), outside SQL datetime's range. Such dates
                ' go as Nothing, and SqlClient leaves out a parameter whose value is Nothing, so
                ' the procedure's own default applies. IIf evaluates both branches.
                oCommand.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                oCommand.Parameters.AddWithValue("@Description", obj.Description)
                oCommand.Parameters.AddWithValue("@Doccument", obj.Doccument)
                oCommand.Parameters.AddWithValue("@Number", obj.Number)
                oCommand.Parameters.AddWithValue("@RootID", obj.RootID)
                oCommand.Parameters.AddWithValue("@Status", obj.Status)
                oCommand.Parameters.AddWithValue("@ObjectID", obj.ObjectID)
                oCommand.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                oCommand.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                ' The cutoff matches @Date: 31 Dec 1900 goes as Nothing, while 1 Jan 1901 is sent
                ' as a DateTime.
                oCommand.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                oCommand.Parameters.AddWithValue("@UserID", obj.UserID)
                oCommand.Parameters.AddWithValue("@StoreID", obj.StoreID)
                oCommand.Parameters.AddWithValue("@BankID", obj.BankID)
                oCommand.Parameters.AddWithValue("@BankName", obj.BankName)
                oCommand.Parameters.AddWithValue("@ReceiptBankType", obj.ReceiptBankType)
                oCommand.Parameters.AddWithValue("@IncomeID", obj.IncomeID)
                oCommand.Parameters.AddWithValue("@ExportID", obj.ExportID)
            End If
            oCommand.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds: 1000 s is about 16.7 minutes.
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_ReceiptBank"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            ' Fill adds one DataTable per result set, named Table, Table1 and so on. A procedure
            ' that returns no result set leaves ds2 with no tables.
            da.Fill(ds2)
            GetAction = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetAction = New DataSet
        End Try
    End Function

    ''' <summary>
    ''' Lets the caller choose the parameters. Each element must be a SqlParamValueEntity, whose
    ''' Param becomes the name and Value the value. Any other element type fails the For Each cast,
    ''' which lands in the Catch and yields an empty DataSet.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                For Each sParamValue As SqlParamValueEntity In arParamValue
                    oCommand.Parameters.AddWithValue(sParamValue.Param, sParamValue.Value)
                Next
            End If
            oCommand.CommandType = CommandType.StoredProcedure
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_ReceiptBank"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            GetActionByAr = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetActionByAr = New DataSet
        End Try
    End Function


End Class
