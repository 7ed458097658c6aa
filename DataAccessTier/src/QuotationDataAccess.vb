' Runs the spQuotation stored procedure for quotation headers and returns its result sets as a
' DataSet. GetAction copies every field of a QuotationEntity into a named parameter and turns
' early-year dates into Nothing. GetActionByAr lets the caller send only the parameters a given
' Action needs. Both build a new command per call, send @Action first, and allow up to 1000
' seconds. On failure, both show a message box and return an empty DataSet.
Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports EntityTier
Public Class QuotationDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As QuotationEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' Without an entity only @Action is sent. With one, all 29 fields are sent, so the
            ' procedure receives whatever default value each property holds when the caller left
            ' it unset.
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Sign", .Sign)
                    cmd.Parameters.AddWithValue("@Number", .Number)
                    ' Date, EndDate and UpdateTime share one rule: a year of 1900 or earlier
                    ' becomes Nothing. So a value with year 1, as an unassigned DateTime has, is
                    ' not sent as a date, while one with year 1901 passes through unchanged.
                    cmd.Parameters.AddWithValue("@Date", IIf(.Date.Year <= 1900, Nothing, .Date))
                    cmd.Parameters.AddWithValue("@EndDate", IIf(.EndDate.Year <= 1900, Nothing, .EndDate))
                    cmd.Parameters.AddWithValue("@Contact", .Contact)
                    cmd.Parameters.AddWithValue("@CustomerAddress", .CustomerAddress)
                    cmd.Parameters.AddWithValue("@CustomerID", .CustomerID)
                    cmd.Parameters.AddWithValue("@CustomerName", .CustomerName)
                    cmd.Parameters.AddWithValue("@DeliveryTerm", .DeliveryTerm)
                    cmd.Parameters.AddWithValue("@Discount", .Discount)
                    cmd.Parameters.AddWithValue("@Fax", .Fax)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@paymentTerm", .paymentTerm)
                    cmd.Parameters.AddWithValue("@PriceEffect", .PriceEffect)
                    cmd.Parameters.AddWithValue("@ProfitRate", .ProfitRate)
                    cmd.Parameters.AddWithValue("@Tel", .Tel)
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@Status", .Status)
                    cmd.Parameters.AddWithValue("@RootID", .RootID)
                    cmd.Parameters.AddWithValue("@Email", .Email)
                    cmd.Parameters.AddWithValue("@Chat", .Chat)
                    cmd.Parameters.AddWithValue("@Tolerance", .Tolerance)
                    cmd.Parameters.AddWithValue("@contactMobile", .contactMobile)
                    cmd.Parameters.AddWithValue("@offered", .offered)
                    cmd.Parameters.AddWithValue("@offeredMobile", .offeredMobile)
                    cmd.Parameters.AddWithValue("@offeredEmail", .offeredEmail)
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuotation"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' This path shows ex.ToString, including the stack trace, whereas GetActionByAr shows
            ' only ex.Message. Either way the caller gets an empty DataSet with no tables.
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
            ' The ArrayList must hold only SqlParamValueEntity items. Each Param is used verbatim
            ' as the parameter name and each Value as its value, added in list order after
            ' @Action.
            If arrSql IsNot Nothing Then
                For Each p As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(p.Param, p.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuotation"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
End Class
