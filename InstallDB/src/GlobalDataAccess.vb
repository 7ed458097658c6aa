' Runs the single stored procedure spGlobal, always passing an Action parameter that selects what
' it does plus caller-supplied named parameters, and returns every result set it yields as a
' DataSet. GetAction takes parallel name and value arrays, GetActionByAr an ArrayList of
' SqlParamValueEntity items; otherwise both build the command the same way.
Imports System.Data.SqlClient

Public Class GlobalDataAccess
    Inherits BaseData
    Private Const spName As String = "spGlobal"
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal params As String() = Nothing, _
                                                Optional ByVal values As Object() = Nothing) As DataSet
        Try
            Dim dset As New DataSet
            Dim objCommand As New SqlCommand
            objCommand.Connection = OpenConnection()
            objCommand.Parameters.AddWithValue("Action", Action)
            ' Parameters are added only when both arrays are given; values is indexed by the
            ' position in params, so it must hold at least as many elements, e.g. two names need
            ' two values.
            If params IsNot Nothing And values IsNot Nothing Then
                For idx As Integer = 0 To params.Length - 1
                    objCommand.Parameters.AddWithValue(params(idx).ToString, values(idx))
                Next
            End If
            objCommand.CommandType = CommandType.StoredProcedure
            ' The timeout is 1000 seconds, far above the 30-second SqlCommand default, so
            ' long-running procedures are not cut off.
            objCommand.CommandTimeout = 1000
            objCommand.CommandText = spName
            Dim objAdapter As New SqlDataAdapter(objCommand)
            objAdapter.Fill(dset)
            Return dset
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, _
                                  Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim dset As New DataSet
            Dim objCommand As New SqlCommand
            objCommand.Connection = OpenConnection()
            objCommand.Parameters.AddWithValue("Action", Action)
            If arrSql IsNot Nothing Then
                Dim item As SqlParamValueEntity
                For Each item In arrSql
                    objCommand.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If
            objCommand.CommandType = CommandType.StoredProcedure
            objCommand.CommandTimeout = 1000
            objCommand.CommandText = spName
            Dim objAdapter As New SqlDataAdapter(objCommand)
            objAdapter.Fill(dset)
            Return dset
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
