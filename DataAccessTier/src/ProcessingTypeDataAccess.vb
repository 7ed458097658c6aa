' Runs the spr_ProcessingType stored procedure with an @Action string and optional extra
' parameters, returning its result sets as a DataSet. GetAction takes the values from a
' ProcessingTypeEntity, and GetActionByAr takes them from a list of name/value pairs. Both show
' any exception in a message box and return an empty DataSet.
Imports EntityTier
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class ProcessingTypeDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ProcessingTypeEntity = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@Name", .Name)
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@Note", .Note)

                    cmd.Parameters.AddWithValue("@Rate", .Rate)
                    cmd.Parameters.AddWithValue("@SalePrice", .SalePrice)
                    cmd.Parameters.AddWithValue("@SalePrice2", .SalePrice2)
                    cmd.Parameters.AddWithValue("@Formula", .Formula)

                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_ProcessingType"
            Dim apt As New SqlDataAdapter(cmd)
            ' Fill adds one DataTable per result set, so an action returning no result set leaves
            ' dt with zero tables.
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            ' This shows the full exception text; callers see only an empty DataSet with no
            ' tables.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    ''' <summary>
    ''' Only SqlParamValueEntity items are accepted, and each Param becomes a parameter name
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim dt As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                For Each obj As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spr_ProcessingType"
            Dim apt As New SqlDataAdapter(cmd)
            apt.Fill(dt)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
