' Lists rights by running sp_Right_GetAll and returning its SqlDataReader. It also builds a
' RightEntity straight from an integer without touching the database.
Imports System.Data.SqlClient
Imports EntityTier
Imports DataAccessTier

Public Class RightBus
    Private Shared strAction As String

    Public Shared Function getItemRightByValue(value As Integer) As RightEntity
        Dim obj = New RightEntity(value)
        Return obj
    End Function

    Public Shared Function ListData() As SqlDataReader
        strAction = "sp_Right_GetAll"


        Return RightDataAccess.GetDataReader(strAction, Nothing)
    End Function

End Class
