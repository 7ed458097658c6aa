' Builds an income item on BaseEntity, filling the inherited ID, Name and Note either from
' arguments or from a DataRow or DataRowView, with DBNull turned into Nothing. It also exposes
' constant search keys for matching a chosen search value.
Imports System

Public Class IncomeEntity
    Inherits BaseEntity
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal _id As String, ByVal _name As String, ByVal _note As String)
        MyBase.New()
        ID = _id
        Name = _name
        Note = _note
    End Sub

    Public Sub New(ByVal dr As DataRow)
        MyBase.New()
        ID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        Name = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        Note = IIf(IsDBNull(dr.Item("Note")), Nothing, dr.Item("Note"))
    End Sub
    ''' <summary>
    ''' Reads the same three columns as the DataRow constructor.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        MyBase.New()
        ID = IIf(IsDBNull(dr.Item("ID")), Nothing, dr.Item("ID"))
        Name = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        Note = IIf(IsDBNull(dr.Item("Note")), Nothing, dr.Item("Note"))
    End Sub

    ' Search keys frmIncomeChoice compares the chosen (upper-cased) search value with.
    Public Const strID As String = "ID"
    Public Const strName As String = "NAME"
End Class
