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
