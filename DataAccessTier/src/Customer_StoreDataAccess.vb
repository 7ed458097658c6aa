' Passes a customer ID and a store ID, or name/value pairs chosen by the caller, to
' Customer_Store_Update_Insert_Select and returns its result sets. GetAction and GetActionByAr
' differ only in where their parameters come from. Both send @ActionMode and turn any error into a
' message box and an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class Customer_StoreDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As Customer_StoreEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    ' When obj is Nothing, neither ID is sent and only @ActionMode reaches the
                    ' procedure.
                    sqlComm.Parameters.AddWithValue("@CustomerID", obj.CustomerID)
                    sqlComm.Parameters.AddWithValue("@StoreID", obj.StoreID)
                End With
            End If
            ' No CommandTimeout is set, so this call gets the 30-second default, unlike the
            ' Customer and Employee classes, which allow 1000 seconds.
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "Customer_Store_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(Action As String, Optional arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (arParamValue IsNot Nothing) Then
                ' The cast to SqlParamValueEntity happens per element, so one wrong element aborts
                ' the whole call into the Catch.
                For Each arr As SqlParamValueEntity In arParamValue
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "Customer_Store_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
