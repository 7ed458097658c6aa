' Dialog that, once the user confirms deleting all records, calls GlobalBus.CleanData and closes;
' Escape or Cancel closes it without cleaning.
Imports SMmodule.SMmodule
Imports BussinessTier
Public Class frmCleanData
    Private _itemID As String

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Form_Load passes this item ID to mSetRightForm; the parameterless constructor leaves it
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        Me._itemID = _itemID
    End Sub

    Private Sub esc(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, _itemID)
        mFillTitleControl(Me, mStrLang)
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' Only a Yes answer runs the cleanup; any other answer leaves the form open.
            If mShowMessage("Se eiminaran todos los registros", mCONST_YESNO, "Desea continuar", String.Empty) = Windows.Forms.DialogResult.Yes Then
                GlobalBus.CleanData()
                Me.Close()
            End If
        Catch ex As Exception
            ' If CleanData fails, the error is shown here and the form stays open because Close is
            ' skipped.
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
