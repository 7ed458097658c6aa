''' <summary>
''' Holds one combo box entry: a value and two display texts. The parameterless constructor starts
''' every field as an empty string, while the three-argument one stores what it is given, Nothing
''' included.
''' </summary>
Public Class ObjectForComboBox
    Private _valueMember As String
    Private _textVN As String
    Private _textEN As String

    Public Sub New()
        _valueMember = String.Empty
        _textVN = String.Empty
        _textEN = String.Empty
    End Sub
    Public Sub New(ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        _valueMember = valueMember
        _textVN = textVN
        _textEN = textEN
    End Sub

    Public Property ValueMember() As String
        Get
            Return _valueMember
        End Get
        Set(ByVal Value As String)
            _valueMember = Value
        End Set
    End Property

    Public Property TextVN() As String
        Get
            Return _textVN
        End Get
        Set(ByVal Value As String)
            _textVN = Value
        End Set
    End Property

    Public Property TextEN() As String
        Get
            Return _textEN
        End Get
        Set(ByVal Value As String)
            _textEN = Value
        End Set
    End Property
    ' Names frmReceivableBalance binds its search options by: the value of the by-ID option and
    ' the display members (Vietnamese, English).
    Public Const mc_ID As String = "ID"
    ''' <summary>
    ''' These strings equal the TextVN and TextEN property names, so renaming either property breaks
    ''' any binding that uses them.
    ''' </summary>
    Public Const mc_Value As String = "TextVN"
    Public Const mc_Text As String = "TextEN"
End Class
