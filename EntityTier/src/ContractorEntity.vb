''' <summary>
''' Describes a contractor: ID, Name and Note are set through members inherited from BaseEntity, and
''' Address, Tel, Email, Fax and TaxCode are kept as fields of this class. The parameterless
''' constructor assigns nothing here. The value constructor sets ID, Name and Note through those
''' inherited properties and copies the remaining arguments into the fields. The DataRow and
''' DataRowView constructors read the "ID", "Name", "Address", "Tel", "Email", "Fax", "TaxCode" and
''' "Note" columns. A database null in any column becomes Nothing, so a row with a null Fax yields a
''' Fax of Nothing, not an empty string. Each row constructor needs every one of these columns to
''' exist in the row.
''' </summary>
Public Class ContractorEntity
	Inherits BaseEntity

	Private _Address As string
    Private _Tel As string
    Private _Email As string
    Private _Fax As string
    Private _TaxCode As string
   
    Public Sub New()
       
    End Sub
    
    Public Sub New(ByVal id As string, ByVal name As string, ByVal address As string, ByVal tel As string, ByVal contact As string, ByVal email As String, ByVal fax As String, ByVal taxCode As string, ByVal note As string)
        Me.ID = id
        Me.Name = name
        _Address = address
        _Tel = tel
        _Email = email
        _Fax = fax
        _TaxCode = taxCode
        Me.Note = note
    End Sub

	Public Sub New(ByVal dr As DataRow)
        ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Address = IIf(IsDBNull(dr("Address")), Nothing, dr("Address"))
        _Tel = IIf(IsDBNull(dr("Tel")), Nothing, dr("Tel"))
        _Email = IIf(IsDBNull(dr("Email")), Nothing, dr("Email"))
        _Fax = IIf(IsDBNull(dr("Fax")), Nothing, dr("Fax"))
        _TaxCode = IIf(IsDBNull(dr("TaxCode")), Nothing, dr("TaxCode"))
        Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub

	Public Sub New(ByVal dr As DataRowView)
        ID = IIf(IsDBNull(dr("ID")), Nothing, dr("ID"))
        Name = IIf(IsDBNull(dr("Name")), Nothing, dr("Name"))
        _Address = IIf(IsDBNull(dr("Address")), Nothing, dr("Address"))
        _Tel = IIf(IsDBNull(dr("Tel")), Nothing, dr("Tel"))
        _Email = IIf(IsDBNull(dr("Email")), Nothing, dr("Email"))
        _Fax = IIf(IsDBNull(dr("Fax")), Nothing, dr("Fax"))
        _TaxCode = IIf(IsDBNull(dr("TaxCode")), Nothing, dr("TaxCode"))
        Note = IIf(IsDBNull(dr("Note")), Nothing, dr("Note"))
    End Sub

    Public Property Address() As string
		Get
		    Return _Address
		End Get
		Set(ByVal value As string)
		    _Address = value
		End Set
    End Property

    Public Property Tel() As string
		Get
		    Return _Tel
		End Get
		Set(ByVal value As string)
		    _Tel = value
		End Set
    End Property

    Public Property Email() As string
		Get
		    Return _Email
		End Get
		Set(ByVal value As string)
		    _Email = value
		End Set
    End Property

    Public Property Fax() As string
		Get
		    Return _Fax
		End Get
		Set(ByVal value As string)
		    _Fax = value
		End Set
    End Property

    Public Property TaxCode() As string
		Get
		    Return _TaxCode
		End Get
		Set(ByVal value As string)
		    _TaxCode = value
		End Set
    End Property

End Class
