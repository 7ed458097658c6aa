' Shows and edits a single logo image kept by LogoBus under the fixed key VisualbasicMenu. The
' string field mCommand acts as a mode switch among VisualbasicMenu, CancelMenu and SaveMenu, and
' FillEmptyControl sets the button states after every mode change. btnEdit switches between
' entering edit mode and saving, while btnExit switches between closing the form and cancelling an
' edit. The image goes from a file or the stored record into picTopLogo as decoded bytes. On save
' it is encoded back to bytes in its raw format and passed to LogoBus.Save.
#Region "IMPORTs"
Imports System.IO
Imports EntityTier
Imports BussinessTier
Imports SMmodule
#End Region

#Region "Classes"
Public Class frmLogo
#Region "Members"
    ''' <summary>
    ''' Current mode. Every handler compares it upper-cased against the three mode constants, so it
    ''' must stay equal to one of them.
    ''' </summary>
    Private mCommand As String = VisualbasicMenu
    Private mRecAfterAdded As String = String.Empty
    Private mPrevIndex As Integer
    ''' <summary>
    ''' Caption pairs handed together to mSetCaptionForButton. The first pairs are restored on
    ''' leaving edit mode, and the edit pairs are set on entering it.
    ''' </summary>
    Private mViewEditCaption As String = mMenuEdit, mViewEditCaptionAlt As String = mMenuCancel
    Private mEditModeCaption As String = VisualbasicMenu, mEditModeCaptionAlt As String = CancelMenu
    Private m_strCaptionForIchiran As String = g("?4Us@:55"), mAddNewForKobetsu As String = g("@<UUl")
    Private mEditModeExitCaption As String = g("?4Us@:55"), mEditModeExitCaptionAlt As String = g("@<UUl")
    ''' <summary>
    ''' Background given to txtTopLogo when FillEmptyControl locks it in VisualbasicMenu mode.
    ''' </summary>
    Private ReadOnlyColor As Color = Color.WhiteSmoke
    Private WritableColor As Color = Color.White

#End Region
#Region "BaseForm Overrides"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Keeps the item ID for the mSetRightForm call in Load. The parameterless constructor leaves
    ''' m_strItemID as Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)

        ' Add any initialization after the InitializeComponent() call.
        m_strItemID = _itemID
    End Sub
    Private m_strItemID As String

    ''' <summary>
    ''' Rights and titles are applied first, then the button states for VisualbasicMenu mode. A
    ''' stored logo is shown only if a record exists, so a first run opens with an empty picture.
    ''' </summary>
    Private Sub frmLogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mSetRightForm(Me, m_strItemID)

        mFillTitleControl(Me, mStrLang)
        FillEmptyControl(mCommand)

        If LogoBus.GetItemByKey(VisualbasicMenu) Is Nothing = False Then
            EditItem(VisualbasicMenu)
            Return
        End If

    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Unknown mode strings match no Case and leave the buttons as they were, but
    ''' mSetButtonContainerEnableChanged still runs. CancelMenu and SaveMenu set the same states,
    ''' and neither clears ReadOnly, so only the browse handler writes txtTopLogo.
    ''' </summary>
    Private Sub FillEmptyControl(ByVal descCommand As String)
        Select Case descCommand.ToUpper
            Case VisualbasicMenu
                txtTopLogo.ReadOnly = True
                btnBrowse1.Enabled = False
                txtTopLogo.BackColor = ReadOnlyColor
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True

            Case CancelMenu
                btnBrowse1.Enabled = True
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True

            Case SaveMenu
                btnBrowse1.Enabled = True
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
        End Select

        mSetButtonContainerEnableChanged(panRight, m_strItemID)
    End Sub

    ''' <summary>
    ''' Clears only what is on screen. The stored record is untouched until SaveItem runs.
    ''' </summary>
    Private Sub FillEmptyControls()
        txtTopLogo.Text = String.Empty
        picTopLogo.Image = Nothing
    End Sub

#End Region

#Region "Buttons Handlers"

    ''' <summary>
    ''' Enters CancelMenu mode with cleared fields, so a new image has to be browsed before saving.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mCommand = CancelMenu
        FillEmptyControl(mCommand)

        mSetCaptionForButton(btnEdit, mEditModeCaption, mEditModeCaptionAlt)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnExit, mEditModeExitCaption, mEditModeExitCaptionAlt)

        FillEmptyControls()
    End Sub

    ''' <summary>
    ''' From VisualbasicMenu this only enters SaveMenu mode. From either edit mode it validates,
    ''' saves and then returns to VisualbasicMenu. The saved picture stays on screen because it is
    ''' not reloaded.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim tmpCmd As String = mCommand.ToUpper

        If tmpCmd = VisualbasicMenu Then
            mCommand = SaveMenu
            FillEmptyControl(mCommand)
            mSetCaptionForButton(btnEdit, mEditModeCaption, mEditModeCaptionAlt)

            mSetCaptionForButton(btnExit, mEditModeExitCaption, mEditModeExitCaptionAlt)
        ElseIf tmpCmd = SaveMenu OrElse tmpCmd = CancelMenu Then
            If ValidateAdd() = False Then
                Return
            End If

            SaveItem()
            mCommand = VisualbasicMenu
            FillEmptyControl(mCommand)
            mSetCaptionForButton(btnEdit, mViewEditCaption, mViewEditCaptionAlt)

            mSetCaptionForButton(btnExit, m_strCaptionForIchiran, mAddNewForKobetsu)
        End If
    End Sub

    ''' <summary>
    ''' In VisualbasicMenu mode this closes the form. In an edit mode it drops any browsed image by
    ''' clearing the fields and reloading the stored record if one exists.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim tmpCmd As String = mCommand.ToUpper
        If tmpCmd = VisualbasicMenu Then
            Me.Close()
        ElseIf tmpCmd = SaveMenu OrElse tmpCmd = CancelMenu Then
            mCommand = VisualbasicMenu
            FillEmptyControl(mCommand)
            mSetCaptionForButton(btnEdit, mViewEditCaption, mViewEditCaptionAlt)

            mSetCaptionForButton(btnExit, m_strCaptionForIchiran, mAddNewForKobetsu)
            FillEmptyControls()
            If LogoBus.GetItemByKey(VisualbasicMenu) Is Nothing = False Then
                EditItem(VisualbasicMenu)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Concatenating with String.Empty turns Nothing into "", so both Nothing and empty keys return
    ''' early. Callers check that GetItemByKey finds a record first, because a missing record would
    ''' make objectCurEntity Nothing.
    ''' </summary>
    Private Sub EditItem(ByVal _strKey As String)
        If _strKey + String.Empty = String.Empty Then
            Return
        End If

        Dim objectCurEntity As LogoEntity = LogoBus.GetItemByKey(_strKey)
        ' The record holds only image bytes and no path, so the path box is blanked.
        txtTopLogo.Text = String.Empty
        If objectCurEntity.Value Is Nothing = False Then
            picTopLogo.Image = ByteArrayToImage(objectCurEntity.Value)
            picTopLogo.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picTopLogo.Image = Nothing
        End If
    End Sub

    Private Function ValidateAdd() As Boolean
        If mCommand = CancelMenu Then

        ElseIf mCommand = SaveMenu Then

        End If
        Return True

    End Function

    ''' <summary>
    ''' Builds the record under the fixed key VisualbasicMenu. With an image, Value gets its bytes
    ''' and Hide is VisualbasicMenu. Without one, Value is left unset and Hide is empty.
    ''' </summary>
    Private Sub SaveItem()
        Dim item As New LogoEntity
        If mCommand.ToUpper = CancelMenu Then

        ElseIf mCommand.ToUpper = SaveMenu Then
            item = New LogoEntity
            With item
                .ID = VisualbasicMenu
                If picTopLogo.Image Is Nothing = False Then
                    ' RawFormat keeps the decoded encoding, for example a PNG file chosen by
                    ' browsing is stored again as PNG bytes.
                    .Value = ImageToByteArray(picTopLogo.Image, picTopLogo.Image.RawFormat)
                    .Hide = VisualbasicMenu
                Else
                    .Hide = String.Empty
                End If

            End With

            LogoBus.Save(item)
        End If

    End Sub

    ''' <summary>
    ''' Cancelling the dialog clears the current picture. An empty name or a file that no longer
    ''' exists returns and leaves the picture as it was.
    ''' </summary>
    Private Sub btnBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse1.Click
        Dim objFDlg As OpenFileDialog = New OpenFileDialog
        objFDlg.Title = g("AW4gSMmobMsSg6bku1mJ")
        objFDlg.Filter = g("SlBHKnI6OiBJTUFHRSBGaWxlcyhUSUYsICp0aWYpfCojLnRpZiN8igxPZ2lmIJJHSUYqcjo6kGmmeyl8Kk0hlDo6s1tQQUcgRmlsZXMoKi5QQ1p8Ki5wY3gp")
        objFDlg.DefaultExt = g("Kk0gkGT/iQ==")
        objFDlg.FilterIndex = 1
        objFDlg.FileName = String.Empty
        Dim fname As String = String.Empty
        Dim res As DialogResult = objFDlg.ShowDialog

        If res = DialogResult.Cancel Then
            picTopLogo.Image = Nothing
            Return
        End If

        fname = objFDlg.FileName
        If fname = String.Empty Then
            Return
        End If

        If Not IO.File.Exists(fname) Then  'so sanh with file that not os
            Return
        End If

        txtTopLogo.Text = fname
        ' The bytes are read into memory, so the file is not kept open while the image is alive.
        picTopLogo.Image = ByteArrayToImage(IO.File.ReadAllBytes(fname))
        picTopLogo.SizeMode = PictureBoxSizeMode.StretchImage

    End Sub
    Private Sub btnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFDlg As OpenFileDialog = New OpenFileDialog
        objFDlg.Title = g("AW4gSMmobMsSg6bku1mJ")
        objFDlg.Filter = g("SlBHKnI6OiBJTUFHRSBGaWxlcyhUSUYsICp0aWYpfCojLnRpZiN8igxPZ2lmIJJHSUYqcjo6kGmmeyl8Kk0hlDo6s1tQQUcgRmlsZXMoKi5QQ1p8Ki5wY3gp")
        objFDlg.DefaultExt = g("Kk0gkEpQRw==")
        objFDlg.FilterIndex = 1
        objFDlg.FileName = String.Empty
        Dim fname As String = String.Empty
        Dim res As DialogResult = objFDlg.ShowDialog

        If res = DialogResult.Cancel Then
            Return
        End If

        fname = objFDlg.FileName
        If fname = String.Empty Then
            Return
        End If

        If Not IO.File.Exists(fname) Then  'so sanh with file that not os
            Return
        End If

    End Sub

    ''' <summary>
    ''' Encodes the image into a fresh memory stream in the given format and returns the stream's
    ''' full contents.
    ''' </summary>
    Private Function ImageToByteArray(ByVal _image As System.Drawing.Image, ByVal formatImage As System.Drawing.Imaging.ImageFormat) As Byte()
        Dim mstream As System.IO.MemoryStream = New System.IO.MemoryStream
        _image.Save(mstream, formatImage)
        Dim arr() As Byte = mstream.ToArray()
        Return arr
    End Function
    ''' <summary>
    ''' The stream is left open because a GDI+ image created from a stream needs that stream for as
    ''' long as the image is used.
    ''' </summary>
    Private Function ByteArrayToImage(ByVal byteArrayIn() As Byte) As Image
        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream(byteArrayIn)
        Dim returnImage As Image = Image.FromStream(ms)
        Return returnImage
    End Function

#End Region

End Class
#End Region
