' Holds one bank record: ID, Name and Note live on BaseEntity, while address, phone, email, fax
' and tax code sit in private fields behind plain get/set properties. An instance is filled in one
' of three ways: field by field from the argument constructor, from a DataRow or DataRowView whose
' columns are chosen by field_Single keys, or left empty by the parameterless constructor for
' later assignment through the properties. No property validates or transforms its value.
Imports Config
Public Class BankEntity
    Inherits BaseEntity

    Private _address As String
    Private _tel As String
    Private _email As String
    Private _fax As String
    Private _taxCode As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Copies each argument into the matching property or field exactly as given, with no trimming
    ''' or validation, so Nothing and empty strings are both kept.
    ''' </summary>
    Public Sub New(ByVal id As String, ByVal name As String, ByVal address As String, ByVal tel As String, ByVal contact As String,
                   ByVal email As String, ByVal fax As String, ByVal taxCode As String, ByVal note As String)
        Me.ID = id
        Me.Name = name
        Me._address = address
        Me._tel = tel
        Me._email = email
        Me._fax = fax
        Me._taxCode = taxCode
        Me.Note = note
    End Sub

    Public Sub New(ByVal dr As DataRow)
        ' Each column read maps DBNull to Nothing, which a String target stores as a null
        ' reference. IIf evaluates both branches, so the column is read twice. A key that is not
        ' in the row's table makes the indexer throw inside IsDBNull.
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._address = IIf(IsDBNull(dr(field_Single.DIACHI)), Nothing, dr(field_Single.DIACHI))
        Me._tel = IIf(IsDBNull(dr(field_Single.DIENTHOAI)), Nothing, dr(field_Single.DIENTHOAI))
        Me._email = IIf(IsDBNull(dr(field_Single.EMAIL)), Nothing, dr(field_Single.EMAIL))
        Me._fax = IIf(IsDBNull(dr(field_Single.FAX)), Nothing, dr(field_Single.FAX))
        Me._taxCode = IIf(IsDBNull(dr(field_Single.MASOTHUE)), Nothing, dr(field_Single.MASOTHUE))
        Me.Note = IIf(IsDBNull(dr(field_Single.GHICHU)), Nothing, dr(field_Single.GHICHU))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        ' Reads the same columns as the DataRow constructor, but through the view's row version,
        ' so a row being edited in a bound view yields its proposed values.
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._address = IIf(IsDBNull(dr(field_Single.DIACHI)), Nothing, dr(field_Single.DIACHI))
        Me._tel = IIf(IsDBNull(dr(field_Single.DIENTHOAI)), Nothing, dr(field_Single.DIENTHOAI))
        Me._email = IIf(IsDBNull(dr(field_Single.EMAIL)), Nothing, dr(field_Single.EMAIL))
        Me._fax = IIf(IsDBNull(dr(field_Single.FAX)), Nothing, dr(field_Single.FAX))
        Me._taxCode = IIf(IsDBNull(dr(field_Single.MASOTHUE)), Nothing, dr(field_Single.MASOTHUE))
        Me.Note = IIf(IsDBNull(dr(field_Single.GHICHU)), Nothing, dr(field_Single.GHICHU))
    End Sub

    Property Address() As String
        Get
            Return Me._address
        End Get
        Set(ByVal value As String)
            Me._address = value
        End Set
    End Property

    Property Tel() As String
        Get
            Return Me._tel
        End Get
        Set(ByVal value As String)
            Me._tel = value
        End Set
    End Property

    Property Email() As String
        Get
            Return Me._email
        End Get
        Set(ByVal value As String)
            Me._email = value
        End Set
    End Property

    Property Fax() As String
        Get
            Return Me._fax
        End Get
        Set(ByVal value As String)
            Me._fax = value
        End Set
    End Property

    Property TaxCode() As String
        Get
            Return Me._taxCode
        End Get
        Set(ByVal value As String)
            Me._taxCode = value
        End Set
    End Property
End Class
