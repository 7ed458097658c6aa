' Main window that builds the user's menu and toolbar, fills the status bar and, on shutdown,
' backs up the database. Load shows a shared waiting form, loads menu and toolbar items for cUser,
' places two picture boxes and reads the company name from configuration. It then takes the
' working month from the server date and opens a reminder form when the server's day has reminder
' rows. GotFocus rewrites the status labels in Vietnamese or English and restores the background,
' which LostFocus clears. Closing closes two shared report exporters, and Closed runs the backup
' and then restores the system font.
Imports SMcomponents.DynamicMenu
Imports BussinessTier
Imports BussinessTier.GlobalBus
Imports EntityTier
Imports System.Windows.Forms
Imports PresentationTier
Imports System.Media
Imports System.ServiceProcess
Imports SMmodule.SMmodule

Public Class frmMain
    ''' <summary>
    ''' cUser is passed to the menu and toolbar loaders and shown in the status bar on Load.
    ''' </summary>
    Public cUser As String
    Public cPass As String
    ''' <summary>
    ''' Holds the font state restored when the form closes.
    ''' </summary>
    Private oSysFont As SetFont = New SetFont
    Public Sub New(ByVal user As String, ByVal pass As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cUser = user
        cPass = pass
        Try
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' backupDB catches its own exceptions, so a failed backup still lets the font restore run.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Set lại font trước khi set
        backupDB()
        oSysFont.RestoreSysFont()
        MyBase.Finalize()
    End Sub
    Private Sub frmMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Only "VN" or an empty mStrLang gives Vietnamese text, and any other value gives English;
        ' unlike Load, the user label here shows mUserID.
        If mStrLang = "VN" Or mStrLang = "" Then
            stalblUser.Text = "User : " & mUserID
            stalblDate.Text = "Ngày : " & Date.Today.ToString("dd/MM/yyyy")
            stalblDateWorking.Text = "Tháng chọn làm việc : " & mDateWorking.ToString("MM/yyyy")
            stalblShortKey.Text = "Thêm: Ctrl-N; Sửa: Ctrl-M; Xoá: Ctrl-D; Lưu: Ctrl-S; In: Ctrl-P; Lùi: Ctrl-Left; Tiếp: Ctrl-Right; Thoát: Ctrl-Q            "
        Else
            stalblUser.Text = "User : " & mUserID
            stalblDateWorking.Text = "Time working : " & mDateWorking.ToString("MM/yyyy")
            stalblDate.Text = "Today : " & Date.Today.ToString("dd/MM/yyyy")
            stalblShortKey.Text = "Add: Ctrl-N; Modify: Ctrl-M; Delete: Ctrl-D; Save: Ctrl-S; Print: Ctrl-P; Pre: Ctrl-Left; Next: Ctrl-Right; Exit: Ctrl-Q              "
        End If
        Me.BackgroundImage = My.Resources.background11
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles MyBase.Load
        Try
            ' The waiting form is shared, so an existing instance is reused instead of opening a
            ' second one.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the slower menu, toolbar and database
            ' work blocks the UI thread.
            Application.DoEvents()
            If Not mIconMain Is Nothing Then
                Me.Icon = mIconMain
                ' The title is set only when a main icon exists.
                Me.Text = mStrTitleFormVN
            End If
            Dim oDynMenu As DynMenu = New DynMenu()
            oDynMenu.SetFormParentMDI(Me)
            oDynMenu.LoadMenuStrip(Me.MenuStrip, Me.tbr, cUser, "prompt")

            Dim oToolBar As SMcomponents.ToolBar
            oToolBar = New SMcomponents.ToolBar()
            oToolBar.SetFormParentMDI(Me)
            oToolBar.LoadToolStripItem(Me.tbr, cUser, "prompt")
            ' Centres PictureBox1 and lifts it 100 pixels; for example, a form 1000 wide with a
            ' box 200 wide gives Left = 500 - 100 = 400.
            PictureBox1.Left = (Me.Width / 2 - PictureBox1.Width / 2)
            PictureBox1.Top = (Me.Height / 2 - PictureBox1.Height / 2 - 100)
            PictureBox2.Top = PictureBox1.Bottom + 10
            ' PictureBox2 sits 10 pixels under PictureBox1, centred on it and shifted 30 pixels
            ' right.
            PictureBox2.Left = PictureBox1.Left + PictureBox1.Width / 2 - PictureBox2.Width / 2 + 30

            'Thong tin cong ty
            Dim objConfig As ConfigEntity

            objConfig = ConfigBus.GetItemByKey("Ten_Cong_Ty")
            stalblCompanyInfo.Text = "  " & objConfig.Value & "     "
            stalblDate.Text = "Ngày : " & Date.Today.ToString("dd/MM/yyyy")
            stalblUser.Text = "User : " & cUser
            ' This still shows the old working month, because mDateWorking is set from the server
            ' date only a few lines later.
            stalblDateWorking.Text = "Tháng chọn làm việc : " & mDateWorking.ToString("MM/yyyy")
            stalblShortKey.Text = "Thêm: Ctrl-N; Sửa: Ctrl-M; Xoá: Ctrl-D; Lưu: Ctrl-S; In: Ctrl-P; Lùi: Ctrl-Left; Tiếp: Ctrl-Right; Thoát: Ctrl-Q; F8- Xoá dòng            "
            staBar.Visible = True
            Application.DoEvents()
            insertHistoryUpdate(Now.Year)
            ' The server's date, not the client clock, sets the working month and the reminder
            ' range.
            Dim objSrvDate As DateTime = getServerDatetime().Date
            mDateWorking = objSrvDate
            ' The start and end dates are the same, so the report covers one day.
            Dim tblRemindImport As DataTable = ReportBus.TableRpt_RemindImport_View(objSrvDate.Date, objSrvDate.Date)
            ' The waiting form is hidden before any reminder form opens; Finally repeats this on
            ' the error path, and the Nothing check stops a second hide.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
                mFrmWaiting = Nothing
            End If
            If tblRemindImport.Rows.Count > 0 Then
                Dim frm As New frmRemindImport_View(tblRemindImport)
                mShowForm(frm)
            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
                mFrmWaiting = Nothing
            End If
        End Try
    End Sub


    Private Sub frmMain_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.BackgroundImage = Nothing
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the tray icon only reshows the form when it is hidden.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If Me.Visible Then
        Else
            Me.Show() 'Reopen window 
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
    Private Sub backupDB()
        Try
            BackupDatabase(mUserID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both shared report exporters are closed before the form closes.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            mRptExport.Close()
            mRptExportSaleKG.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
