' Sends export-vendor header records to the spd_Export_Vendor stored procedure and returns its
' result sets as a DataSet. GetAction maps every field of an ExportVendorEntity to a parameter of
' the same name, including the object, status and link IDs. GetActionByAr lets callers pass any
' chosen set of parameters instead. Both methods build the command on a connection from the
' inherited OpenConnection. Both swallow exceptions after showing a message box, and return an
' empty DataSet.
Imports EntityTier

Public Class ExportVendorDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ExportVendorEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("ID", obj.ID)
                    cmd.Parameters.AddWithValue("Sign", obj.Sign)
                    cmd.Parameters.AddWithValue("Number", obj.Number)
                    ' Date and UpdateTime follow one rule. A year of 1900 or less, such as
                    ' 1900-12-31 or the default 1/1/0001, becomes Nothing, so the parameter is
                    ' left unsent and the procedure's default applies. A date of 1901-01-01 passes
                    ' through unchanged.
                    cmd.Parameters.AddWithValue("Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                    cmd.Parameters.AddWithValue("ObjectID", obj.ObjectID)
                    cmd.Parameters.AddWithValue("ObjectName", obj.ObjectName)
                    cmd.Parameters.AddWithValue("ObjectAddress", obj.ObjectAddress)
                    cmd.Parameters.AddWithValue("ObjectTaxCode", obj.ObjectTaxCode)
                    cmd.Parameters.AddWithValue("Deliverer", obj.Deliverer)
                    cmd.Parameters.AddWithValue("Description", obj.Description)
                    ' Parameter names must match the procedure's exactly, including Doccument as
                    ' spelled here.
                    cmd.Parameters.AddWithValue("Doccument", obj.Doccument)
                    cmd.Parameters.AddWithValue("ImportID", obj.ImportID)
                    cmd.Parameters.AddWithValue("UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                    cmd.Parameters.AddWithValue("UserID", obj.UserID)
                    cmd.Parameters.AddWithValue("Status", obj.Status)
                    cmd.Parameters.AddWithValue("RootID", obj.RootID)
                    cmd.Parameters.AddWithValue("StoreID", obj.StoreID)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            ' Both methods here use this procedure name, so the same Action text reaches the same
            ' procedure whichever method builds the parameters.
            cmd.CommandText = "spd_Export_Vendor"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' A failed call still returns a DataSet, so a caller that expects rows must test for
            ' zero tables rather than catch an exception.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            If Not arrSql Is Nothing Then
                ' A Nothing arrSql sends only Action, and so does an empty list, because the loop
                ' body never runs.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Vendor"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
