' Stand-in for the number columns of the maker's control library UserCtr (not the real library):
' grid text columns that show their numbers with Digital decimal places and round what is typed
' to them (half away from zero).
Imports System.ComponentModel

Public Class NumberCol
    Inherits DataGridViewTextBoxColumn

    Public Property Digital As Integer

    Public Sub New()
        CellTemplate = New NumberCell
    End Sub

    Public Overrides Function Clone() As Object
        Dim c As NumberCol = MyBase.Clone()
        c.Digital = Digital
        Return c
    End Function

    Private Class NumberCell
        Inherits DataGridViewTextBoxCell

        Private ReadOnly Property Digital As Integer
            Get
                Return CType(OwningColumn, NumberCol).Digital
            End Get
        End Property

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter,
                ByVal context As DataGridViewDataErrorContexts) As Object
            If OwningColumn IsNot Nothing AndAlso Not TypeOf value Is String AndAlso IsNumeric(value) Then Return CDec(value).ToString("N" & Digital)
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle,
                ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
            Dim v As Object = MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            If OwningColumn Is Nothing OrElse Not IsNumeric(v) Then Return v
            Dim d As Decimal = Math.Round(CDec(v), Digital, MidpointRounding.AwayFromZero)
            If ValueType Is Nothing OrElse ValueType Is GetType(Object) OrElse ValueType Is GetType(String) Then Return d
            Return Convert.ChangeType(d, ValueType)
        End Function
    End Class
End Class

Public Class Number2Col
    Inherits NumberCol
    Public Sub New()
        Digital = 2
    End Sub
End Class

Public Class Number3Col
    Inherits NumberCol
    Public Sub New()
        Digital = 3
    End Sub
End Class

Public Class NumberCol_Quantity
    Inherits NumberCol
    Public Sub New()
        Digital = 2
    End Sub
End Class

Public Class NumberCol_Amount
    Inherits NumberCol
    Public Sub New()
        Digital = 2
    End Sub
End Class

Public Class NumberCol_Price
    Inherits NumberCol
    Public Sub New()
        Digital = 2
    End Sub
End Class
