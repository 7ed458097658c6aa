''' <summary>
''' Shared ID, name, user, update-time and note properties that the entity classes inherit.
''' </summary>
Public Class BaseEntity
    Public Property ID As String
    Public Property Name As String
    Public Property Name2 As String
    Public Property UserID As String
    Public Property UpdateTime As Date
    Public Property Note As String
End Class
