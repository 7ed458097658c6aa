' Holds one catalogue item: ID, Name and Note from BaseEntity, plus an origin, seven unit codes, a
' number and four Boolean flags, each behind a get/set property with no logic. Apart from the
' empty constructor, construction is only from a DataRow or a DataRowView. Both row constructors
' read the same sixteen columns, so adding a column means editing both of them and adding a field
' and a property.
Imports Config
Public Class CategoriesEntity
    Inherits BaseEntity

    Private _origin As String
    Private _unitID As String
    Private _unitID2 As String
    Private _unitIn As String
    Private _unitOut As String
    Private _number As String

    ''' <summary>
    ''' Boolean fields cannot hold Nothing, so a value missing from the source row reads back as
    ''' False and cannot be told apart from a stored false.
    ''' </summary>
    Private _isExportBySpec As Boolean
    Private _unitIDSpec As String
    Private _isService As Boolean
    Private _isMaterial As Boolean
    Private _isCode As Boolean

    ''' <summary>
    ''' Like the other unit fields, these are strings set straight from columns, and nothing checks
    ''' them against any list of units.
    ''' </summary>
    Private _unitIDlength As String
    Private _unitIDwidth As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Text columns map DBNull to a null String. A non-null value is converted to String by late
    ''' binding, so a numeric 5 becomes "5".
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._origin = IIf(IsDBNull(dr(field_Single.XUATXU)), Nothing, dr(field_Single.XUATXU))
        Me.Note = IIf(IsDBNull(dr(field_Single.GHICHU)), Nothing, dr(field_Single.GHICHU))
        Me._unitID = IIf(IsDBNull(dr(field_Single.DONVITN)), Nothing, dr(field_Single.DONVITN))
        Me._unitID2 = IIf(IsDBNull(dr(field_Single.DONVITM)), Nothing, dr(field_Single.DONVITM))
        Me._unitIn = IIf(IsDBNull(dr(field_Single.DONVITNGAY)), Nothing, dr(field_Single.DONVITNGAY))
        Me._unitOut = IIf(IsDBNull(dr(field_Single.DONVITMSO)), Nothing, dr(field_Single.DONVITMSO))
        Me._number = IIf(IsDBNull(dr(field_Single.SOHIEU)), Nothing, dr(field_Single.SOHIEU))

        ' For the flags, the Nothing from IIf converts to False, so a DBNull column gives False. A
        ' non-null value goes through Boolean conversion: 0 gives False, any other number gives
        ' True, the strings "True" and "False" parse, and text such as "abc" throws
        ' InvalidCastException.
        Me._isExportBySpec = IIf(IsDBNull(dr(field_Single.XUATTHEOTHONGSO)), Nothing, dr(field_Single.XUATTHEOTHONGSO))
        Me._unitIDSpec = IIf(IsDBNull(dr(field_Single.DONVITS)), Nothing, dr(field_Single.DONVITS))
        Me._isService = IIf(IsDBNull(dr(field_Single.ISHIKAN)), Nothing, dr(field_Single.ISHIKAN))
        Me._isMaterial = IIf(IsDBNull(dr(field_Single.ISNGUYENVAT)), Nothing, dr(field_Single.ISNGUYENVAT))
        Me._isCode = IIf(IsDBNull(dr(field_Single.ISMAVACH)), Nothing, dr(field_Single.ISMAVACH))

        Me._unitIDlength = IIf(IsDBNull(dr(field_Single.DONVIC)), Nothing, dr(field_Single.DONVIC))
        Me._unitIDwidth = IIf(IsDBNull(dr(field_Single.DONVIR)), Nothing, dr(field_Single.DONVIR))
    End Sub

    ''' <summary>
    ''' Mirrors the DataRow constructor column for column. Reading through a DataRowView uses the
    ''' view's row version, so an uncommitted edit in a bound grid is what gets copied.
    ''' </summary>
    Public Sub New(ByVal dr As DataRowView)
        Me.ID = IIf(IsDBNull(dr(field_Single.TEN__1)), Nothing, dr(field_Single.TEN__1))
        Me.Name = IIf(IsDBNull(dr(field_Single.TEN__7)), Nothing, dr(field_Single.TEN__7))
        Me._origin = IIf(IsDBNull(dr(field_Single.XUATXU)), Nothing, dr(field_Single.XUATXU))
        Me.Note = IIf(IsDBNull(dr(field_Single.GHICHU)), Nothing, dr(field_Single.GHICHU))
        Me._unitID = IIf(IsDBNull(dr(field_Single.DONVITN)), Nothing, dr(field_Single.DONVITN))
        Me._unitID2 = IIf(IsDBNull(dr(field_Single.DONVITM)), Nothing, dr(field_Single.DONVITM))
        Me._unitIn = IIf(IsDBNull(dr(field_Single.DONVITNGAY)), Nothing, dr(field_Single.DONVITNGAY))
        Me._unitOut = IIf(IsDBNull(dr(field_Single.DONVITMSO)), Nothing, dr(field_Single.DONVITMSO))
        Me._number = IIf(IsDBNull(dr(field_Single.SOHIEU)), Nothing, dr(field_Single.SOHIEU))

        Me._isExportBySpec = IIf(IsDBNull(dr(field_Single.XUATTHEOTHONGSO)), Nothing, dr(field_Single.XUATTHEOTHONGSO))
        Me._unitIDSpec = IIf(IsDBNull(dr(field_Single.DONVITS)), Nothing, dr(field_Single.DONVITS))
        Me._isService = IIf(IsDBNull(dr(field_Single.ISHIKAN)), Nothing, dr(field_Single.ISHIKAN))
        Me._isMaterial = IIf(IsDBNull(dr(field_Single.ISNGUYENVAT)), Nothing, dr(field_Single.ISNGUYENVAT))
        Me._isCode = IIf(IsDBNull(dr(field_Single.ISMAVACH)), Nothing, dr(field_Single.ISMAVACH))

        Me._unitIDlength = IIf(IsDBNull(dr(field_Single.DONVIC)), Nothing, dr(field_Single.DONVIC))
        Me._unitIDwidth = IIf(IsDBNull(dr(field_Single.DONVIR)), Nothing, dr(field_Single.DONVIR))
    End Sub

    Property Origin() As String
        Get
            Return Me._origin
        End Get
        Set(ByVal value As String)
            Me._origin = value
        End Set
    End Property

    Property UnitID() As String
        Get
            Return Me._unitID
        End Get
        Set(ByVal value As String)
            Me._unitID = value
        End Set
    End Property

    Property UnitID2() As String
        Get
            Return Me._unitID2
        End Get
        Set(ByVal value As String)
            Me._unitID2 = value
        End Set
    End Property

    Property UnitIn() As String
        Get
            Return Me._unitIn
        End Get
        Set(ByVal value As String)
            Me._unitIn = value
        End Set
    End Property

    Property UnitOut() As String
        Get
            Return Me._unitOut
        End Get
        Set(ByVal value As String)
            Me._unitOut = value
        End Set
    End Property

    Property Number() As String
        Get
            Return Me._number
        End Get
        Set(ByVal value As String)
            Me._number = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the row constructors from the XUATTHEOTHONGSO column; a DBNull there leaves it False.
    ''' </summary>
    Property IsExportBySpec() As Boolean
        Get
            Return Me._isExportBySpec
        End Get
        Set(ByVal value As Boolean)
            Me._isExportBySpec = value
        End Set
    End Property

    ''' <summary>
    ''' String unit code taken from the DONVITS column. It is stored independently of
    ''' IsExportBySpec, so either can be set without the other.
    ''' </summary>
    Property UnitIDSpec() As String
        Get
            Return Me._unitIDSpec
        End Get
        Set(ByVal value As String)
            Me._unitIDSpec = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the ISHIKAN column; as with the other flags, DBNull gives False.
    ''' </summary>
    Property IsService() As Boolean
        Get
            Return Me._isService
        End Get
        Set(ByVal value As Boolean)
            Me._isService = value
        End Set
    End Property

    Property IsMaterial() As Boolean
        Get
            Return Me._isMaterial
        End Get
        Set(ByVal value As Boolean)
            Me._isMaterial = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the ISMAVACH column, where DBNull likewise gives False.
    ''' </summary>
    Property IsCode() As Boolean
        Get
            Return Me._isCode
        End Get
        Set(ByVal value As Boolean)
            Me._isCode = value
        End Set
    End Property

    Property UnitIDlength() As String
        Get
            Return Me._unitIDlength
        End Get
        Set(ByVal value As String)
            Me._unitIDlength = value
        End Set
    End Property

    Property UnitIDwidth() As String
        Get
            Return Me._unitIDwidth
        End Get
        Set(ByVal value As String)
            Me._unitIDwidth = value
        End Set
    End Property
End Class
