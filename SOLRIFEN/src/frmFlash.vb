' Acts as a splash screen that connects to the database on its second timer tick and then closes
' itself. When no connection is available and a data file sits in the Data folder beside the
' application folder, ConnectDB starts the local SQL Server service, attaches the database and
' requires Conn.txt. It then loads locale text, messages, icons, config and company info through
' the shared SMmodule helpers, and rewrites the separator config rows. Any fatal step ends the
' whole process with End, not just the form.
Imports DataAccessTier.BaseData
Imports SMmodule.SMmodule

Public Class frmFlash
    ''' <summary>
    ''' Counts timer ticks: tick 2 runs ConnectDB and tick 10 closes the form.
    ''' </summary>
    Dim i As Integer = 0
    Dim objDB As New DataAccessTier.BaseData

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Trace: ticks 1 and 2 raise i to 2, ConnectDB runs, and i becomes 3; ticks 3 to 9 raise it to
    ''' 10, and the form closes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        i += 1
        If i = 10 Then
            i = 0
            Me.Close()
            Exit Sub
        ElseIf i = 2 Then
            ' The timer is stopped while ConnectDB blocks, so no tick fires until it returns.
            Timer1.Enabled = False
            ConnectDB()
            i += 1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A click closes the splash at once, and the timer is stopped so no later tick runs.
    ''' </summary>
    Private Sub frmFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub frmFlash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Only a failure to load locale text, messages, the data file or the service ends the process;
    ''' other exceptions are shown and the splash carries on.
    ''' </summary>
    Private Sub ConnectDB()
        Try
            Application.DoEvents()
            ' Local service startup and attach are tried only when checkConnection reports no
            ' working connection.
            If Not objDB.checkConnection Then
                ' If the application runs from C:\SOLRIFEN\App, this looks for
                ' C:\SOLRIFEN\Data\solrifen_data.mdf.
                If IO.File.Exists(IO.Directory.GetParent(Application.StartupPath).ToString & "\Data\" & "solrifen_data.mdf") Then
                    Try
                        Dim sqlName = "MSSQL$SQLEXPR"
                        Dim svc = New System.ServiceProcess.ServiceController(sqlName)

                        Dim s As String
                        ' Reading Status throws if no service of that name exists; End then
                        ' terminates the application.
                        Try
                            s = svc.Status.ToString
                        Catch ex As Exception
                            MsgBox("Không tìm thấy SQLEXPR. Lý do có thể bạn chưa cài đặt SQL SERVER. [exception=" & ex.Message & "]")
                            End
                        End Try
                        ' The service is started only from Stopped or StopPending. WaitForStatus
                        ' waits a bounded time for the service to be Running and throws otherwise.
                        If svc.Status.Equals(ServiceProcess.ServiceControllerStatus.Stopped) Or
                            svc.Status.Equals(ServiceProcess.ServiceControllerStatus.StopPending) Then
                            Try
                                svc.Start()
                                svc.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                            Catch ex As Exception
                                MsgBox("Lỗi khởi động dịch vụ SQL SERVER: " & ex.Message)
                                End
                            End Try
                        End If
                        ' The attach runs whether or not the service had to be started.
                        Dim setup As New DMA.setupSQLEXPR.frmSetup
                        setup.attachDatabase()
                        Dim strPath As String
                        strPath = IO.Directory.GetParent(Application.StartupPath).ToString & "\App\" & "Conn.txt"
                        ' Conn.txt is looked for in the App folder under the parent of the startup
                        ' folder, not in the startup folder itself.
                        If Not (IO.File.Exists(strPath)) Then
                            mShowMessage("msgNotFoundConnect", "", "Không tìm thấy file kết nối dữ liệu", "")
                            End
                        End If
                    Catch ex As Exception
                        mShowException(ex)
                        End
                    End Try
                Else
                    ' Without the data file, frmInfo is shown modally, and execution still falls
                    ' through to opening the connection.
                    Try
                        Dim newinfo As New frmInfo
                        newinfo.ShowDialog()
                        newinfo.Close()
                        newinfo.Dispose()
                    Catch ex As Exception
                        SMmodule.SMmodule.mShowException(ex)
                    End Try
                End If
            End If
            Try
                Try
                    ' A failed open is swallowed after a three-second pause; the locale load below
                    ' then fails and reports the connection error.
                    DataAccessTier.BaseData.OpenConnection()
                Catch ex As Exception
                    Threading.Thread.Sleep(3000)
                End Try
                Try
                    mInitHasControlText() 'Day cac locale vao Dic
                    mInitHasMessage()
                Catch ex As Exception
                    mShowMessage("msgConnectFail", "", "KHÔNG KẾT NỐI ĐƯỢC CƠ SỞ DỮ LIỆU " & vbCr & ex.Message, "")
                    End
                End Try

                ' These run only after the locale and message dictionaries are loaded.
                mInitHasIcon()
                mInitConfig()
                mInitTable_CompanyInfo(Date.MinValue, Date.MinValue)
                Dim ConfigItem As EntityTier.ConfigEntity
                ' Stored separator settings are overwritten with the current mChrDecimal and
                ' mChrDigitGroup values; a missing row is skipped.
                ConfigItem = BussinessTier.ConfigBus.GetItemByKey("Dau_Cach_Thap_Phan")
                If ConfigItem IsNot Nothing Then
                    ConfigItem.Value = mChrDecimal
                    BussinessTier.ConfigBus.Update(ConfigItem)
                End If
                ConfigItem = BussinessTier.ConfigBus.GetItemByKey("Dau_Cach_Phan_Nghin")
                If ConfigItem IsNot Nothing Then
                    ConfigItem.Value = mChrDigitGroup
                    BussinessTier.ConfigBus.Update(ConfigItem)
                End If
                ' Row 0 of the company table must exist, or Rows(0) throws and the exception is
                ' shown at the outer handler.
                Dim text = mTable_CompanyInfo.Rows(0).Item(0).ToString & " SOLRIFEN-VLXD: " & "*computerName: " & Environment.MachineName & "  *Time: " & Now.Date.ToShortDateString & " " & Now.Hour & ":" & Now.Minute & ":" & Now.Second
                Dim fromEmail As String = mTable_CompanyInfo.Rows(0).Item(8).ToString
                Dim reply As String = mTable_CompanyInfo.Rows(0).Item(9).ToString
                Dim pass As String = mTable_CompanyInfo.Rows(0).Item(16).ToString
                Dim key As Protect.KeyNew = New Protect.KeyNew(text, fromEmail, reply, pass)

                ' Both conditions must hold: TestKey2 is not 2 and no Key.txt is in the startup
                ' folder.
                If key.TestKey2 <> 2 And Not (IO.File.Exists(Application.StartupPath.ToString & "\" & "Key.txt")) Then
                    Try
                        Me.Hide()
                        key.sendMail(mTable_CompanyInfo.Rows(0).Item(0).ToString & " SOLRIFEN-VLXD: " & "*computerName: " & Environment.MachineName & "  *Time: " & Now.Date.ToShortDateString & " " & Now.Hour & ":" & Now.Minute & ":" & Now.Second, mTable_CompanyInfo.Rows(0).Item(8).ToString, mTable_CompanyInfo.Rows(0).Item(9).ToString, mTable_CompanyInfo.Rows(0).Item(16).ToString)
                    Catch ex As Exception
                        End
                    End Try
                    ' The application exits after a successful sendMail; if sendMail throws, End
                    ' terminates it instead.
                    Application.Exit()
                End If
            Catch ex As Exception
                mShowException(ex)
            Finally
            End Try
            Application.DoEvents()
        Catch ex As Exception
            mShowException(ex)
        Finally
        End Try
    End Sub

    Private Sub SetInfor()
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
