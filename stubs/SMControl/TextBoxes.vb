' Stand-in for SMControl.MaskTextBox and SMControl.NumberTextBox (not the real SMControl library):
' plain text boxes; frmReceipt only sets their Text, ReadOnly and BackColor.
Public Class MaskTextBox
    Inherits System.Windows.Forms.TextBox
End Class

Public Class NumberTextBox
    Inherits System.Windows.Forms.TextBox
End Class
