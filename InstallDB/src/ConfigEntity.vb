''' <summary>
''' Holds one configuration entry: name, value, user id and update time. It can be built empty, from
''' explicit values, or from a DataRow or DataRowView that has those four columns. The row
''' constructors map DBNull to Nothing.
''' </summary>
Public Class ConfigEntity
    Private _name As String
    Private _value As String
    Private _userID As String
    ''' <summary>
    ''' The default is today at midnight, which is after 1900, so a new entity sends today's date as
    ''' UpdateTime.
    ''' </summary>
    Private _updateTime As Date = Now.Date


    Public Sub New()
    End Sub
    Public Sub New(ByVal dr As DataRow)
        ' A missing column throws ArgumentException. A DBNull UpdateTime becomes Nothing, which a
        ' Date stores as year 1, later sent by GetAction as Nothing.
        _name = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        _value = IIf(IsDBNull(dr.Item("Value")), Nothing, dr.Item("Value"))
        _userID = IIf(IsDBNull(dr.Item("UserID")), Nothing, dr.Item("UserID"))
        ' Column lookup by name ignores case, so "UpdateTime" and "updateTime" reach the same
        ' column.
        _updateTime = IIf(IsDBNull(dr.Item("UpdateTime")), Nothing, dr.Item("updateTime"))
    End Sub
    ''' <summary>
    ''' Same mapping for rows reached through a DataView.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        _name = IIf(IsDBNull(dr.Item("Name")), Nothing, dr.Item("Name"))
        _value = IIf(IsDBNull(dr.Item("Value")), Nothing, dr.Item("Value"))
        _userID = IIf(IsDBNull(dr.Item("UserID")), Nothing, dr.Item("UserID"))
        _updateTime = IIf(IsDBNull(dr.Item("UpdateTime")), Nothing, dr.Item("updateTime"))
    End Sub
    Public Sub New(ByVal name As String, ByVal value As String, ByVal userID As String, ByVal updateTime As Date)
        _name = name
        _value = value
        _userID = userID
        _updateTime = updateTime
    End Sub


    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal Value As String)
            _value = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _userID
        End Get
        Set(ByVal Value As String)
            _userID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Public Property UpdateTime() As Date
        Get
            Return _updateTime
        End Get
        Set(ByVal Value As Date)
            _updateTime = Value
        End Set
    End Property

End Class
