' Sends an IncomeVoucherEntity, or a free list of parameters, to the GetActionIncomeV stored
' procedure together with an @Action value, and returns every result set it produces in one
' DataSet. GetAction copies sixteen voucher fields onto parameters named after them and turns
' unset dates into absent values; GetActionByAr leaves the naming to the caller. Both allow 1000
' seconds per call and swallow exceptions after showing the message.
Imports System.Data.SqlClient
Public Class IncomeVoucherDataAccess : Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.IncomeVoucherEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                sqlCom.Parameters.AddWithValue("@ID", obj.ID)
                sqlCom.Parameters.AddWithValue("@Amount", obj.Amount)
                ' A Date whose year is 1900 or earlier counts as unset. For a default Date (year
                ' 1), IIf yields Nothing, so the parameter carries no value and the procedure's
                ' default applies instead of a year-1 datetime.
                sqlCom.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                sqlCom.Parameters.AddWithValue("@Description", obj.Description)
                sqlCom.Parameters.AddWithValue("@Doccument", obj.Doccument)
                sqlCom.Parameters.AddWithValue("@Number", obj.Number)
                sqlCom.Parameters.AddWithValue("@RootID", obj.RootID)
                sqlCom.Parameters.AddWithValue("@Status", obj.Status)
                sqlCom.Parameters.AddWithValue("@ObjectID", obj.ObjectID)
                sqlCom.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                sqlCom.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                sqlCom.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                sqlCom.Parameters.AddWithValue("@UserID", obj.UserID)
                sqlCom.Parameters.AddWithValue("@IncomeID", obj.IncomeID)
                sqlCom.Parameters.AddWithValue("@IncomeName", obj.IncomeName)
                sqlCom.Parameters.AddWithValue("@StoreID", obj.StoreID)
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            ' 1000 seconds, against SqlCommand's 30-second default, gives long-running actions
            ' time to finish before the command times out.
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionIncomeV"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Indexing Tables(0) on this empty DataSet throws, so callers reading the first table
            ' need to check Tables.Count first.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' Names come straight from each entry's Param, so they must match the procedure's
                ' parameter names; an item that is not a SqlParamValueEntity fails the cast.
                For Each item As EntityTier.SqlParamValueEntity In arParamValue
                    sqlCom.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If

            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 1000
            sqlCom.CommandText = "GetActionIncomeV"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
