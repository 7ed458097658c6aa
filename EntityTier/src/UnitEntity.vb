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
