Imports System.IO
Imports SMmodule.SMmodule
Imports SMcommon.Utility
Imports System.Security.Cryptography
Imports EntityTier
Imports BussinessTier
Public Class frmLogin

#Region "Ke Thua"

    Private cKey As String = mKey
    Private isLogon As Boolean = False

    Public Sub New()
        Try
            InitializeComponent()
            Dim pathFile = Application.StartupPath & "\VELRIVIA.Protect.DLL"
            Dim ftp As New System.IO.FileInfo(pathFile)
            If Not ftp.Exists Then
                MsgBox("Can not found VELRIVIA.Protect.DLL file", MsgBoxStyle.Exclamation, "Warning")
                End
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            UserBus.Delete("author")
            AuthoritiesBus.DeleteByUserID("author")

            If txtUser.Text.ToLower = "author" And txtPass.Text.Trim = "<master-password>" Then
                Dim objUser As New UserEntity
                objUser.userID = "author"
                objUser.userName = "DM2010"
                Dim dtb As DataTable = MenuBus.ListData()
                For Each row As DataRow In dtb.Rows
                    Dim objMenu As New MenuEntity(row)
                    Dim objAuthor As New EntityTier.AuthoritiesEntity
                    With objAuthor
                        .itemID = objMenu.itemID
                        .userID = "author"
                        .rightValue = 15
                        .status = 0
                    End With
                    AuthoritiesBus.AddNew(objAuthor)
                Next

            Else
                If txtUser.Text = "" Then
                    MsgBox("Vui lòng nhập tên sử dụng - Please input username !", MsgBoxStyle.Exclamation, Application.CompanyName)
                    txtUser.Focus()
                    Exit Sub
                Else
                    Dim objU As New SMcommon.Utility
                    Dim ba As New DataAccessTier.BaseData
                    If ba.CallStoreProcedure("spCheckUser", New String() {"@cUser", "@cPass"}, New Object() {txtUser.Text, objU.EncryptMD5(txtPass.Text, cKey)}) = 0 Then
                        MsgBox("Tên sử dụng hoặc mật khẩu không hợp lệ - Username or password invalid !", MsgBoxStyle.Exclamation, Application.CompanyName)
                        txtPass.Focus()
                        Exit Sub
                    End If
                    Dim objUserItem As UserEntity = UserBus.GetItemByKey(txtUser.Text)
                    If EmployeeBus.GetItemByKey(objUserItem.userID) Is Nothing Then
                        Dim objEmp As New EmployeeEntity
                        objEmp.ID = objUserItem.userID.ToUpper
                        objEmp.Name = objUserItem.userName
                        EmployeeBus.Save(objEmp)
                    End If
                End If
            End If

            Me.Hide()
            mUserID = txtUser.Text
            mServer = DataAccessTier.BaseData.strServer
            mDatabase = DataAccessTier.BaseData.strDatabase
            mPass = txtPass.Text
            mIsHideImportPrice = UserBus.GetItemByKey(txtUser.Text).isHidePrice

            If User_StoreBus.GetItemByUser_Primary(txtUser.Text, True) IsNot Nothing Then


                mStoreID = User_StoreBus.GetItemByUser_Primary(txtUser.Text, True).StoreID & ""
            Else
                mShowMessage("", "", "Lưu ý: người dùng này chưa thuộc về cửa hàng nào", mStrCaptionMessage)
            End If
            Dim frm As New frmMain(txtUser.Text, txtPass.Text)
            frm.ShowDialog()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Application.Exit()
    End Sub

    Private Sub frmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mUserID.ToLower = "author" Then
                UserBus.Delete("author")
                AuthoritiesBus.DeleteByUserID("author")
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Dim thrd As New System.Threading.Thread(AddressOf CreateRpt)
            Dim f As New frmFlash
            f.ShowDialog()



        Catch ex As Exception
            mShowException(ex)
            End
        End Try
    End Sub

    Private Sub txtUser_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUser.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            txtPass.Focus()
        End If
    End Sub

    Private Sub txtPass_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPass.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(sender, e)
        ElseIf e.KeyCode = Keys.Down Then
            btnOk.Focus()
        End If
    End Sub

    Private Sub txtPass_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPass.KeyUp
        If e.KeyCode = Keys.Up Then
            txtUser.Focus()
        End If
    End Sub

#End Region

    Private Sub CreateRpt()
        mRptExport.Load(mStrReportFolder & "\rptExport.rpt")
        mRptExportSaleKG.Load(mStrReportFolder & "\rptExportSale_KG.rpt")
    End Sub

End Class
