Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
Public Class SaleReturnDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As SaleReturnEntity = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                With obj
                    ' Inside this With block obj.ID and .ID refer to the same member.
                    oCommand.Parameters.AddWithValue("@ID", obj.ID)
                    oCommand.Parameters.AddWithValue("@Sign", .Sign)
                    oCommand.Parameters.AddWithValue("@Number", .Number)
                    ' A date in or before 1900, such as an unset 1/1/0001, goes as Nothing.
                    ' SqlClient omits that parameter, so the procedure default applies; UpdateTime
                    ' follows the same rule.
                    oCommand.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    oCommand.Parameters.AddWithValue("@ObjectID", .ObjectID)
                    oCommand.Parameters.AddWithValue("@ObjectName", .ObjectName)
                    oCommand.Parameters.AddWithValue("@ObjectAddress", .ObjectAddress)
                    oCommand.Parameters.AddWithValue("@ObjectTaxCode", .ObjectTaxCode)
                    oCommand.Parameters.AddWithValue("@Deliverer", .Deliverer)
                    oCommand.Parameters.AddWithValue("@Description", .Description)
                    oCommand.Parameters.AddWithValue("@Doccument", .Doccument)
                    oCommand.Parameters.AddWithValue("@ExportID", .ExportID)
                    ' Example: an UpdateTime left unset at 1/1/0001 is omitted, so the procedure's
                    ' own default for @UpdateTime applies.
                    oCommand.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    oCommand.Parameters.AddWithValue("@UserID", .UserID)
                    oCommand.Parameters.AddWithValue("@Status", .Status)
                    oCommand.Parameters.AddWithValue("@RootID", .RootID)
                    oCommand.Parameters.AddWithValue("@StoreID", .StoreID)
                    ' Bound with the SQL type that AddWithValue infers from the property type.
                    oCommand.Parameters.AddWithValue("@isDebit", .isDebit)
                End With
            End If
            oCommand.CommandType = CommandType.StoredProcedure
            ' 1000 seconds, about 16.7 minutes, before the command is abandoned.
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_SaleReturn"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            ' Each result set of spd_SaleReturn becomes one table in ds2.
            da.Fill(ds2)
            GetAction = ds2
        Catch ex As Exception
            MsgBox(ex.ToString)
            GetAction = New DataSet
        End Try
    End Function

    ''' <summary>
    ''' The list overload shows only ex.Message on failure. Entries must be SqlParamValueEntity
    ''' objects whose names spd_SaleReturn declares.
    ''' </summary>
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
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_SaleReturn"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            GetActionByAr = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetActionByAr = New DataSet
        End Try
    End Function

End Class
