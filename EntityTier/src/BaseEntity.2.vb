Imports System.Data
''' <summary>
''' Store record filled from a row or row view. Text columns that are DBNull stay Nothing.
''' </summary>
Public Class StoreEntity
    Inherits BaseEntity

    Private _DiaChi As String
    Private _SoDienThoai As String
    Private _MacDinh As Boolean
    Private _KyHieu As String
    Public Sub New()
    End Sub
	Public Sub New(dr As DataRow)
		' IIf evaluates both branches, so the column is always read and a missing column throws
		' either way. The Object result is converted implicitly, so a DBNull text column leaves
		' the field Nothing, not an empty string.
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_ten)), Nothing, dr(m_ten))
		_DiaChi = IIf(IsDBNull(dr(m_diachi)), Nothing, dr(m_diachi))
		Note = IIf(IsDBNull(dr(m_ghichu)), Nothing, dr(m_ghichu))
		_SoDienThoai = IIf(IsDBNull(dr(m_tel)), Nothing, dr(m_tel))
		' Assigning Nothing to a Boolean gives False, so a DBNull here reads the same as an
		' explicit False.
		_MacDinh = IIf(IsDBNull(dr(m_macdinh)), Nothing, dr(m_macdinh))
		_KyHieu = IIf(IsDBNull(dr(m_kyhieu)), Nothing, dr(m_kyhieu))
	End Sub
	''' <summary>
	''' Same mapping as the DataRow overload, so keep the two in step when a column is added or
	''' renamed.
	''' </summary>
	Public Sub New(ByVal dr As DataRowView)
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_ten)), Nothing, dr(m_ten))
		_DiaChi = IIf(IsDBNull(dr(m_diachi)), Nothing, dr(m_diachi))
		Note = IIf(IsDBNull(dr(m_ghichu)), Nothing, dr(m_ghichu))
		_SoDienThoai = IIf(IsDBNull(dr(m_tel)), Nothing, dr(m_tel))
		_MacDinh = IIf(IsDBNull(dr(m_macdinh)), Nothing, dr(m_macdinh))
		_KyHieu = IIf(IsDBNull(dr(m_kyhieu)), Nothing, dr(m_kyhieu))
	End Sub
#Region "Public properties"
    Public Property Address() As String
        Get
            Return _DiaChi
        End Get
        Set(ByVal value As String)
            _DiaChi = value
        End Set
    End Property
    Public Property Tel() As String
        Get
            Return _SoDienThoai
        End Get
        Set(ByVal value As String)
            _SoDienThoai = value
        End Set
    End Property
    Public Property IsDefault() As Boolean
        Get
            Return _MacDinh
        End Get
        Set(ByVal value As Boolean)
            _MacDinh = value
        End Set
    End Property
    Public Property Sign() As String
        Get
            Return _KyHieu
        End Get
        Set(ByVal value As String)
            _KyHieu = value
        End Set
    End Property
#End Region
    ' Column names of a store (frmReceivableBalance binds its store list by them).
    Public Const mc_ID As String = "ID"
    Public Const mc_Name As String = "Name"
End Class

''' <summary>
''' Unit of measure that declares its own ID, Name and Note instead of inheriting BaseEntity.
''' </summary>
Public Class UnitEntity
    Public Property ID As String
    Public Property Name As String
    Public Property Note As String
    Public Sub New()
    End Sub
    Public Sub New(_ID As String, _Name As String, _Note As String)
        ID = _ID
        Name = _Name
        Note = _Note
    End Sub

	''' <summary>
	''' Name and Note come from unit-specific columns, while ID reads the same m_manhom column as
	''' stores and vendors.
	''' </summary>
	Public Sub New(dr As DataRow)
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_tendonvi)), Nothing, dr(m_tendonvi))
		Note = IIf(IsDBNull(dr(m_ghichudonvi)), Nothing, dr(m_ghichudonvi))
	End Sub
	Public Sub New(ByVal dr As DataRowView)
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_tendonvi)), Nothing, dr(m_tendonvi))
		Note = IIf(IsDBNull(dr(m_ghichudonvi)), Nothing, dr(m_ghichudonvi))
	End Sub
End Class
''' <summary>
''' Link between a user and a store with a flag for the primary store.
''' </summary>
Public Class User_StoreEntity
    Public Sub New()
    End Sub
    Public Property UserID As String
    Public Property StoreID As String
    Public Property IsPrimary As Boolean
    Public Sub New(_userID As String, _StoreID As String, _isPrimary As Boolean)
        UserID = _userID
        StoreID = _StoreID
        IsPrimary = _isPrimary
    End Sub
	Public Sub New(dr As DataRow)
		UserID = IIf(IsDBNull(dr(m_nhanvien)), Nothing, dr(m_nhanvien))
		StoreID = IIf(IsDBNull(dr(m_makho)), Nothing, dr(m_makho))
		' A DBNull here leaves IsPrimary False, the same as a link stored as not primary.
		IsPrimary = IIf(IsDBNull(dr(m_chinh)), Nothing, dr(m_chinh))
	End Sub
	Public Sub New(ByVal dr As DataRowView)
		UserID = IIf(IsDBNull(dr(m_nhanvien)), Nothing, dr(m_nhanvien))
		StoreID = IIf(IsDBNull(dr(m_makho)), Nothing, dr(m_makho))
        IsPrimary = IIf(IsDBNull(dr(m_chinh)), Nothing, dr(m_chinh))
    End Sub
End Class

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
''' <summary>
''' Link between a vendor and a store that carries only the two IDs.
''' </summary>
Public Class Vendor_StoreEntity
    Public Sub New()
    End Sub
    Public Property VendorID As String
    Public Property StoreID As String
    Public Sub New(_VendorID As String, _StoreID As String)
        VendorID = _VendorID
        StoreID = _StoreID
    End Sub
	Public Sub New(dr As DataRow)
		VendorID = IIf(IsDBNull(dr(m_manhacungcap)), Nothing, dr(m_manhacungcap))
		StoreID = IIf(IsDBNull(dr(m_makho)), Nothing, dr(m_makho))
	End Sub
	Public Sub New(ByVal dr As DataRowView)
		VendorID = IIf(IsDBNull(dr(m_manhacungcap)), Nothing, dr(m_manhacungcap))
		StoreID = IIf(IsDBNull(dr(m_makho)), Nothing, dr(m_makho))
	End Sub
End Class
''' <summary>
''' Vendor record. DebtLimit is stored untyped, unlike the other fields.
''' </summary>
Public Class VendorEntity
    Inherits BaseEntity

    Private _DiaChi As String
    Private _SoDienThoai As String
    Private _Email As String
    Private _Fax As String
    Private _MaSoThue As String
    Private _NoToiDa As Object
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(id As String, name As String, address As String, tel As String, contact As String, email As String, fax As String, taxCode As String, note As String)
        MyBase.New()
        Me.ID = id
        Me.Name = name
        Me._DiaChi = address
        Me._SoDienThoai = tel
        Me._Email = email
        Me._Fax = fax
        Me._MaSoThue = taxCode
        Me.Note = note
    End Sub
	Public Sub New(dr As DataRow)
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_ten)), Nothing, dr(m_ten))
		_DiaChi = IIf(IsDBNull(dr(m_diachi)), Nothing, dr(m_diachi))
		_SoDienThoai = IIf(IsDBNull(dr(m_tel)), Nothing, dr(m_tel))
		_Email = IIf(IsDBNull(dr(m_email)), Nothing, dr(m_email))
		_Fax = IIf(IsDBNull(dr(m_fax)), Nothing, dr(m_fax))
		_MaSoThue = IIf(IsDBNull(dr(m_masothue)), Nothing, dr(m_masothue))
		Note = IIf(IsDBNull(dr(m_ghichu)), Nothing, dr(m_ghichu))
		' Kept as the raw column value with no conversion, and DBNull becomes Nothing. Callers
		' must check for Nothing before using it as a number.
		_NoToiDa = IIf(IsDBNull(dr(m_NoToiDa)), Nothing, dr(m_NoToiDa))
	End Sub
	Public Sub New(ByVal dr As DataRowView)
		ID = IIf(IsDBNull(dr(m_manhom)), Nothing, dr(m_manhom))
		Name = IIf(IsDBNull(dr(m_ten)), Nothing, dr(m_ten))
		_DiaChi = IIf(IsDBNull(dr(m_diachi)), Nothing, dr(m_diachi))
		_SoDienThoai = IIf(IsDBNull(dr(m_tel)), Nothing, dr(m_tel))
		_Email = IIf(IsDBNull(dr(m_email)), Nothing, dr(m_email))
		_Fax = IIf(IsDBNull(dr(m_fax)), Nothing, dr(m_fax))
		_MaSoThue = IIf(IsDBNull(dr(m_masothue)), Nothing, dr(m_masothue))
		Note = IIf(IsDBNull(dr(m_ghichu)), Nothing, dr(m_ghichu))
		_NoToiDa = IIf(IsDBNull(dr(m_NoToiDa)), Nothing, dr(m_NoToiDa))
	End Sub
	#Region "Public properties"
    Public Property Address() As String
        Get
            Return _DiaChi
        End Get
        Set(ByVal value As String)
            _DiaChi = value
        End Set
    End Property
    Public Property Tel() As String
        Get
            Return _SoDienThoai
        End Get
        Set(ByVal value As String)
            _SoDienThoai = value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal value As String)
            _Fax = value
        End Set
    End Property
    Public Property TaxCode() As String
        Get
            Return _MaSoThue
        End Get
        Set(ByVal value As String)
            _MaSoThue = value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object so it can hold Nothing for no value as well as whatever type the column
    ''' returns.
    ''' </summary>
    Public Property DebtLimit() As Object
        Get
            Return _NoToiDa
        End Get
        Set(ByVal value As Object)
            _NoToiDa = value
        End Set
    End Property
#End Region
End Class
