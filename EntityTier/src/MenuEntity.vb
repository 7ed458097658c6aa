''' <summary>
''' Holds one menu item, built from a DataRow or DataRowView or from explicit values. With a row,
''' every column read must exist, and each null becomes Nothing, zero or False depending on the
''' field's type. The action value is always stored as an Int32 even though its property and
''' constructor take Object, so each path in converts it with CInt. The other fields keep what they
''' are given.
''' </summary>
Public Class MenuEntity
    Private _itemID As String
    Private _parentID As String
    Private _formID As String
    Private _prompt As String
    Private _prompt2 As String
    Private _picture As String
    Private _command As String
    Private _type As Object
    Private _orderDisplay As Int32
    Private _actionValue As Int32
    Private _limit As Boolean


    Public Sub New()

    End Sub

    Public Sub New(ByVal _itemID As String, _
                   ByVal _parentID As String, _
                   ByVal _formID As String, _
                   ByVal _prompt As String, _
                   ByVal _prompt2 As String, _
                   ByVal _picture As String, _
                   ByVal _command As String, _
                   ByVal _type As Object, _
                   ByVal _orderDisplay As Int32, _
                   ByVal _actionValue As Object, _
                   ByVal _limit As Boolean _
                   )
        ' Parameters share the fields' names, so Me. is what makes each assignment target the
        ' field; without it each line would assign a parameter to itself.
        Me._itemID = _itemID
        Me._parentID = _parentID
        Me._formID = _formID
        Me._prompt = _prompt
        Me._prompt2 = _prompt2
        Me._picture = _picture
        Me._command = _command
        Me._type = _type
        Me._orderDisplay = _orderDisplay
        ' CInt turns a Nothing argument into 0 and throws InvalidCastException on text that is not
        ' numeric.
        Me._actionValue = CInt(_actionValue)
        Me._limit = _limit

    End Sub

    Public Sub New(ByVal dr As Data.DataRow)
        ' Every column named here must be present in the row, or the indexer throws; a DBNull
        ' string column leaves its field Nothing.
        Me._itemID = CStr(IIf(IsDBNull(dr("ItemID")), Nothing, dr("ItemID")))
        Me._parentID = CStr(IIf(IsDBNull(dr("ParentID")), Nothing, dr("ParentID")))
        Me._formID = CStr(IIf(IsDBNull(dr("FormID")), Nothing, dr("FormID")))
        Me._prompt = CStr(IIf(IsDBNull(dr("Prompt")), Nothing, dr("Prompt")))
        Me._prompt2 = CStr(IIf(IsDBNull(dr("Prompt2")), Nothing, dr("Prompt2")))
        Me._picture = CStr(IIf(IsDBNull(dr("Picture")), Nothing, dr("Picture")))
        Me._command = CStr(IIf(IsDBNull(dr("Command")), Nothing, dr("Command")))
        ' Type is kept as the raw column value, whatever its database type, with only DBNull
        ' replaced by Nothing.
        Me._type = IIf(IsDBNull(dr("Type")), Nothing, dr("Type"))
        ' CInt(Nothing) is 0, so a null OrderDisplay or ActionValue reads as 0 and cannot be told
        ' apart from a stored 0; a non-numeric value throws InvalidCastException.
        Me._orderDisplay = CInt(IIf(IsDBNull(dr("OrderDisplay")), Nothing, dr("OrderDisplay")))
        Me._actionValue = CInt(IIf(IsDBNull(dr("ActionValue")), Nothing, dr("ActionValue")))
        ' CBool(Nothing) is False, so a null Limit reads as False.
        Me._limit = CBool(IIf(IsDBNull(dr("Limit")), Nothing, dr("Limit")))
    End Sub

    Public Sub New(ByVal dr As Data.DataRowView)
        Me._itemID = CStr(IIf(IsDBNull(dr("ItemID")), Nothing, dr("ItemID")))
        Me._parentID = CStr(IIf(IsDBNull(dr("ParentID")), Nothing, dr("ParentID")))
        Me._formID = CStr(IIf(IsDBNull(dr("FormID")), Nothing, dr("FormID")))
        Me._prompt = CStr(IIf(IsDBNull(dr("Prompt")), Nothing, dr("Prompt")))
        Me._prompt2 = CStr(IIf(IsDBNull(dr("Prompt2")), Nothing, dr("Prompt2")))
        Me._picture = CStr(IIf(IsDBNull(dr("Picture")), Nothing, dr("Picture")))
        Me._command = CStr(IIf(IsDBNull(dr("Command")), Nothing, dr("Command")))
        Me._type = IIf(IsDBNull(dr("Type")), Nothing, dr("Type"))
        Me._orderDisplay = CInt(IIf(IsDBNull(dr("OrderDisplay")), Nothing, dr("OrderDisplay")))
        ' Goes through the actionValue setter, whose CInt gives the same result as the direct
        ' field assignment in the DataRow constructor.
        Me.actionValue = IIf(IsDBNull(dr("ActionValue")), Nothing, dr("ActionValue"))
        Me._limit = CBool(IIf(IsDBNull(dr("Limit")), Nothing, dr("Limit")))
    End Sub

    Public Property orderDisplay() As Int32

        Get
            Return Me._orderDisplay
        End Get
        Set(ByVal Value As Int32)
            Me._orderDisplay = Value
        End Set
    End Property

    Public Property itemID() As String
        Get
            Return Me._itemID
        End Get
        Set(ByVal Value As String)
            Me._itemID = Value
        End Set
    End Property

    Public Property parentID() As String
        Get
            Return Me._parentID
        End Get
        Set(ByVal Value As String)
            Me._parentID = Value
        End Set
    End Property

    Public Property formID() As String
        Get
            Return Me._formID
        End Get
        Set(ByVal Value As String)
            Me._formID = Value
        End Set
    End Property

    Public Property prompt() As String
        Get
            Return Me._prompt
        End Get
        Set(ByVal Value As String)
            Me._prompt = Value
        End Set
    End Property

    Public Property prompt2() As String
        Get
            Return Me._prompt2
        End Get
        Set(ByVal Value As String)
            Me._prompt2 = Value
        End Set
    End Property

    Public Property picture() As String
        Get
            Return Me._picture
        End Get
        Set(ByVal Value As String)
            Me._picture = Value
        End Set
    End Property

    Public Property command() As String
        Get
            Return Me._command
        End Get
        Set(ByVal Value As String)
            Me._command = Value
        End Set
    End Property

    Public Property type() As Object
        Get
            Return Me._type
        End Get
        Set(ByVal Value As Object)
            Me._type = Value
        End Set
    End Property


    ''' <summary>
    ''' Typed Object for callers, but the setter always stores an Int32 via CInt, so the getter
    ''' returns a boxed Integer; for example, setting "5" reads back as 5, and setting Nothing reads
    ''' back as 0.
    ''' </summary>
    Public Property actionValue() As Object
        Get
            Return Me._actionValue
        End Get
        Set(ByVal Value As Object)
            Me._actionValue = CInt(Value)
        End Set
    End Property

    Public Property Limit() As Boolean
        Get
            Return Me._limit
        End Get
        Set(ByVal Value As Boolean)
            Me._limit = Value
        End Set
    End Property

End Class
