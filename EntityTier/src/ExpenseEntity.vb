''' <summary>
''' Holds a named expense item with only the inherited ID, Name and Note, built from values or from
''' a data row whose three labelled columns map DBNull to Nothing.
''' </summary>
Public Class ExpenseEntity
    Inherits BaseEntity
    Public Sub New()
    End Sub

    Public Sub New(ByVal _id As String, ByVal _name As String, ByVal _note As String)
        Me.ID = _id
        Me.Name = _name
        Me.Note = _note
    End Sub

    Public Sub New(ByVal dr As DataRow)
        Me.ID = IIf(IsDBNull(dr(labelID)), Nothing, dr(labelID))
        Me.Name = IIf(IsDBNull(dr(labelName)), Nothing, dr(labelName))
        Me.Note = IIf(IsDBNull(dr(labelNote)), Nothing, dr(labelNote))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        Me.ID = IIf(IsDBNull(dr(labelID)), Nothing, dr(labelID))
        Me.Name = IIf(IsDBNull(dr(labelName)), Nothing, dr(labelName))
        Me.Note = IIf(IsDBNull(dr(labelNote)), Nothing, dr(labelNote))
    End Sub
End Class
