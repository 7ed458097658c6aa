''' <summary>
''' Holds four permission flags (add, delete, edit, print) that are decoded from an integer in which
''' 1, 2, 4 and 8 mark each flag. It also holds a separate Value and two name strings per flag. The
''' integer constructor sets the flags once. After that, each flag and Value can be changed on its
''' own without touching the others.
''' </summary>
Public Class RightEntity
    Private _IsAdd1 As Boolean = False
    Private _IsDelete1 As Boolean = False
    Private _IsEdit1 As Boolean = False
    Private _IsPrint1 As Boolean = False
    ''' <summary>
    ''' The constructor never stores its argument here, so this stays 0 until the Value property is
    ''' assigned and need not match the flags.
    ''' </summary>
    Private _value As Integer
    ''' <summary>
    ''' The bit value of each flag. The constructor takes them off the value it is given.
    ''' </summary>
    Private _addValue As Integer = 1
    Private _deleteValue As Integer = 2
    Private _editValue As Integer = 4
    Private _printValue As Integer = 8

    ''' <summary>
    ''' Each name is read once, when the object is built, from f.ao with a fixed numeric key, and
    ''' the class never changes it.
    ''' </summary>
    Private _addName As String = f.ao(1006967592)
    Private _deleteName As String = f.ao(1006967591)
    Private _editName As String = f.ao(1006967005)
    Private _PrintName As String = f.ao(1006966990)
    Private _addName2 As String = f.ao(1006966983)
    Private _deleteName2 As String = f.ao(1006967037)
    Private _editName2 As String = f.ao(1006967022)
    Private _PrintName2 As String = f.ao(1006967013)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' An argument of zero or less skips the loop and leaves every flag false.
    ''' </summary>
    Public Sub New(ByVal value As Integer)
        Dim temp_Value As Integer = value
        ' Each pass takes off the largest flag value that still fits, so 13 becomes 5 (print),
        ' then 1 (edit), then 0 (add). Every positive number matches one branch, so the loop
        ' always ends. A value above 15, such as 24, only sets print, taking 8 off three times.
        While (temp_Value > 0)
            If (temp_Value >= _printValue) Then
                _IsPrint1 = True
                temp_Value = temp_Value - _printValue
            ElseIf (temp_Value >= _editValue) Then
                _IsEdit1 = True
                temp_Value = temp_Value - _editValue
            ElseIf (temp_Value >= _deleteValue) Then
                _IsDelete1 = True
                temp_Value = temp_Value - _deleteValue
            ElseIf (temp_Value = _addValue) Then
                _IsAdd1 = True
                temp_Value = 0
            End If
        End While

    End Sub

    ''' <summary>
    ''' Each flag setter changes only its own flag and leaves Value and the other flags as they are.
    ''' </summary>
    Public Property isAdd() As Boolean
        Get
            Return _IsAdd1
        End Get
        Set(ByVal value As Boolean)
            _IsAdd1 = value
        End Set
    End Property
    Public Property isDelete() As Boolean
        Get
            Return _IsDelete1
        End Get
        Set(ByVal value As Boolean)
            _IsDelete1 = value
        End Set
    End Property
    Public Property isEdit() As Boolean
        Get
            Return _IsEdit1
        End Get
        Set(ByVal value As Boolean)
            _IsEdit1 = value
        End Set
    End Property
    Public Property isPrint() As Boolean
        Get
            Return _IsPrint1
        End Get
        Set(ByVal value As Boolean)
            _IsPrint1 = value
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal value As Integer)
            _value = value
        End Set
    End Property


    ''' <summary>
    ''' These read-only values let callers add bits together into a number for the integer
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property AddValue() As Integer
        Get
            Return _addValue
        End Get

    End Property

    Public ReadOnly Property DeleteValue() As Integer
        Get
            Return _deleteValue
        End Get

    End Property

    Public ReadOnly Property EditValue() As Integer
        Get
            Return _editValue
        End Get

    End Property

    Public ReadOnly Property PrintValue() As Integer
        Get
            Return _printValue
        End Get

    End Property

    Public ReadOnly Property AddName() As String
        Get
            Return _addName
        End Get

    End Property

    Public ReadOnly Property DeleteName() As String
        Get
            Return _deleteName
        End Get

    End Property

    Public ReadOnly Property EditName() As String
        Get
            Return _editName
        End Get

    End Property

    Public ReadOnly Property PrintName() As String
        Get
            Return _PrintName
        End Get

    End Property


    ''' <summary>
    ''' These return the second name string for each flag, each taken from its own f.ao key.
    ''' </summary>
    Public ReadOnly Property AddName2() As String
        Get
            Return _addName2
        End Get

    End Property

    Public ReadOnly Property DeleteName2() As String
        Get
            Return _deleteName2
        End Get

    End Property

    Public ReadOnly Property EditName2() As String
        Get
            Return _editName2
        End Get

    End Property

    Public ReadOnly Property PrintName2() As String
        Get
            Return _PrintName2
        End Get

    End Property

End Class
