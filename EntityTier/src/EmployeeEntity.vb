''' <summary>
''' Holds an employee's contact record on top of the ID, Name and Note it inherits, built from
''' explicit values or from a data row. Only eight labelled columns are mapped, so a row needs just
''' those columns and any others are ignored. Every field is a plain property with no validation.
''' </summary>
Public Class EmployeeEntity
    Inherits BaseEntity
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Arguments are stored as given, with no trimming or checks, so a Nothing argument stays
    ''' Nothing.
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
    ''' Each DBNull column becomes Nothing. Because IIf evaluates both branches, every labelled
    ''' column must exist in the row's table, or the indexer throws even when the value would have
    ''' been null.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me.ID = IIf(IsDBNull(dr(labelID)), Nothing, dr(labelID))
        Me.Name = IIf(IsDBNull(dr(labelName)), Nothing, dr(labelName))
        _address = IIf(IsDBNull(dr(labelAddress)), Nothing, dr(labelAddress))
        _tel = IIf(IsDBNull(dr(labelTel)), Nothing, dr(labelTel))
        _email = IIf(IsDBNull(dr(labelEmail)), Nothing, dr(labelEmail))
        _fax = IIf(IsDBNull(dr(labelFax)), Nothing, dr(labelFax))
        _taxCode = IIf(IsDBNull(dr(labelTaxCode)), Nothing, dr(labelTaxCode))
        Me.Note = IIf(IsDBNull(dr(labelNote)), Nothing, dr(labelNote))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor, but reads the row version the view exposes. Keep the two
    ''' column lists identical.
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
End Class
