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
