''' <summary>
''' Runs the stored procedure InventoriesProcedure for an action string and returns its result sets
''' as a DataSet. GetAction binds every field of an InventoriesEntity as a parameter. The record is
''' keyed by store, product and year, and carries opening values, twelve numbered Qty fields, twelve
''' Qty2 fields and twelve Amt fields. GetActionByAr instead binds a caller-built list of name/value
''' pairs. Both methods use the base-class connection, a 1000-second timeout and
''' SqlDataAdapter.Fill. Both swallow exceptions with a message box and return an empty DataSet.
''' </summary>
Public Class InventoriesDataAccess
    Inherits BaseData

#Region "Members"

#End Region


#Region "Methods"
    ''' <summary>
    ''' With an entity, all forty-two fields are always sent together, so the procedure's parameter
    ''' list must include every one of them, even for actions that use only a few.
    ''' </summary>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.InventoriesEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            ' A Nothing entity sends only @Action, which suits actions that take no row data.
            If (Not obj Is Nothing) Then
                With obj
                    sql.Parameters.AddWithValue("@StoreID", .StoreID)
                    sql.Parameters.AddWithValue("@ProductId", .ProductID)
                    sql.Parameters.AddWithValue("@Year", .Year)
                    sql.Parameters.AddWithValue("@Code", .Code)
                    sql.Parameters.AddWithValue("@OpenQty", .OpenQty)
                    sql.Parameters.AddWithValue("@OpenQty2", .OpenQty2)
                    sql.Parameters.AddWithValue("@OpenAmt", .OpenAmt)
                    ' Qty01 to Qty12 are bound in order, followed by Qty201 to Qty212 and then
                    ' Amt01 to Amt12. Adding a field to the entity means adding its parameter here
                    ' and in the procedure.
                    sql.Parameters.AddWithValue("@Qty01", .Qty01)
                    sql.Parameters.AddWithValue("@Qty02", .Qty02)
                    sql.Parameters.AddWithValue("@Qty03", .Qty03)
                    sql.Parameters.AddWithValue("@Qty04", .Qty04)
                    sql.Parameters.AddWithValue("@Qty05", .Qty05)
                    sql.Parameters.AddWithValue("@Qty06", .Qty06)
                    sql.Parameters.AddWithValue("@Qty07", .Qty07)
                    sql.Parameters.AddWithValue("@Qty08", .Qty08)
                    sql.Parameters.AddWithValue("@Qty09", .Qty09)
                    sql.Parameters.AddWithValue("@Qty10", .Qty10)
                    sql.Parameters.AddWithValue("@Qty11", .Qty11)
                    sql.Parameters.AddWithValue("@Qty12", .Qty12)
                    sql.Parameters.AddWithValue("@Qty201", .Qty201)
                    sql.Parameters.AddWithValue("@Qty202", .Qty202)
                    sql.Parameters.AddWithValue("@Qty203", .Qty203)
                    sql.Parameters.AddWithValue("@Qty204", .Qty204)
                    sql.Parameters.AddWithValue("@Qty205", .Qty205)
                    sql.Parameters.AddWithValue("@Qty206", .Qty206)
                    sql.Parameters.AddWithValue("@Qty207", .Qty207)
                    sql.Parameters.AddWithValue("@Qty208", .Qty208)
                    sql.Parameters.AddWithValue("@Qty209", .Qty209)
                    sql.Parameters.AddWithValue("@Qty210", .Qty210)
                    sql.Parameters.AddWithValue("@Qty211", .Qty211)
                    sql.Parameters.AddWithValue("@Qty212", .Qty212)
                    sql.Parameters.AddWithValue("@Amt01", .Amt01)
                    sql.Parameters.AddWithValue("@Amt02", .Amt02)
                    sql.Parameters.AddWithValue("@Amt03", .Amt03)
                    sql.Parameters.AddWithValue("@Amt04", .Amt04)
                    sql.Parameters.AddWithValue("@Amt05", .Amt05)
                    sql.Parameters.AddWithValue("@Amt06", .Amt06)
                    sql.Parameters.AddWithValue("@Amt07", .Amt07)
                    sql.Parameters.AddWithValue("@Amt08", .Amt08)
                    sql.Parameters.AddWithValue("@Amt09", .Amt09)
                    sql.Parameters.AddWithValue("@Amt10", .Amt10)
                    sql.Parameters.AddWithValue("@Amt11", .Amt11)
                    sql.Parameters.AddWithValue("@Amt12", .Amt12)
                    ' Status is bound last. Because parameters are matched by name, its position
                    ' does not matter.
                    sql.Parameters.AddWithValue("@Status", .Status)
                End With
            End If
            sql.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, so a slow action can block the calling thread for up to
            ' 1000 seconds before it fails.
            sql.CommandTimeout = 1000
            sql.CommandText = "InventoriesProcedure"
            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            ' Each result set becomes its own table in ds, in the order the procedure returns
            ' them.
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Shows the full exception including the stack trace. The returned DataSet has no
            ' tables, so callers must check Tables.Count before indexing.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sql As Data.SqlClient.SqlCommand
            sql = New SqlClient.SqlCommand
            sql.Connection = OpenConnection()
            sql.Parameters.AddWithValue("@Action", Action)
            If (Not arParamValue Is Nothing) Then
                ' Every list element must be a SqlParamValueEntity. Any other element type raises
                ' a cast error inside the Try and yields an empty DataSet.
                For Each param As EntityTier.SqlParamValueEntity In arParamValue
                    sql.Parameters.AddWithValue(param.Param, param.Value)
                Next
            End If
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandTimeout = 1000
            sql.CommandText = "InventoriesProcedure"

            Dim adapter As SqlClient.SqlDataAdapter
            adapter = New SqlClient.SqlDataAdapter(sql)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the exception message is shown here, not the stack trace.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region


End Class
