''' <summary>
''' Holds one control-text record as five string fields. It can be built empty, from five arguments,
''' or from a DataRow, and ReSet sets all fields to Nothing. ControlTextDataAccess.GetAction reads
''' these properties and sends them as stored-procedure parameters.
''' </summary>
Public Class ControlTextEntity
#Region "Var"
	Private _name As String
	Private _vnText As String
	Private _enText As String
	Private _file1 As String
	Private _file2 As String
#End Region

#Region "Constructor"
	''' <summary>
	''' Starts every field as an empty string, whereas ReSet uses Nothing.
	''' </summary>
	Sub New()
		_name = ""
		_vnText = ""
		_enText = ""
		_file1 = ""
		_file2 = ""
	End Sub
	Sub New(ByVal sName As String, ByVal sVnText As String, ByVal sEnText As String, ByVal sFile1 As String, ByVal sFile2 As String)
		_name = sName
		_vnText = sVnText
		_enText = sEnText
		_file1 = sFile1
		_file2 = sFile2
	End Sub
	''' <summary>
	''' The row must have columns name, vnText, enText, file1 and file2, or the lookup throws. A
	''' database null becomes Nothing, and any other value is converted to String on assignment.
	''' </summary>
	Sub New(ByVal dr As DataRow)
		_name = IIf(IsDBNull(dr("name")), Nothing, dr("name"))
		_vnText = IIf(IsDBNull(dr("vnText")), Nothing, dr("vnText"))
		_enText = IIf(IsDBNull(dr("enText")), Nothing, dr("enText"))
		_file1 = IIf(IsDBNull(dr("file1")), Nothing, dr("file1"))
		_file2 = IIf(IsDBNull(dr("file2")), Nothing, dr("file2"))
	End Sub
#End Region

#Region "Methods"
	''' <summary>
	''' Clears to Nothing rather than empty strings, so the result differs from a newly built
	''' default object.
	''' </summary>
	Public Sub ReSet()
		_name = Nothing
		_vnText = Nothing
		_enText = Nothing
		_file1 = Nothing
		_file2 = Nothing
	End Sub
#End Region

#Region "Properties"
	Public Property Name() As String
		Get
			Return _name
		End Get
		Set(ByVal value As String)
			_name = value
		End Set
	End Property

	Public Property VnText() As String
		Get
			Return _vnText
		End Get
		Set(ByVal value As String)
			_vnText = value
		End Set
	End Property

	Public Property EnText() As String
		Get
			Return _enText
		End Get
		Set(ByVal value As String)
			_enText = value
		End Set
	End Property
	Public Property File1() As String
		Get
			Return _file1
		End Get
		Set(ByVal value As String)
			_file1 = value
		End Set
	End Property

	Public Property File2() As String
		Get
			Return _file2
		End Get
		Set(ByVal value As String)
			_file2 = value
		End Set
	End Property

#End Region
End Class
