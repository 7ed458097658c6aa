''' <summary>
''' Holds a date together with a closed flag, built empty, from two values, or from a DataRow or
''' DataRowView that has "Date" and "IsClosed" columns. A database null in either column becomes
''' Nothing, so a null date reads back as Date's default value and a null flag reads back as False.
''' </summary>
Public Class CloseDateEntity

    Private _Date As Date
    Private _IsClosed As Boolean
  

    Public Sub New()

    End Sub

    Public Sub New(ByVal _Date As Date, ByVal _IsClosed As Boolean)
        Me._Date = _Date
        Me._IsClosed = _IsClosed
      
    End Sub

    Public Sub New(ByVal dr As DataRow)
        _Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        _IsClosed = IIf(IsDBNull(dr("IsClosed")), Nothing, dr("IsClosed"))
    End Sub

    Public Sub New(ByVal dr As DataRowView)
        _Date = IIf(IsDBNull(dr("Date")), Nothing, dr("Date"))
        _IsClosed = IIf(IsDBNull(dr("IsClosed")), Nothing, dr("IsClosed"))
    End Sub

    Public Property [Date]() As Date
        Get
            Return _Date
        End Get
        Set(ByVal value As Date)
            _Date = value
        End Set
    End Property

    Public Property IsClosed() As Boolean
        Get
            Return _IsClosed
        End Get
        Set(ByVal value As Boolean)
            _IsClosed = value
        End Set
    End Property


End Class
