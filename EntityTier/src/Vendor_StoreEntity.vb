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
