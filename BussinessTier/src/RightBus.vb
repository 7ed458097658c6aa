Imports System.Data.SqlClient
Imports EntityTier
Imports DataAccessTier

Public Class RightBus
    Private Shared gl As String

    Public Shared Function getItemRightByValue(value As Integer) As RightEntity
        Dim obj = New RightEntity(value)
        Return obj
    End Function

    ''' <summary>
    ''' The returned reader stays open after this call; the caller must read and close it.
    ''' </summary>
    Public Shared Function ListData() As SqlDataReader
        gl = "sp_Right_GetAll"


        Return RightDataAccess.GetDataReader(gl, Nothing)
    End Function

End Class
