' Stand-in for UserCtr.NumBerTextBox and UserCtr.DateTextBox of the maker's control library (not
' the real library): text boxes that take only the characters of a number or a date, the number
' box grouping its thousands (current culture) when the focus leaves it.
Imports System.Globalization

Public Class NumBerTextBox
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        Dim nf As NumberFormatInfo = NumberFormatInfo.CurrentInfo
        Dim c As String = e.KeyChar
        e.Handled = Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse c = nf.NumberGroupSeparator OrElse
                         (c = nf.NumberDecimalSeparator AndAlso Not Text.Contains(c)) OrElse
                         (c = nf.NegativeSign AndAlso SelectionStart = 0 AndAlso Not Text.Contains(c)))
        MyBase.OnKeyPress(e)
    End Sub

    ' "1234567,5" becomes "1.234.567,5" (vi-VN); the decimals typed are kept.
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        Dim d As Decimal
        Dim sep As String = NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        If Not Me.ReadOnly AndAlso Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then
            Text = d.ToString("N" & If(Text.Contains(sep), Text.Length - Text.IndexOf(sep) - 1, 0))
        End If
        MyBase.OnLeave(e)
    End Sub
End Class

Public Class DateTextBox
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        e.Handled = Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse "/-.".Contains(e.KeyChar))
        MyBase.OnKeyPress(e)
    End Sub
End Class
