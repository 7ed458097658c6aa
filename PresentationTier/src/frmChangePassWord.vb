Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon
''' <summary>
''' Changes the password of the user identified by mUserID. Accept first runs validate, which checks
''' the typed old password against the session value mPass and requires the new and confirm entries
''' to match. It then loads that user, stores EncryptMD5 of the trimmed new password with mKey,
''' saves the record and refreshes mPass. Enter and the arrow keys move focus among the three
''' password boxes.
''' </summary>
Public Class frmChangePassWord
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)

    End Sub
    Private Sub frmChangePassWord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
    End Sub
    Private Function validate() As Boolean

        Try

            ' The comparison is against the plain session value mPass rather than the stored
            ' record, so mPass has to track each change.
            If Me.txtOldPass.Text.Trim() <> mPass.Trim Then
                mShowMessage("WR_2010", "CHANGE_PASSWORD", "WR_2016", "CHANGE_PASSWORD")
                Return False
            End If

            ' Only a mismatch is rejected, so two empty entries pass.
            If txtNewPass.Text.Trim.Equals(txtComfirm.Text.Trim) = False Then
                mShowMessage("RESULT_SETTING_PASS", "CHANGE_PASSWORD", "RESULT_CONFIRM_PASS", "CHANGE_PASSWORD")
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Any exception counts as a failed validation and shows no message.
            Return False
        End Try
    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        If validate() Then
            Dim ogU As New Utility
            Dim oUser As UserEntity = UserBus.GetItemByKey(mUserID)
            oUser.passWord = ogU.EncryptMD5(txtNewPass.Text.Trim, mKey)
            UserBus.Update(oUser)
            mShowMessage("CHANGE_PASSWORD_SUCESS", "CHANGE_PASSWORD", "QUALITY_CLASSIFY_CODE", "CHANGE_PASSWORD")
            ' Without this update, a second change in the same session would be checked against
            ' the previous password.
            mPass = txtNewPass.Text.Trim
            Me.Close()
        End If
    End Sub

    Private Sub frmChangePassWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    txtComfirm.KeyDown, txtNewPass.KeyDown, txtOldPass.KeyDown
        ' Enter and Down move focus forward and Up moves it back, and the key press is suppressed
        ' so the textbox itself does not handle it.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

End Class
