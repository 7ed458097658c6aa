Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
Public Class ReceiptDataAccess
    Inherits BaseData
#Region "Action"
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ReceiptEntity = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                oCommand.Parameters.AddWithValue("@ID", obj.ID)
                oCommand.Parameters.AddWithValue("@Amount", obj.Amount)
                ' Any year up to 1900, including an unset 1/1/0001, is passed as Nothing. The
                ' parameter is then omitted and the procedure default is used. The same rule
                ' applies to UpdateTime below.
                oCommand.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                oCommand.Parameters.AddWithValue("@Description", obj.Description)
                oCommand.Parameters.AddWithValue("@Doccument", obj.Doccument)
                oCommand.Parameters.AddWithValue("@Number", obj.Number)
                oCommand.Parameters.AddWithValue("@RootID", obj.RootID)
                oCommand.Parameters.AddWithValue("@Status", obj.Status)
                oCommand.Parameters.AddWithValue("@CustomerID", obj.CustomerID)
                oCommand.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                oCommand.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                oCommand.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                oCommand.Parameters.AddWithValue("@UserID", obj.UserID)
                oCommand.Parameters.AddWithValue("@StoreID", obj.StoreID)
                oCommand.Parameters.AddWithValue("@ExportID", obj.ExportID)
                oCommand.Parameters.AddWithValue("@ReceiptType", obj.ReceiptType)
                oCommand.Parameters.AddWithValue("@IncomeID", obj.IncomeID)
            End If
            ' Raises the 30-second SqlCommand default so that long procedure actions are not cut
            ' off early.
            oCommand.CommandType = CommandType.StoredProcedure
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_Receipt"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            GetAction = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetAction = New DataSet
        End Try
    End Function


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
            oCommand.CommandText = "spd_Receipt"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            ' Fill opens a closed connection and closes it again afterwards. If OpenConnection
            ' hands back an already open connection, it stays open after this call.
            da.Fill(ds2)
            GetActionByAr = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetActionByAr = New DataSet
        End Try
    End Function

#End Region
End Class
