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
