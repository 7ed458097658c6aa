Public Class UserEntity
    Public Property userID As String ' tên đăng nhập
    Public Property userName As String ' họ tên
    Public Property passWord As String
    Public Property IsEditCode As Boolean
    Private _isHidePrice As Boolean
    Public Sub New()
    End Sub
    Public Sub New(_userID As String, _userName As String, _passWord As String)
        userID = _userID
        userName = _userName
        passWord = _passWord
    End Sub
	Public Sub New(dr As DataRow)
		userID = IIf(IsDBNull(dr(m_nhanvien)), Nothing, dr(m_nhanvien))
		userName = IIf(IsDBNull(dr(m_hoten)), Nothing, dr(m_hoten))
		passWord = IIf(IsDBNull(dr(m_matkhau)), Nothing, dr(m_matkhau))
		' A DBNull in either flag column becomes False.
		IsEditCode = IIf(IsDBNull(dr(m_DuocSuaMaVT)), Nothing, dr(m_DuocSuaMaVT))
		_isHidePrice = IIf(IsDBNull(dr(m_HideAmount)), Nothing, dr(m_HideAmount))
	End Sub
	Public Sub New(ByVal dr As DataRowView)
		userID = IIf(IsDBNull(dr(m_nhanvien)), Nothing, dr(m_nhanvien))
		userName = IIf(IsDBNull(dr(m_hoten)), Nothing, dr(m_hoten))
		passWord = IIf(IsDBNull(dr(m_matkhau)), Nothing, dr(m_matkhau))
		IsEditCode = IIf(IsDBNull(dr(m_DuocSuaMaVT)), Nothing, dr(m_DuocSuaMaVT))
		_isHidePrice = IIf(IsDBNull(dr(m_HideAmount)), Nothing, dr(m_HideAmount))
	End Sub
    ''' <summary>
    ''' Exposes the Boolean flag as text. CStr gives "True" or "False", and the setter accepts those
    ''' or numeric text such as "0" (False). Any other text makes CBool throw InvalidCastException.
    ''' </summary>
    Public Property isHidePrice() As String
        Get
            Return CStr(_isHidePrice)
        End Get
        Set(ByVal value As String)
            _isHidePrice = CBool(value)
        End Set
    End Property
End Class
