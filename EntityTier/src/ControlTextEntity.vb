''' <summary>
''' Holds a named entry with the texts VnText and EnText and two file strings, File1 and File2. The
''' parameterless constructor sets all five to String.Empty. ReSet instead sets them to Nothing, so
''' a reset object and a fresh object differ: a fresh one returns "" while a reset one returns
''' Nothing. Code that compares a value with "" or calls string methods on it must allow for both.
''' The DataRow constructor also maps a database null in the "Name", "VnText", "EnText", "File1" or
''' "File2" columns to Nothing. No DataRowView constructor is provided here.
''' </summary>
Public Class ControlTextEntity

    Private _Name As String
    Private _VnText As String
    Private _EnText As String
    Private _File1 As String
    Private _File2 As String


    Public Sub New()
        _Name = String.Empty
        _VnText = String.Empty
        _EnText = String.Empty
        _File1 = String.Empty
        _File2 = String.Empty
    End Sub

    Public Sub New(ByVal sName As String, ByVal sVnText As String, ByVal sEnText As String, ByVal sFile1 As String, ByVal sFile2 As String)
        _Name = sName
        _VnText = sVnText
        _EnText = sEnText
        _File1 = sFile1
        _File2 = sFile2
    End Sub

    Public Sub New(ByVal dr As DataRow)
        _Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _VnText = IIf(IsDBNull(dr("VnText")), Nothing, dr("VnText"))
        _EnText = IIf(IsDBNull(dr("EnText")), Nothing, dr("EnText"))
        _File1 = IIf(IsDBNull(dr("File1")), Nothing, dr("File1"))
        _File2 = IIf(IsDBNull(dr("File2")), Nothing, dr("File2"))
    End Sub


    Public Sub ReSet()
        _Name = Nothing
        _VnText = Nothing
        _EnText = Nothing
        _File1 = Nothing
        _File2 = Nothing

    End Sub

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property


    Public Property VnText() As String
        Get
            Return _VnText
        End Get
        Set(ByVal value As String)
            _VnText = value
        End Set
    End Property

    Public Property EnText() As String
        Get
            Return _EnText
        End Get
        Set(ByVal value As String)
            _EnText = value
        End Set
    End Property

    Public Property File1() As String
        Get
            Return _File1
        End Get
        Set(ByVal value As String)
            _File1 = value
        End Set
    End Property

    Public Property File2() As String
        Get
            Return _File2
        End Get
        Set(ByVal value As String)
            _File2 = value
        End Set
    End Property
End Class
