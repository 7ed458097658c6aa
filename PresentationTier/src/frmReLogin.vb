Imports EntityTier
Imports BussinessTier
Imports SMcommon
Imports SMmodule
Public Class frmReLogin

    ''' <summary>
    ''' Stays False unless every credential check passes; the caller can read it after the form
    ''' closes to tell a successful re-login from a cancel.
    ''' </summary>
    Public isOK As Boolean = False
    Private _strInfRelogin As String = String.Empty
    ''' <summary>
    ''' frmReLogin
    ''' </summary>
    ''' <remarks>Khởi tạo form đăng nhập lại</remarks>
    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' frmReLogin_Load
    ''' </summary>
    ''' <remarks>Load các form đăng nhập lại</remarks>
    Private Sub frmReLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, _strInfRelogin)
        mFillTitleControl(Me, mStrLang)
    End Sub
    ''' <summary>
    ''' btnExit_Click
    ''' </summary>
    ''' <remarks>Đóng form đăng nhập lại</remarks>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' btnLogin_Click
    ''' </summary>
    ''' <remarks>Hàm xử lý đăng nhập</remarks>
    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Try
            UserBus.Delete(g.ax(736376742))
            AuthoritiesBus.DeleteByUserID(g.ax(736376742))

                If txtUser.Text = String.Empty Then
                    MsgBox(g.ax(736376435), MsgBoxStyle.Exclamation, Application.CompanyName)
                    Me.txtUser.Focus()
                    Exit Sub
                Else
                    Dim objUlti As New Utility
                    Dim item As UserEntity = UserBus.GetItemByKey(txtUser.Text)
                    ' The typed password is encrypted with mKey and compared against the stored
                    ' passWord, so stored passwords must be in the same encrypted form.
                    Dim pass As String = objUlti.EncryptMD5(txtPass.Text, mKey)
                    ' An unknown user name shows up as an entity whose userName is Nothing; the
                    ' password is compared only when the name was found.
                    If item.userName Is Nothing Then
                        mShowMessage(g.ax(736376320), String.Empty, g.ax(736376565), g.ax(736416294))
                        Exit Sub
                    ElseIf item.passWord <> pass Then
                        mShowMessage(g.ax(736381266), String.Empty, g.ax(736376508), g.ax(736416294))
                        Exit Sub
                    End If
                End If

            'Kiem tra quyen mac dinh cua User
            If User_StoreBus.GetItemByUser_Primary(txtUser.Text, True) IsNot Nothing Then
                ' The user's primary store becomes the current store. When none exists, a message
                ' is shown but login still proceeds and mStoreID keeps its earlier value.
                mStoreID = User_StoreBus.GetItemByUser_Primary(txtUser.Text, True).StoreID + String.Empty
            Else
                mShowMessage(String.Empty, String.Empty, g.ax(736375165), mStrCaptionMessage)
            End If

            ' The session globals are written only after the checks above, and mPass keeps the
            ' typed text, not the encrypted value.
            mUserID = txtUser.Text
            mPass = txtPass.Text
            isOK = True
            Me.Close()

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub frmReLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        ' Enter or Down moves focus forward and Up moves it back; SuppressKeyPress keeps the key
        ' from reaching the textbox.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in the password box submits the form directly by running the login handler.
            btnLogin_Click(sender, e)
        ElseIf e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
End Class
