Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmReceiptBank: the modes of frmReceiptBank.Commands as frmReceiptBank.PayerLookup spells them, the
''' message ids and kinds it passes to mShowMessage, the print key of the bank receipt in
''' frmPrintGeneral, and the next number the load asks for.
''' </summary>
Partial Public Class frmReceiptBank
    ' Two labels of the title bar that frmReceiptBank.Designer builds.
    Friend WithEvents Label30, Label31 As System.Windows.Forms.Label
    Private Const mXEM As String = "VIEW"
    Private Const mSINH As String = "ADD"
    Private Const mSUA As String = "EDIT"
    ' mShowMessage(id, kind, text, caption): the delete question is answered yes or no.
    Private Const mTitleDelete As String = "DELETE"
    Private Const mDescriptionDelete As String = mCONST_YESNO
    Private Const mTitleMessageWarning As String = mCONST_WARN
    Private Const mTitleMessageError As String = mCONST_ERROR
    Private Const ReceiptBankPrintKey As String = "receiptbank"

    ''' <summary>The next number of the working month and store (btnAdd_Click builds it alike).</summary>
    Private Sub GetNewReceiptNumber()
        vReceiptNumber = ReceiptBankBus.GetNewNumberReceiptBank(month, year, mStoreID)
    End Sub
End Class
