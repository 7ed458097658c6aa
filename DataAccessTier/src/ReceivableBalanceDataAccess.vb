Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
''' <summary>
''' Wraps spd_ReceivableBalance. The bound values are a store, customer and year, an opening debit
''' and credit, and twelve numbered debit and twelve numbered credit slots.
''' </summary>
Public Class ReceivableBalanceDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ReceivableBalanceEntity = Nothing) As DataSet
        Try
            Dim ds2 As DataSet = New DataSet()
            Dim oCommand As SqlCommand = New SqlCommand
            oCommand.Connection = BaseData.OpenConnection()
            oCommand.Parameters.AddWithValue("@Action", Action)
            If Not obj Is Nothing Then
                ' The With block evaluates obj once, and each .Member inside reads from that same
                ' object.
                With obj
                    ' Unlike the other classes, this one applies no date cutoff; every value is
                    ' bound as it stands, with its SQL type inferred from the property type.
                    oCommand.Parameters.AddWithValue("@StoreID", .StoreID)
                    oCommand.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    oCommand.Parameters.AddWithValue("@Year", .Year)
                    oCommand.Parameters.AddWithValue("@OpenDebit", .OpenDebit)
                    oCommand.Parameters.AddWithValue("@OpenCredit", .OpenCredit)
                    ' The two-digit suffix is part of the parameter name. Month 1 binds only as
                    ' @Debit01, never as @Debit1, and the procedure must declare the same names.
                    oCommand.Parameters.AddWithValue("@Debit01", .Debit01)
                    oCommand.Parameters.AddWithValue("@Debit02", .Debit02)
                    oCommand.Parameters.AddWithValue("@Debit03", .Debit03)
                    oCommand.Parameters.AddWithValue("@Debit04", .Debit04)
                    oCommand.Parameters.AddWithValue("@Debit05", .Debit05)
                    oCommand.Parameters.AddWithValue("@Debit06", .Debit06)
                    oCommand.Parameters.AddWithValue("@Debit07", .Debit07)
                    oCommand.Parameters.AddWithValue("@Debit08", .Debit08)
                    oCommand.Parameters.AddWithValue("@Debit09", .Debit09)
                    oCommand.Parameters.AddWithValue("@Debit10", .Debit10)
                    oCommand.Parameters.AddWithValue("@Debit11", .Debit11)
                    oCommand.Parameters.AddWithValue("@Debit12", .Debit12)
                    ' Credit months follow the same twelve-slot, zero-padded naming as the debit
                    ' months above.
                    oCommand.Parameters.AddWithValue("@Credit01", .Credit01)
                    oCommand.Parameters.AddWithValue("@Credit02", .Credit02)
                    oCommand.Parameters.AddWithValue("@Credit03", .Credit03)
                    oCommand.Parameters.AddWithValue("@Credit04", .Credit04)
                    oCommand.Parameters.AddWithValue("@Credit05", .Credit05)
                    oCommand.Parameters.AddWithValue("@Credit06", .Credit06)
                    oCommand.Parameters.AddWithValue("@Credit07", .Credit07)
                    oCommand.Parameters.AddWithValue("@Credit08", .Credit08)
                    oCommand.Parameters.AddWithValue("@Credit09", .Credit09)
                    oCommand.Parameters.AddWithValue("@Credit10", .Credit10)
                    oCommand.Parameters.AddWithValue("@Credit11", .Credit11)
                    oCommand.Parameters.AddWithValue("@Credit12", .Credit12)
                End With
            End If
            ' Allows 1000 seconds instead of the 30-second default.
            oCommand.CommandType = CommandType.StoredProcedure
            oCommand.CommandTimeout = 1000
            oCommand.CommandText = "spd_ReceivableBalance"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            da.Fill(ds2)
            GetAction = ds2
        Catch ex As Exception
            MsgBox(ex.ToString)
            GetAction = New DataSet
        End Try
    End Function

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
            oCommand.CommandText = "spd_ReceivableBalance"
            Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
            ' The procedure's result sets become tables in ds2 in the order it returns them.
            da.Fill(ds2)
            GetActionByAr = ds2
        Catch ex As Exception
            MsgBox(ex.Message)
            GetActionByAr = New DataSet
        End Try
    End Function

End Class
