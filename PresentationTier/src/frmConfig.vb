' Shows the configuration table in a grid and lets the user edit and save it, switching between a
' read-only view mode and an edit mode. The string menustate drives the form: btnEdit either
' enters edit mode or saves and returns to view mode, and btnExit either closes the form or
' cancels the edits. Each switch calls SetControls to set grid and button enablement, then changes
' both buttons' captions and icons. Data comes from ConfigBus into dg and is written back row by
' row.
Imports BussinessTier
Imports DataAccessTier
Imports EntityTier
Imports SMmodule
Public Class frmConfig
#Region "field"
    ''' <summary>
    ''' Caption and tooltip pairs that are put on btnEdit and btnExit when the form enters or leaves
    ''' edit mode.
    ''' </summary>
    Dim mbtnSaveText As String = "_Ghilại"
    Dim mbtnSavetool_tiptext As String = _Ghilại
    Dim mbtnEditText As String = "_Sửa"
    Dim mbtnEdittool_tiptext As String = _Sửa
    Dim mbtnExitText As String = "_Thoát"
    Dim mbtnExittool_tiptext As String = _Bỏqua
    Dim mbtnCancelText As String = "_Bỏqua"
    Dim mbtnCanceltool_tiptext As String = _Bỏóđi

    ''' <summary>
    ''' Starting mode, so the grid opens read-only.
    ''' </summary>
    Dim menustate As String = BtnState._Edit
    Dim mmenuItemID As String = String.Empty
#End Region

#Region "Constructor"
    Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' The stored menu item id is used at load and after every state change to apply rights to the
    ''' form and its buttons.
    ''' </summary>
    Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        mmenuItemID = _menuItemID
    End Sub
#End Region

#Region "Function"
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mmenuItemID)
        mFillTitleControl(Me, mStrLang)
        SetControls(menustate)
        FillData()
    End Sub

    Private Sub FillData()
        Try
            Dim dtb As DataTable = ConfigBus.GetListTable
            ' Columns come from the designer rather than from the table, so only the columns
            ' defined there are shown.
            dg.AutoGenerateColumns = False
            dg.DataSource = dtb
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case menustate.ToUpper
                Case BtnState._Edit
                    Me.menustate = BtnState._EditGet
                    SetControls(menustate)
                    mSetCaptionForButton(btnEdit, mbtnSaveText, mbtnSavetool_tiptext)
                    mSetIconButton(btnEdit, 2)
                    mSetCaptionForButton(btnExit, mbtnCancelText, mbtnCanceltool_tiptext)
                    mSetIconButton(btnExit, 2) 'icon save
                Case BtnState._EditGet, BtnState._Refresh
                    ' If SaveData throws, the catch below runs before the state reset, so the form
                    ' stays in edit mode with the user's changes and shows no success message.
                    SaveData()
                    Me.menustate = BtnState._Edit
                    SetControls(menustate)
                    mSetCaptionForButton(btnEdit, mbtnEditText, mbtnEdittool_tiptext)
                    mSetIconButton(btnEdit, 1)
                    mSetCaptionForButton(btnExit, mbtnExitText, mbtnExittool_tiptext)
                    mSetIconButton(btnExit, 1)
                    mShowMessage(mMessageCaption, mMessageType.Infomation, _DaLuuThanhCong, String.Empty)
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case menustate.ToUpper
            Case BtnState._Edit
                Me.Close()
            Case BtnState._EditGet, BtnState._Refresh
                Me.menustate = BtnState._Edit
                SetControls(menustate)
                mSetCaptionForButton(btnEdit, mbtnEditText, mbtnEdittool_tiptext)
                mSetCaptionForButton(btnExit, mbtnExitText, mbtnExittool_tiptext)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ' Reloading rebinds a fresh table from ConfigBus, which discards any unsaved edits
                ' in the grid.
                FillData()
        End Select
    End Sub

    Private Sub SaveData()
        Dim dtb As DataTable = dg.DataSource
        Dim row As DataRow
        Dim obj As ConfigEntity
        ' Each row is sent to ConfigBus.Update, whether or not it changed, and rows updated before
        ' a failing one stay saved.
        For Each row In dtb.Rows
            obj = New ConfigEntity(row)
            ConfigBus.Update(obj)
        Next
    End Sub
    Private Sub SetControls(ByVal state As String)
        Select Case state.ToUpper
            Case BtnState._Edit
                dg.ReadOnly = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
            Case BtnState._Refresh
                btnEdit.Enabled = True
                btnExit.Enabled = True
            Case BtnState._EditGet
                dg.ReadOnly = False
                ' The first column stays locked while the other columns become editable.
                dg.Columns(0).ReadOnly = True
                btnEdit.Enabled = True
                btnExit.Enabled = True

        End Select
        ' Runs after every mode change, so button enablement set above can still be adjusted by
        ' rights for this menu item.
        mSetButtonContainerEnableChanged(Me, mmenuItemID)
    End Sub

#End Region


End Class
