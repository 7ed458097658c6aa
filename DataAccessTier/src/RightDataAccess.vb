Imports System.Data.SqlClient
Imports System.Data
Imports EntityTier
''' <summary>
''' Wraps spd_Right, either filling a DataSet or returning a live reader.
''' </summary>
Public Class RightDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As RightEntity = Nothing) As DataSet
        Dim oCommand As SqlCommand = New SqlCommand
        oCommand.CommandText = "spd_Right"
        oCommand.CommandType = CommandType.StoredProcedure
        oCommand.Connection = BaseData.OpenConnection()
        oCommand.CommandTimeout = 1000
        oCommand.Parameters.AddWithValue("@Action", Action)
        Dim da As SqlDataAdapter = New SqlDataAdapter(oCommand)
        Dim DS As DataSet = New DataSet()
        da.Fill(DS)
        Return DS
    End Function

    ''' <summary>
    ''' The caller owns the open reader and must close it. No CommandBehavior is passed, so closing
    ''' the reader leaves the connection open.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal Action As String, Optional ByVal obj As RightEntity = Nothing) As SqlDataReader
        Dim oCommand As SqlCommand = New SqlCommand
        oCommand.CommandText = "spd_Right"
        oCommand.CommandType = CommandType.StoredProcedure
        oCommand.Connection = BaseData.OpenConnection()
        oCommand.CommandTimeout = 1000
        oCommand.Parameters.AddWithValue("@Action", Action)
        ' ExecuteReader needs an open connection, so this depends on OpenConnection returning one
        ' that is already open; otherwise it throws InvalidOperationException.
        Dim dr As SqlDataReader = oCommand.ExecuteReader
        Return dr
    End Function

End Class
