' Stand-in for SMControl.MaskTextBox and SMControl.NumberTextBox (not the real SMControl library):
' frmReceipt sets their Text, ReadOnly and BackColor; its code box (MaskTextBox) also drops down
' the pick list of customers, vendors or employees, as UserCtr's ListTextBox does.
Public Class MaskTextBox
    Inherits UserCtr.ListTextBox
End Class

Public Class NumberTextBox
    Inherits System.Windows.Forms.TextBox
End Class
