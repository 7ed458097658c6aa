' Holds a month, a year and a Boolean status, filled from arguments or from the matching columns
' of a DataRow or DataRowView and exposed through plain properties.
Imports Config
Public Class CloseBookEntity
    ''' <summary>
    ''' Month is typed Object, so a DBNull column stays Nothing and any stored type passes through
    ''' unconverted.
    ''' </summary>
    Private _month As Object
    Private _year As Integer
    Private _status As Boolean


    Public Sub New()

    End Sub

    Public Sub New(ByVal _month As Object, ByVal _year As Integer, ByVal _status As Boolean)
        Me._month = _month
        Me._year = _year
        Me._status = _status
    End Sub

    Public Sub New(ByVal dr As DataRow)
        ' Year and Status are value types, so a DBNull column becomes 0 and False; for example, a
        ' null NAM gives Year 0. A non-numeric NAM throws InvalidCastException.
        Me._month = IIf(IsDBNull(dr(field_Single.THANG)), Nothing, dr(field_Single.THANG))
        Me._year = IIf(IsDBNull(dr(field_Single.NAM)), Nothing, dr(field_Single.NAM))
        Me._status = IIf(IsDBNull(dr(field_Single.TRANGTHAI)), Nothing, dr(field_Single.TRANGTHAI))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        Reset()
        Me._month = IIf(IsDBNull(dr(field_Single.THANG)), Nothing, dr(field_Single.THANG))
        Me._year = IIf(IsDBNull(dr(field_Single.NAM)), Nothing, dr(field_Single.NAM))
        Me._status = IIf(IsDBNull(dr(field_Single.TRANGTHAI)), Nothing, dr(field_Single.TRANGTHAI))
    End Sub

    Property Month() As Object
        Get
            Return Me._month
        End Get
        Set(ByVal value As Object)
            Me._month = value
        End Set
    End Property

    Property Year() As Integer
        Get
            Return Me._year
        End Get
        Set(ByVal value As Integer)
            Me._year = value
        End Set
    End Property

    Property Status() As Boolean
        Get
            Return Me._status
        End Get
        Set(ByVal value As Boolean)
            Me._status = value
        End Set
    End Property

End Class
