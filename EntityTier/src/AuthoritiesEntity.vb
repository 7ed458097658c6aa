''' <summary>
''' Holds a record in one of two shapes: a language with an integer user number, or a string user ID
''' with an item ID, a Boolean status and an integer right value. Every constructor first calls
''' initialization. It then fills one shape from arguments or, for the second shape, from the
''' UserID, ItemID, Status and RightValue columns of a DataRow or DataRowView.
''' </summary>
Public Class AuthoritiesEntity

#Region " Class Member Declarations "
    Private m_languageid As String
    ''' <summary>
    ''' The integer user number and the string user ID are separate fields. Each constructor sets at
    ''' most one of them, and the other keeps its default.
    ''' </summary>
    Private m_user_ID As Integer

    Private m_Userid As String
    Private m_itemid As String
    Private m_status As Boolean
    Private m_rightvalue As Integer

#End Region

    Public Sub New()
        initialization()
    End Sub

    Public Sub New(ByVal _LanguageId As String, ByVal _UserId As Integer)
        initialization()
        m_languageid = _LanguageId
        m_user_ID = _UserId
    End Sub

    Public Sub New(ByVal _userID As String, ByVal _itemID As String, ByVal _status As Boolean, ByVal _rightValue As Integer)
        initialization()
        m_Userid = _userID
        m_itemid = _itemID
        m_status = _status
        m_rightvalue = _rightValue
    End Sub

    Public Sub New(ByVal dr As DataRow)
        initialization()

        m_Userid = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_itemid = IIf(IsDBNull(dr("ItemID")), Nothing, dr("ItemID"))
        ' A DBNull Status becomes False and a DBNull RightValue becomes 0, since Nothing converts
        ' to the value type's default. A non-Boolean Status is converted implicitly, so 1 gives
        ' True.
        m_status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        m_rightvalue = IIf(IsDBNull(dr("RightValue")), Nothing, dr("RightValue"))

    End Sub

    Public Sub New(ByVal dr As DataRowView)
        initialization()

        m_Userid = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        m_itemid = IIf(IsDBNull(dr("ItemID")), Nothing, dr("ItemID"))
        m_status = IIf(IsDBNull(dr("Status")), Nothing, dr("Status"))
        m_rightvalue = IIf(IsDBNull(dr("RightValue")), Nothing, dr("RightValue"))

    End Sub

#Region " Class Property Declarations "
    Public Property LanguageId() As String
        Get
            Return m_languageid
        End Get
        Set(ByVal Value As String)
            m_languageid = Value
        End Set
    End Property

    Public Property User_ID() As Integer
        Get
            Return m_user_ID
        End Get
        Set(ByVal Value As Integer)
            m_user_ID = Value
        End Set
    End Property

    Public Property userID() As String
        Get
            Return m_Userid
        End Get
        Set(ByVal Value As String)
            m_Userid = Value
        End Set
    End Property

    Public Property itemID() As String
        Get
            Return m_itemid
        End Get
        Set(ByVal Value As String)
            m_itemid = Value
        End Set
    End Property

    Public Property status() As Boolean
        Get
            Return m_status
        End Get
        Set(ByVal Value As Boolean)
            m_status = Value
        End Set
    End Property

    Public Property rightValue() As Integer
        Get
            Return m_rightvalue
        End Get
        Set(ByVal Value As Integer)
            m_rightvalue = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Assigning Nothing sets the two strings to Nothing, the status to False and the right value
    ''' to 0. The language and integer user fields are not touched here, so they keep their defaults
    ''' unless a constructor sets them.
    ''' </summary>
    Private Sub initialization()
        m_Userid = Nothing
        m_itemid = Nothing
        m_status = Nothing
        m_rightvalue = Nothing
    End Sub

#End Region

End Class
