''' <summary>
''' Holds one customer record on top of the ID, Name and Note it inherits, and is built either from
''' explicit values or from a data row. The DataRow and DataRowView constructors read fifteen
''' labelled columns with the same DBNull-to-Nothing pattern, so the source table must carry every
''' one of those columns. The value-based constructor fills only the basic contact fields and leaves
''' the area, debt, contractor and contact-person fields at their defaults. After construction every
''' field is a plain read/write property with no validation.
''' </summary>
Public Class CustomerEntity
    Inherits BaseEntity
    ''' <summary>
    ''' Leaves every field at its default: Nothing for strings and DebtLimit, and False for
    ''' NoPrintDebt.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' AreaID, DebtLimit, NoPrintDebt, ContractorID and the contact-person fields stay unset here,
    ''' so callers must set them through their properties.
    ''' </summary>
    Public Sub New(ByVal id As String, ByVal name As String, ByVal address As String, ByVal tel As String, ByVal contact As _
                   String, ByVal email As String, ByVal fax As String, ByVal taxCode As String, ByVal note As String)
        Me.ID = id
        Me.Name = name
        _address = address
        _tel = tel
        _email = email
        _fax = fax
        _taxCode = taxCode
        Me.Note = note
    End Sub

    ''' <summary>
    ''' DBNull becomes Nothing, so no property ever holds DBNull.Value. IIf evaluates both branches,
    ''' so each column is read even when it is null, and a missing column makes the indexer throw
    ''' before the null check matters.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        ' IIf returns Object, and assigning it to a String property relies on implicit conversion,
        ' so a numeric ID column arrives as its string form.
        Me.ID = IIf(IsDBNull(dr(labelID)), Nothing, dr(labelID))
        Me.Name = IIf(IsDBNull(dr(labelName)), Nothing, dr(labelName))
        _address = IIf(IsDBNull(dr(labelAddress)), Nothing, dr(labelAddress))
        _tel = IIf(IsDBNull(dr(labelTel)), Nothing, dr(labelTel))
        _email = IIf(IsDBNull(dr(labelEmail)), Nothing, dr(labelEmail))
        _fax = IIf(IsDBNull(dr(labelFax)), Nothing, dr(labelFax))
        _taxCode = IIf(IsDBNull(dr(labelTaxCode)), Nothing, dr(labelTaxCode))
        Me.Note = IIf(IsDBNull(dr(labelNote)), Nothing, dr(labelNote))
        _areaID = IIf(IsDBNull(dr(labelAreaID)), Nothing, dr(labelAreaID))
        ' DebtLimit is stored as Object, so a non-null value keeps the column's own type and a
        ' null column stays Nothing instead of becoming zero.
        _DebtLimit = IIf(IsDBNull(dr(labelDebtLimit)), Nothing, dr(labelDebtLimit))
        ' Nothing converted to Boolean is False, so a null column reads as False. A stored 1
        ' converts to True and 0 to False.
        _noPrintDebt = IIf(IsDBNull(dr(labelNoPrintDebt)), Nothing, dr(labelNoPrintDebt))
        _Contact = IIf(IsDBNull(dr(labelContact)), Nothing, dr(labelContact))
        _ContactPhone = IIf(IsDBNull(dr(labelContactPhone)), Nothing, dr(labelContactPhone))
        _ContactEmail = IIf(IsDBNull(dr(labelContactEmail)), Nothing, dr(labelContactEmail))
        _contractorID = IIf(IsDBNull(dr(labelContractorID)), Nothing, dr(labelContractorID))
    End Sub

    ''' <summary>
    ''' Uses the same mapping as the DataRow constructor, but reads through the view, so it sees the
    ''' row version that the view exposes. Keep both column lists in step.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me.ID = IIf(IsDBNull(dr(labelID)), Nothing, dr(labelID))
        Me.Name = IIf(IsDBNull(dr(labelName)), Nothing, dr(labelName))
        _address = IIf(IsDBNull(dr(labelAddress)), Nothing, dr(labelAddress))
        _tel = IIf(IsDBNull(dr(labelTel)), Nothing, dr(labelTel))
        _email = IIf(IsDBNull(dr(labelEmail)), Nothing, dr(labelEmail))
        _fax = IIf(IsDBNull(dr(labelFax)), Nothing, dr(labelFax))
        _taxCode = IIf(IsDBNull(dr(labelTaxCode)), Nothing, dr(labelTaxCode))
        Me.Note = IIf(IsDBNull(dr(labelNote)), Nothing, dr(labelNote))
        _areaID = IIf(IsDBNull(dr(labelAreaID)), Nothing, dr(labelAreaID))
        _DebtLimit = IIf(IsDBNull(dr(labelDebtLimit)), Nothing, dr(labelDebtLimit))
        _noPrintDebt = IIf(IsDBNull(dr(labelNoPrintDebt)), Nothing, dr(labelNoPrintDebt))
        _Contact = IIf(IsDBNull(dr(labelContact)), Nothing, dr(labelContact))
        _ContactPhone = IIf(IsDBNull(dr(labelContactPhone)), Nothing, dr(labelContactPhone))
        _ContactEmail = IIf(IsDBNull(dr(labelContactEmail)), Nothing, dr(labelContactEmail))
        _contractorID = IIf(IsDBNull(dr(labelContractorID)), Nothing, dr(labelContractorID))
    End Sub

    Private _address As String
    Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal value As String)
            _address = value
        End Set
    End Property

    Private _tel As String
    Property Tel() As String
        Get
            Return _tel
        End Get
        Set(ByVal value As String)
            _tel = value
        End Set
    End Property

    Private _email As String
    Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            _email = value
        End Set
    End Property

    Private _fax As String
    Property Fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal value As String)
            _fax = value
        End Set
    End Property

    Private _taxCode As String
    Property TaxCode() As String
        Get
            Return _taxCode
        End Get
        Set(ByVal value As String)
            _taxCode = value
        End Set
    End Property

    Private _areaID As String
    Property AreaID() As String
        Get
            Return _areaID
        End Get
        Set(ByVal value As String)
            _areaID = value
        End Set
    End Property

    Private _DebtLimit As Object
    Property DebtLimit() As Object
        Get
            Return _DebtLimit
        End Get
        Set(ByVal value As Object)
            _DebtLimit = value
        End Set
    End Property

    Private _noPrintDebt As Boolean
    Property NoPrintDebt() As Boolean
        Get
            Return _noPrintDebt
        End Get
        Set(ByVal value As Boolean)
            _noPrintDebt = value
        End Set
    End Property
    Private _Contact As String
    Property Contact() As String
        Get
            Return _Contact
        End Get
        Set(ByVal value As String)
            _Contact = value
        End Set
    End Property
    Private _ContactPhone As String
    Property ContactPhone() As String
        Get
            Return _ContactPhone
        End Get
        Set(ByVal value As String)
            _ContactPhone = value
        End Set
    End Property

    Private _ContactEmail As String
    Property ContactEmail() As String
        Get
            Return _ContactEmail
        End Get
        Set(ByVal value As String)
            _ContactEmail = value
        End Set
    End Property

    Private _contractorID As String
    Property ContractorID() As String
        Get
            Return _contractorID
        End Get
        Set(ByVal value As String)
            _contractorID = value
        End Set
    End Property

End Class
