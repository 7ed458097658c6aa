''' <summary>
''' Pairs a parameter name with a value; both start as Nothing unless the two-argument constructor
''' or the properties set them, and Value is Object so it can carry any type.
''' </summary>
Public Class SqlParamValueEntity
    Private _param As String = Nothing
    Private _value As Object = Nothing
    Public Sub New()

    End Sub
    Public Sub New(ByVal param As String, ByVal value As Object)
        Me._param = param
        Me._value = value
    End Sub
    Public Property Param() As String
        Get
            Return _param
        End Get
        Set(ByVal value As String)
            _param = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return _value
        End Get
        Set(ByVal value As Object)
            _value = value
        End Set
    End Property

End Class
