''' <summary>
''' Runs the stored procedure InnerExportImportDetailProcedure and returns whatever result sets it
''' produces as a DataSet. The caller chooses the branch with an action string. GetAction fills the
''' procedure's parameters from every property of an InnerExportImportDetailEntity, while
''' GetActionByAr takes an arbitrary list of name/value pairs. Both methods share the same path:
''' connection from the base class, parameters, a 1000-second timeout, then SqlDataAdapter.Fill. On
''' any exception, both show a message box and return an empty DataSet, so callers see zero tables
''' instead of an error.
''' </summary>
Public Class InnerExportImportDetailDataAccess
    Inherits BaseData

#Region "Members"

#End Region


#Region "Methods"
    ''' <summary>
    ''' When obj is given, every entity field is bound, so the procedure must accept all of these
    ''' parameters whatever the action.
    ''' </summary>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.InnerExportImportDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            ' Without an entity, @Action is the only parameter sent, so the procedure has to
            ' handle each action that needs no row data.
            If (Not obj Is Nothing) Then
                With obj
                    sql.Parameters.AddWithValue("@ID", .ID)
                    sql.Parameters.AddWithValue("@InnerExportID", .InnerExportID)
                    sql.Parameters.AddWithValue("@StoreID", .StoreID)


                    sql.Parameters.AddWithValue("@UnitId", .UnitID)
                    sql.Parameters.AddWithValue("@UnitId2", .UnitID2)
                    sql.Parameters.AddWithValue("@ProductId", .ProductID)
                    sql.Parameters.AddWithValue("@Code", .Code)
                    sql.Parameters.AddWithValue("@ProductIDParent", .ProductIDParent)
                    sql.Parameters.AddWithValue("@Description", .Description)
                    sql.Parameters.AddWithValue("@Note", .Note)
                    sql.Parameters.AddWithValue("@Quantity", .Quantity)
                    sql.Parameters.AddWithValue("@Quantity2", .Quantity2)

                    sql.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    sql.Parameters.AddWithValue("@UnitPrice2", .UnitPrice2)
                    sql.Parameters.AddWithValue("@Amount", .Amount)
                    sql.Parameters.AddWithValue("@Amount2", .Amount2)

                    sql.Parameters.AddWithValue("@TaxRate", .TaxRate)
                    sql.Parameters.AddWithValue("@TaxAmount", .TaxAmount)
                    sql.Parameters.AddWithValue("@TaxAmount2", .TaxAmount2)

                    sql.Parameters.AddWithValue("@AddCostAmount", .AddCostAmount)
                    sql.Parameters.AddWithValue("@ImportTaxAmount", .ImportTaxAmount)
                    sql.Parameters.AddWithValue("@AddCostAmount2", .AddCostAmount2)
                    sql.Parameters.AddWithValue("@ImportTaxAmount2", .ImportTaxAmount2)

                    ' An unset Date has year 1, which is at or below 1900, so it is bound as
                    ' Nothing instead of that date. A value such as year 2021 passes through
                    ' unchanged. IIf evaluates both branches and returns Object.
                    sql.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    sql.Parameters.AddWithValue("@UserId", .UserID)

                    sql.Parameters.AddWithValue("@Spec", .Spec)
                End With
            End If
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandTimeout = 1000
            sql.CommandText = "InnerExportImportDetailProcedure"

            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            ' Fill adds one table per result set (Table, Table1, …) into ds, in the order the
            ' procedure returns them.
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Shows the full exception text, stack trace included. The empty DataSet has no
            ' tables, so callers must check Tables.Count before reading Tables(0).
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    ''' <summary>
    ''' Lets callers send any subset of parameters. Names and values come straight from the list, so
    ''' they must match what the procedure expects for the given action.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            If (Not arrSql Is Nothing) Then
                ' Each list element is cast to SqlParamValueEntity. Any other element type throws
                ' inside the Try, which leads to a message box and an empty DataSet.
                For Each param As EntityTier.SqlParamValueEntity In arrSql
                    sql.Parameters.AddWithValue(param.Param, param.Value)
                Next
            End If
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandTimeout = 1000
            sql.CommandText = "InnerExportImportDetailProcedure"

            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Unlike GetAction, this shows only the exception message.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region
End Class
