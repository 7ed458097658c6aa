''' <summary>
''' Builds an area record whose ID, Name and Note are stored through the inherited BaseEntity
''' properties. The values come from arguments or from a DataRow or DataRowView, with nulls mapped
''' to Nothing.
''' </summary>
Public Class AreaEntity : Inherits BaseEntity
    Public Sub New()
    End Sub
    Public Sub New(ByVal _id As String, ByVal _name As String, ByVal _note As String)
        MyBase.ID = _id
        MyBase.Name = _name
        MyBase.Note = _note
    End Sub
    Public Sub New(ByVal dr As DataRow)
        MyBase.ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        MyBase.Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        MyBase.Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub
    Public Sub New(ByVal dr As DataRowView)
        MyBase.ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        MyBase.Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        MyBase.Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub
End Class
