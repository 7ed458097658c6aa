' Holds one logo record: a string ID, the image bytes and a Hide value kept as text. It is filled
' from a DataRow or DataRowView with ID, Value and Hide columns, where database nulls become
' Nothing, or from an ID and bytes.
Option Explicit On 

Public Class LogoEntity
    Private _id As String, _value As Byte(), _hide As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal dr As Data.DataRow)
        ' CStr and CType pass Nothing through, so a null column leaves the field Nothing rather
        ' than an empty string or array.
        Me._id = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
        Me._value = CType(IIf(IsDBNull(dr("Value")), Nothing, dr("Value")), Byte())
        Me._hide = CStr(IIf(IsDBNull(dr("Hide")), Nothing, dr("Hide")))
    End Sub

    Public Sub New(ByVal dr As Data.DataRowView)
        Me._id = CStr(IIf(IsDBNull(dr("ID")), Nothing, dr("ID")))
        Me._value = CType(IIf(IsDBNull(dr("Value")), Nothing, dr("Value")), Byte())
        Me._hide = CStr(IIf(IsDBNull(dr("Hide")), Nothing, dr("Hide")))
    End Sub

    Public Sub New(ByVal ID As String, ByVal value As Byte())
        ' Hide is left Nothing by this constructor.
        Me._id = ID : Me._value = value
    End Sub

    Public Property Value() As Byte()
        Get
            Return Me._value
        End Get
        Set(ByVal Value As Byte())
            Me._value = Value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return Me._id
        End Get
        Set(ByVal Value As String)
            Me._id = Value
        End Set
    End Property

    Public Property Hide() As String
        Get
            Return Me._hide
        End Get
        Set(ByVal Value As String)
            Me._hide = Value
        End Set
    End Property
End Class
