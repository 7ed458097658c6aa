' mShowMessage in the two other forms the list forms call it in, with a MessageBoxIcon.
Partial Public Module SMmodule
    ''' <summary>As frmAreaList calls it: text, kind (ignored), caption, icon; OK only.</summary>
    Public Function mShowMessage(ByVal text As String, ByVal kind As String, ByVal caption As String, ByVal icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, MessageBoxButtons.OK, icon)
    End Function

    ''' <summary>As frmEmployeeList calls it: text, title (ignored), icon, caption; a question asks Yes/No.</summary>
    Public Function mShowMessage(ByVal text As String, ByVal title As String, ByVal icon As MessageBoxIcon, ByVal caption As String) As DialogResult
        Return MessageBox.Show(text, caption, If(icon = MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxButtons.OK), icon)
    End Function
End Module
