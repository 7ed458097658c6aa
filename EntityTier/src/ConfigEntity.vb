''' <summary>
''' Carries one named configuration value with its description, the user ID and an update time, read
''' from or written back through plain properties. The parameterless constructor stamps UpdateTime
''' with today's date at midnight (Now.Date), so a new entry carries no time of day. The DataRow and
''' DataRowView constructors read the "Name", "Value", "Description", "UserID" and "UpdateTime"
''' columns. A database null becomes Nothing: the string fields then hold Nothing, and a null
''' UpdateTime becomes Date's default value rather than today. The five-argument constructor copies
''' its arguments exactly as given, with no defaulting.
''' </summary>
Public Class ConfigEntity

    Private _Name As String
    Private _Value As String
    Private _Description As String
    Private _UserID As String
    Private _UpdateTime As Date

    Public Sub New()
		_UpdateTime = Now.Date
	End Sub    

    Public Sub New(ByVal dr As DataRow)
        _Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Value = IIf(IsDBNull(dr("Value")), Nothing, dr("Value"))
        _Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        _Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Value = IIf(IsDBNull(dr("Value")), Nothing, dr("Value"))
        _Description = IIf(IsDBNull(dr("Description")), Nothing, dr("Description"))
        _UserID = IIf(IsDBNull(dr("UserID")), Nothing, dr("UserID"))
        _UpdateTime = IIf(IsDBNull(dr("UpdateTime")), Nothing, dr("UpdateTime"))
    End Sub

    Public Sub New(ByVal name As string, ByVal value As string, ByVal description As string, ByVal userID As string, ByVal updateTime As DateTime )
        _Name = name 
		_Value = value
        _Description = description
        _UserID = userID 
		_UpdateTime = updateTime
	End Sub


    Public Property Value() As string
		Get
		    Return _Value
		End Get
		Set(ByVal value As string)
		    _Value = value
		End Set
    End Property

    Public Property Description() As string
		Get
		    Return _Description
		End Get
		Set(ByVal value As string)
		    _Description = value
		End Set
    End Property

    Public Property UserID() As string
		Get
		    Return _UserID
		End Get
		Set(ByVal value As string)
		    _UserID = value
		End Set
    End Property

    Public Property Name() As String
		Get
		    Return _Name
		End Get
		Set(ByVal value As String)
		    _Name  = value
		End Set
	End Property

	Public Property UpdateTime() As DateTime
		Get
		    Return _UpdateTime
		End Get
		Set(ByVal value As DateTime)
		    _UpdateTime = value
		End Set
	End Property

End Class
