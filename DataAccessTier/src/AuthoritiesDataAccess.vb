' Calls proc_AuthoritiesAction with user, item, status and right values and returns its result
' sets as a DataSet. The three GetAction overloads differ only in which values follow @Action: all
' four from an entity, the user and item, or the user alone. Search sends the four values with no
' @Action. None of these methods catches exceptions, so SQL and connection errors reach the caller
' instead of a message box.
Imports System.Data.SqlClient
Imports EntityTier
Public Class AuthoritiesDataAccess
    Inherits BaseData
    Public Shared Overloads Function GetAction(ByVal Action As String, Optional ByVal obj As AuthoritiesEntity = nothing) As DataSet
        Dim cmd As New SqlCommand
        cmd.CommandText = "proc_AuthoritiesAction"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = OpenConnection()
        cmd.CommandTimeout = 1000
        cmd.Parameters.AddWithValue("@Action", Action)
        If Not obj Is Nothing Then
            With obj
                cmd.Parameters.AddWithValue("@userID", .userID)
                cmd.Parameters.AddWithValue("@itemID", .itemID)
                cmd.Parameters.AddWithValue("@status", .status)
                cmd.Parameters.AddWithValue("@rightValue", .rightValue)
            End With
        End If
        Dim adap As New SqlDataAdapter(cmd)
        Dim DS As New DataSet
        adap.Fill(DS)
        Return DS
    End Function
    Public Shared Overloads Function GetAction(ByVal Action As String, ByVal _userID As String, ByVal _itemID As String) As DataSet
        Dim cmd As New SqlCommand
        cmd.CommandText = "proc_AuthoritiesAction"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = OpenConnection()
        cmd.CommandTimeout = 1000
        cmd.Parameters.AddWithValue("@Action", Action)
        cmd.Parameters.AddWithValue("@userID", _userID)
        cmd.Parameters.AddWithValue("@itemID", _itemID)
        Dim adap As New SqlDataAdapter(cmd)
        Dim DS As New DataSet
        adap.Fill(DS)
        Return DS
    End Function
    Public Shared Overloads Function GetAction(ByVal Action As String, ByVal _userID As String) As DataSet
        Dim cmd As New SqlCommand
        cmd.CommandText = "proc_AuthoritiesAction"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = OpenConnection()
        cmd.CommandTimeout = 1000
        cmd.Parameters.AddWithValue("@Action", Action)
        cmd.Parameters.AddWithValue("@userID", _userID)
        Dim adap As New SqlDataAdapter(cmd)
        Dim DS As New DataSet
        adap.Fill(DS)
        Return DS
    End Function
    Public Shared Function Search(ByVal _userID As String, _
                                  ByVal _itemID As String, _
                                  ByVal _status As Boolean, _
                                  ByVal _rightValue As Integer) As DataSet
        Dim cmd As New SqlCommand
        cmd.CommandText = "proc_AuthoritiesAction"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = OpenConnection()
        cmd.CommandTimeout = 1000
        cmd.Parameters.AddWithValue("@userID", _userID)
        cmd.Parameters.AddWithValue("@itemID", _itemID)
        cmd.Parameters.AddWithValue("@status", _status)
        cmd.Parameters.AddWithValue("@rightValue", _rightValue)
        Dim adap As New SqlDataAdapter(cmd)
        Dim DS As New DataSet
        adap.Fill(DS)
        Return DS
    End Function
End Class
