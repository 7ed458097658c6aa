Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Public Module SMmodule

    ''' <summary>
    ''' Control-text entries keyed by control name. mInitHasControlText replaces the whole table,
    ''' and mGetTextControl looks keys up with name.ToUpper, so an entry is found only when its key
    ''' is stored in upper case.
    ''' </summary>
    Public mHasControlText As New Hashtable
    Public mHasMessage As New Hashtable
    ''' <summary>
    ''' Icon entries keyed by upper-cased control name, filled by mInitHasIcon and read by
    ''' mSetIconButton. Entries are only added and never replaced, so the first entry for a name is
    ''' the one kept.
    ''' </summary>
    Public mHasIcon As New Hashtable
    ''' <summary>
    ''' Language code that every text lookup branches on. Only "VN" and "EN" pick a text; any other
    ''' value leaves the fallback text. mGetTextControl compares it upper-cased, while the caption,
    ''' combo and form-title helpers compare it exactly.
    ''' </summary>
    Public mStrLang As String = "VN"
    ''' <summary>
    ''' Current item key for the rights lookups. Each rights helper overwrites it when given a
    ''' non-empty _ItemID, so later calls made without one reuse the last value set.
    ''' </summary>
    Public mItemID As String = String.Empty
    Public mServer As String = String.Empty
    Public mDatabase As String = String.Empty
    Public mUserID As String = String.Empty
    Public mPass As String = String.Empty
    ''' <summary>
    ''' Working date. It is declared before mFromDateReport and mToDateReport because their
    ''' initializers read it, and module fields initialize in declaration order.
    ''' </summary>
    Public mDateWorking As Date = Now.Date
    Public mStrCurrencyDefault As String = "VND"
    ''' <summary>
    ''' Folder that the report exports and the Excel export write into. It is built from the program
    ''' folder when the module first initializes.
    ''' </summary>
    Public mTempFolder As String = System.Windows.Forms.Application.StartupPath & "\Temp"
    ''' <summary>
    ''' Separators for displayed numbers, replaced by the MDECIMAL and MDIGITGROUP config entries.
    ''' mFormatNumber writes them, and mGetNumberDouble and mGetNumBerSQL strip or convert them. The
    ''' two must differ: removing the group character would otherwise remove the decimal character
    ''' too.
    ''' </summary>
    Public mChrDecimal As String = ","
    Public mChrDigitGroup As String = "."

    ''' <summary>
    ''' Digit counts read from the config file. mIntDigit_Quantity sets the rounding of both
    ''' quantity conversions.
    ''' </summary>
    Public mIntDigitDecimal As Integer = 2
    Public mIntDigit_Price As Integer
    Public mIntDigit_Quantity As Integer
    Public mIntDigit_Amount As Integer
    ''' <summary>
    ''' Number of copies sent to the printer by the "printer" output of mShowReportViewer.
    ''' </summary>
    Public mIntNumberOfCopies As Integer = 1
    ''' <summary>
    ''' Default year range for reports, replaced by the MSTARTYEARREPORT and MENDYEARREPORT config
    ''' entries.
    ''' </summary>
    Public mIntStartYearReport As Integer = 2009
    Public mIntEndYearReport As Integer = 2020

    ''' <summary>
    ''' Values for the mCONST_TYPE argument of mShowMessage; each one selects a button set and an
    ''' icon there.
    ''' </summary>
    Public Const mCONST_DEFAULT As String = "DEFAULT"
    Public Const mCONST_INFO As String = "INFO"
    Public Const mCONST_WARN As String = "WARN"
    Public Const mCONST_STOP As String = "STOP"
    Public Const mCONST_ERROR As String = "ERROR"
    Public Const mCONST_OK As String = "OK"
    Public Const mCONST_YESNO As String = "YESNO"
    Public Const mCONST_OKCANCEL As String = "OKCANCEL"
    Public Const mCONST_YESNOCANCEL As String = "YESNOCANCEL"
    Public mColorString As Drawing.Color = Color.FromArgb(13, 133, 172)
    Public mBackColorString As Drawing.Color = Color.FromArgb(236, 231, 191)
    Public mColorEnable As Drawing.Color = Color.White
    Public mColorDisable As Drawing.Color = Color.WhiteSmoke

    ''' <summary>
    ''' Form titles from the config file. When a form is shown through mShowForm, mShowFromDialog or
    ''' mShowMDI, mStrLang picks one of them.
    ''' </summary>
    Public mStrTitleFormVN As String
    Public mStrTitleFormEN As String
    Public mStrDefaultInfo As String = "Elbeza - Member of Contoso Group"
    Public mStrDefaultInfo_VN As String = "Elbeza - Member of Contoso Group"
    Public mStrDefaultInfo_EN As String = "Elbeza - Member of Contoso Group"
    Public mStrCaptionMessage As String = "Thông báo/Messages"
    Public mKey As String = "Elbeza"
    Public mStrReportFolder As String = String.Empty
    ''' <summary>
    ''' Waiting form that mShowReportViewer hides when it finishes, whether the output succeeded or
    ''' not.
    ''' </summary>
    Public mFrmWaiting As Form
    ''' <summary>
    ''' Print date that mInitTable_CompanyInfo passes to the company-info query.
    ''' </summary>
    Public mDatePrint As Date = Now.Date
    ''' <summary>
    ''' The default report range is the whole working month. For a working date in February of a
    ''' non-leap year, it runs from the 1st to the 28th.
    ''' </summary>
    Public mFromDateReport As Date = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
    Public mToDateReport As Date = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
    ''' <summary>
    ''' Company-info table last loaded by mInitTable_CompanyInfo.
    ''' </summary>
    Public mTable_CompanyInfo As New DataTable
    ''' <summary>
    ''' Icon put on every form shown through the show helpers; it stays Nothing when LogoCompany.ico
    ''' is missing.
    ''' </summary>
    Public mIconMain As Icon
    ''' <summary>
    ''' Store key that mGetConvertionQuantity passes to the inventory query.
    ''' </summary>
    Public mStoreID As String = String.Empty
    Public DataCollection As New AutoCompleteStringCollection
    Public DataCollectionByName As New AutoCompleteStringCollection
    ''' <summary>
    ''' Background image that mShowForm and mShowFromDialog tile on their forms; it stays Nothing
    ''' when bg.jpg is missing.
    ''' </summary>
    Public mbgImage As Image
    Public mIsHideImportPrice As Boolean
    Public mRptExport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Public mRptExportSaleKG As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Replaces the shared control-text table with the business tier's hash and returns that same
    ''' table, so every later lookup sees the new entries.
    ''' </summary>
    Public Function mInitHasControlText() As Hashtable
        mHasControlText = BussinessTier.ControlTextBus.GetListHash
        Return mHasControlText
    End Function
    Public Function mInitHasMessage() As Hashtable
    End Function
    ''' <summary>
    ''' Builds the icon table from the control-text list. For each entry it loads File1 and File2
    ''' from the Images folder when those files exist, and stores both under the upper-cased control
    ''' name. It also loads the shared background image and main icon. On any failure it shows the
    ''' exception and returns the table as far as it was filled.
    ''' </summary>
    Public Function mInitHasIcon() As Hashtable
        Try

            ' This also sets mStrReportFolder, so report paths depend on this method having run. It
            ' ends with a separator, as the prints that join a file name straight to it need.
            mStrReportFolder = Application.StartupPath + "\Reports\"
            Dim pathIcon As String = Application.StartupPath + "\Images\"
            Dim lstControlText As ArrayList
            Dim oControlText As EntityTier.ControlTextEntity
            Dim fin As IO.FileInfo
            Dim strFileName As String
            Dim icon1 As Icon
            Dim icon2 As Icon
            ' The control-text list is fetched again here as a list, separately from the hash that
            ' mInitHasControlText loads.
            lstControlText = BussinessTier.ControlTextBus.GetListArr
            ' The background image and main icon are optional: a missing file leaves mbgImage or
            ' mIconMain unset instead of failing the whole load.
            If IO.File.Exists(pathIcon + "\bg.jpg") Then
                mbgImage = Image.FromFile(Application.StartupPath + "\Images\bg.jpg")
            End If

            fin = New IO.FileInfo(pathIcon + "\LogoCompany.ico")
            If fin.Exists = True Then
                mIconMain = New Icon(pathIcon + "\LogoCompany.ico")
            End If
            For Each oControlText In lstControlText
                ' Both icons are reset for each entry, so that a missing file cannot carry over
                ' the previous entry's icon.
                icon1 = Nothing : icon2 = Nothing
                ' An empty or Nothing file name skips loading. The file name is joined straight to
                ' pathIcon, which already ends with a separator.
                If (oControlText.File1 + String.Empty) <> String.Empty Then
                    strFileName = pathIcon + oControlText.File1
                    fin = New IO.FileInfo(strFileName)
                    If fin.Exists = True Then
                        icon1 = New Icon(strFileName)
                    End If
                End If
                If (oControlText.File2 + String.Empty) <> String.Empty Then
                    strFileName = pathIcon + oControlText.File2
                    fin = New IO.FileInfo(strFileName)
                    If fin.Exists = True Then
                        icon2 = New Icon(strFileName)
                    End If
                End If
                ' An entry is stored only when File1 is named, even if only File2 exists on disk,
                ' so icon1 may still be Nothing when File1's file is missing. A name already in
                ' the table keeps its first entry.
                If (oControlText.File1 + String.Empty) <> String.Empty Then
                    If mHasIcon.ContainsKey(oControlText.Name.ToUpper) = False Then mHasIcon.Add(oControlText.Name.ToUpper, New EntityTier.ImageIconEntity(oControlText.Name, icon1, icon2))
                End If
            Next
            Return mHasIcon
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return mHasIcon
        End Try
    End Function

    ''' <summary>
    ''' Reads AppConfigs.xml from the program folder and copies each recognised setting into its
    ''' module field. It then sets the thread culture to vi-VN with a MM/dd/yyyy short date. A
    ''' missing file shows a message and returns at once, and a failed read or conversion shows the
    ''' exception. In both cases the culture lines are skipped, because they come after the loop.
    ''' </summary>
    Public Sub mInitConfig()
        Try
            Dim fInfo As IO.FileInfo
            Dim Childnode As Xml.XmlNode
            Dim aryChildNodeList As Xml.XmlNodeList
            Dim xmlDoc As Xml.XmlDocument
            Dim fileName As Object

            fileName = Application.StartupPath + "\AppConfigs.xml"
            fInfo = New IO.FileInfo(fileName)
            If (fInfo.Exists = False) Then

                ' The message goes in as the text argument with an empty type, which mShowMessage
                ' shows as an OK box with the information icon.
                mShowMessage(String.Empty, String.Empty, "Không tìm thấy tập tin Config.")
                Exit Sub
            End If

            xmlDoc = New Xml.XmlDocument
            xmlDoc.Load(fileName)
            ' SelectNodes on the document picks the root element when it is named AppInfos. Each
            ' of its child elements is one setting, matched by name in any letter case. Unknown
            ' names are ignored.
            aryChildNodeList = xmlDoc.SelectNodes("AppInfos")
            For Each Childnode In aryChildNodeList
                For Each node As Xml.XmlNode In Childnode.ChildNodes
                    Select Case node.Name.ToUpper
                        Case "MDECIMAL"
                            mChrDecimal = node.InnerText
                        Case "MDIGITGROUP"
                            mChrDigitGroup = node.InnerText
                        Case "MDIGITPRICE"
                            ' CInt throws on text that is not a number. That ends the whole read
                            ' in the Catch, and settings read before that point stay applied.
                            mIntDigit_Price = CInt(node.InnerText)
                        Case "MDIGITQUANTITY"
                            mIntDigit_Quantity = CInt(node.InnerText)
                        Case "MDIGITAMOUNT"
                            mIntDigit_Amount = CInt(node.InnerText)
                        Case "MDIGITDECIMAL"
                            mIntDigitDecimal = CInt(node.InnerText)
                        Case "MSTRTITLEFORMVN"
                            mStrTitleFormVN = node.InnerText
                        Case "MSTRTITLEFORMEN"
                            mStrTitleFormEN = node.InnerText
                        Case "MSTARTYEARREPORT"
                            mIntStartYearReport = CInt(node.InnerText)
                        Case "MENDYEARREPORT"
                            mIntEndYearReport = CInt(node.InnerText)
                    End Select
                Next
            Next
            ' The culture is set only after every setting has been read. mSetSystemInfo_V sets the
            ' same culture and date pattern again after an Excel export.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("vi-VN")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the company-info table for mDatePrint and a date range, and keeps it in
    ''' mTable_CompanyInfo. An omitted date arrives as the Date default, whose year is 1, so the
    ''' year test replaces any date up to 1900 with today. On failure it returns a new empty table
    ''' and leaves mTable_CompanyInfo as it was.
    ''' </summary>
    Public Function mInitTable_CompanyInfo(Optional ByVal fromDate As Date = Nothing, Optional ByVal toDate As Date = Nothing) As DataTable
        Try
            If fromDate.Year <= 1900 Then fromDate = Now.Date
            If toDate.Year <= 1900 Then toDate = Now.Date
            mTable_CompanyInfo = BussinessTier.ReportBus.TableRpt_CompanyInfo(mDatePrint, fromDate, toDate)
            Return mTable_CompanyInfo
        Catch ex As Exception
            mShowException(ex)
            Return New DataTable
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query for a given print date, with today as both ends of the range. The result
    ''' is not stored in mTable_CompanyInfo.
    ''' </summary>
    Public Function mGetTableCompanyInfoByPrintDate(ByVal PrintDate As Date) As DataTable
        Try

            Return BussinessTier.ReportBus.TableRpt_CompanyInfo(PrintDate, Now.Date, Now.Date)
        Catch ex As Exception
            mShowException(ex)
            Return New DataTable
        End Try
    End Function
    ''' <summary>
    '''  Get Text of Controls Form
    ''' </summary>
    ''' <param name="name">Name of Control</param>
    ''' <returns>Control Text</returns>
    ''' <remarks></remarks>
    Public Function mGetTextControl(ByVal name As String, ByVal languages As String, Optional ByVal text As String = "") As String
        ' A Nothing name, such as a ListView column with no Tag, returns the fallback text at
        ' once.
        If IsNothing(name) Then Return text
        ' The lookup uses the upper-cased name, and mStrLang chooses the text; the languages
        ' argument does not affect the result. A name missing from the table, or a language other
        ' than VN and EN, returns the fallback, so untranslated controls keep their designer text.
        If mHasControlText.ContainsKey(name.ToUpper) = True Then
            If mStrLang.ToUpper = "VN" Then
                Return CType(mHasControlText.Item(name.ToUpper), EntityTier.ControlTextEntity).VnText
            ElseIf mStrLang.ToUpper = "EN" Then
                Return CType(mHasControlText.Item(name.ToUpper), EntityTier.ControlTextEntity).EnText
            End If
        End If
        Return text
    End Function

    ''' <summary>
    '''  Hàm thiết lập giá trị Text cho Form và các control trên Form
    ''' </summary>
    ''' <param name="frm">Tên Form</param>
    Public Sub mFillTitleControl(ByVal frm As Form, Optional ByVal lang As String = "VN")
        Try
            Dim ctr As Control
            ' KeyPreview lets the form see key presses before the focused control. The Escape
            ' handler that mCloseOnEscape adds relies on this when a child control has focus.
            frm.KeyPreview = True
            ' Only the form's direct controls are walked here. Containers are handed to
            ' mGetControlsInCtr, which recurses through all their levels.
            For Each ctr In frm.Controls
                ' Grid columns are looked up by column Name and ListView columns by their Tag,
                ' each falling back to its current header text. A Tag that is not a string is
                ' converted to one for the lookup.
                If TypeOf ctr Is UserCtr.DataGridView Or TypeOf ctr Is DataGridView Then 'add DataGridView
                    For i As Int32 = 0 To CType(ctr, DataGridView).Columns.Count - 1
                        CType(ctr, DataGridView).Columns(i).HeaderText = mGetTextControl(CType(ctr, DataGridView).Columns(i).Name, lang, CType(ctr, DataGridView).Columns(i).HeaderText)
                    Next
                ElseIf TypeOf ctr Is ListView Then 'add list view
                    For i As Int32 = 0 To CType(ctr, ListView).Columns.Count - 1
                        CType(ctr, ListView).Columns(i).Text = mGetTextControl(CType(ctr, ListView).Columns(i).Tag, lang, CType(ctr, ListView).Columns(i).Text)
                    Next
                ElseIf TypeOf ctr Is Panel Then 'add panel
                    ' A Panel has no caption of its own here, so only its children are translated,
                    ' while a GroupBox below also gets its own text.
                    mGetControlsInCtr(ctr, lang)
                ElseIf TypeOf ctr Is GroupBox Then ' add GroupBox
                    ctr.Text = mGetTextControl(ctr.Name, lang, ctr.Text)
                    mGetControlsInCtr(ctr, lang)
                ElseIf TypeOf ctr Is SplitterPanel Then 'add SplitterPanel
                    mGetControlsInCtr(ctr, lang)
                ElseIf TypeOf ctr Is SplitContainer Then 'add SplitContainer
                    mGetControlsInCtr(ctr, lang)
                ElseIf TypeOf ctr Is TabControl Then 'add TabControl
                    mGetControlsInCtr(ctr, lang)
                ElseIf TypeOf ctr Is ContextMenuStrip Then 'add ContextMenuStrip
                    ' Each menu item is looked up by its own name, with the menu strip's text
                    ' passed as the fallback.
                    Dim contextMenu As ContextMenuStrip = CType(ctr, ContextMenuStrip)
                    For Each oMenuItem As ToolStripItem In contextMenu.Items
                        oMenuItem.Text = mGetTextControl(oMenuItem.Name, lang, ctr.Text)
                    Next
                Else
                    ' Buttons get their text first and then their icon from mHasIcon, found under
                    ' the same name.
                    If TypeOf ctr Is Button Then
                        ctr.Text = mGetTextControl(ctr.Name, lang, ctr.Text)
                        mSetIconButton(CType(ctr, Button))
                    ElseIf TypeOf ctr Is System.Windows.Forms.DateTimePicker Then
                    Else
                        ' DateTimePicker is skipped above because its Text holds the chosen date.
                        ' Every other control, labels included, takes its text by its Name.
                        ctr.Text = mGetTextControl(ctr.Name, lang, ctr.Text)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    '''  Thiết lập giá trị Text cho các control bên trong một control khác
    ''' </summary>
    ''' <param name="ctr">Tên Control</param>
    ''' <param name="lang">Ngôn ngữ hiện thời</param>
    Public Sub mGetControlsInCtr(ByVal ctr As Control, ByVal lang As String)
        Dim i As Integer
        Try
            ' Children are translated before the control itself, so a nested container's content
            ' is done first. A TabControl's pages are handled twice: once as children and again in
            ' the TabControl branch below. Both use the page name, so both give the same text.
            For Each c As Control In ctr.Controls
                If c.Controls.Count > 0 Then mGetControlsInCtr(c, lang)
                If TypeOf c Is TabControl Then
                    With CType(c, TabControl)
                        For i = 0 To .TabCount - 1
                            .TabPages(i).Text = mGetTextControl(.TabPages(i).Name, lang, .TabPages(i).Text)
                        Next
                    End With
                ElseIf TypeOf c Is DataGridView Then
                    For i = 0 To CType(c, DataGridView).Columns.Count - 1
                        CType(c, DataGridView).Columns(i).HeaderText = mGetTextControl(CType(c, DataGridView).Columns(i).Name, lang, CType(c, DataGridView).Columns(i).HeaderText)
                    Next
                ElseIf TypeOf c Is UserCtr.DataGridView Then
                    For i = 0 To CType(c, DataGridView).Columns.Count - 1
                        CType(c, DataGridView).Columns(i).HeaderText = mGetTextControl(CType(c, DataGridView).Columns(i).Name, lang, CType(c, DataGridView).Columns(i).HeaderText)
                    Next
                ElseIf TypeOf c Is ListView Then
                    With CType(c, ListView)
                        For i = 0 To .Columns.Count - 1
                            .Columns(i).Text = mGetTextControl(.Columns(i).Tag, lang, .Columns(i).Text)
                        Next
                    End With
                ElseIf TypeOf c Is DateTimePicker Then
                ElseIf TypeOf c Is Button Then
                    c.Text = mGetTextControl(c.Name, lang, c.Text)
                    mSetIconButton(CType(c, Button))
                Else
                    c.Text = mGetTextControl(c.Name, lang, c.Text)
                End If
            Next
        Catch ex As Exception
            ' Unlike mFillTitleControl, a failure here is shown and swallowed. The loop stops at
            ' the failing control, but the form still opens.
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Load text message
    ''' </summary>
    ''' <param name="messageID">Key message</param>
    ''' <returns>message text</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetMessageText(ByVal messageID As String, Optional ByVal text As String = "") As String
        ' Returns the given text unchanged, so mShowMessage shows exactly the text it is passed
        ' and messageID has no effect on it.
        Return text
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Load description for messagebox
    ''' </summary>
    ''' <param name="messageID">Key messagebox</param>
    ''' <returns>messagebox text</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetMessageCaption(ByVal messageID As String, Optional ByVal caption As String = "") As String
        ' Returns the given caption unchanged, so an empty caption shows a box with no title text.
        Return caption
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Display message MessageBox depends on message code
    ''' </summary>
    ''' <param name="messageID">Key message</param>
    '''<param name="mCONST_TYPE">Const message</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mShowMessage(ByVal messageID As String, Optional ByVal mCONST_TYPE As String = "", Optional ByVal text As String = "", Optional ByVal caption As String = "") As DialogResult
        ' mCONST_TYPE picks the buttons and the icon, and an empty type shows OK with the
        ' information icon. A value not listed (such as a title text) shows the default's box.
        Select Case mCONST_TYPE
            Case String.Empty ' Default
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case mCONST_DEFAULT
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case mCONST_INFO
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case mCONST_WARN
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case mCONST_STOP
                ' STOP and ERROR both show the error icon.
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case mCONST_ERROR
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case mCONST_OK
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The question boxes return Yes, No, OK or Cancel, which callers test to decide
            ' whether to go on; the OK-only boxes return OK.
            Case mCONST_YESNO
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case mCONST_OKCANCEL
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            Case mCONST_YESNOCANCEL
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Else
                Return MessageBox.Show(mGetMessageText(messageID, text), mGetMessageCaption(messageID, caption), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Function
    ''' <summary>
    ''' Translates each item by its Name in the current language. The loop variable is typed
    ''' ToolStripMenuItem, so every item in the strip must be one; any other kind of item, such as a
    ''' separator, makes the conversion throw.
    ''' </summary>
    Public Sub mSetTextContextMenuItem(ByVal contextMenu As ContextMenuStrip)
        For Each mni As ToolStripMenuItem In contextMenu.Items
            mni.Text = mGetTextControl(mni.Name, mStrLang, mni.Text)
        Next
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Set enable according to authority of the user
    ''' </summary>
    ''' <param name="frm">Form at use</param>
    ''' <param name="_ItemID">Authority Key</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetRightForm(ByRef frm As Form, Optional ByVal _ItemID As String = "")
        ' A non-empty _ItemID replaces the shared mItemID, which the container helper called below
        ' then reads as well.
        If _ItemID <> String.Empty Then
            mItemID = _ItemID
        End If
        ' The user's authority on the item gives a right value, and that value gives the add,
        ' edit, delete and print flags. Both entities are read without a Nothing check, so each
        ' lookup must return one.
        Dim authority As EntityTier.AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(mUserID, mItemID)
        Dim right As EntityTier.RightEntity = BussinessTier.RightBus.getItemRightByValue(authority.rightValue)
        For Each ctrl As Control In frm.Controls
            If TypeOf ctrl Is Button Then
                ' Buttons are matched by Tag, with Nothing read as an empty string. Save is
                ' enabled when the user may add or edit. Add, Delete, Edit and Print each follow
                ' their own flag. ExDel and any other tag leave the button as it is.
                Select Case ctrl.Tag & String.Empty
                    Case "Save"
                        If right.isAdd Or right.isEdit Then
                            ctrl.Enabled = True
                        Else
                            ctrl.Enabled = False
                        End If
                    Case "Add", "Addnew"
                        ctrl.Enabled = right.isAdd
                    Case "Delete", "Del"
                        ctrl.Enabled = right.isDelete
                    Case "Edit"
                        ctrl.Enabled = right.isEdit
                    Case "Print"
                        ctrl.Enabled = right.isPrint
                    Case "ExDel"
                End Select

            ElseIf TypeOf ctrl Is ContextMenuStrip Then
                Dim menu As ToolStripMenuItem
                ' Only the top-level items of the strip are checked; drop-down items under them
                ' are not visited. Every item must be a ToolStripMenuItem.
                For Each menu In CType(ctrl, ContextMenuStrip).Items
                    Select Case menu.Tag & String.Empty
                        Case "Save"
                            If right.isAdd Or right.isEdit Then
                                menu.Enabled = True
                            Else
                                menu.Enabled = False
                            End If
                        Case "Add", "Addnew"
                            menu.Enabled = right.isAdd
                        Case "Delete", "Del"
                            menu.Enabled = right.isDelete
                        Case "Edit"
                            menu.Enabled = right.isEdit
                        Case "Print"
                            menu.Enabled = right.isPrint
                        Case "ExDel"
                    End Select
                Next

            ElseIf TypeOf ctrl Is MenuStrip Then
                Dim mni As ToolStripMenuItem
                For Each mni In CType(ctrl, MenuStrip).Items
                    Select Case mni.Tag & String.Empty
                        Case "Save"
                            If right.isAdd Or right.isEdit Then
                                mni.Enabled = True
                            Else
                                mni.Enabled = False
                            End If
                        Case "Add", "Addnew"
                            mni.Enabled = right.isAdd
                        Case "Delete", "Del"
                            mni.Enabled = right.isDelete
                        Case "Edit"
                            mni.Enabled = right.isEdit
                        Case "Print"
                            mni.Enabled = right.isPrint
                        Case "ExDel"
                    End Select
                Next
            ElseIf TypeOf ctrl Is Panel Then
                ' Containers are handed to mSetRightContainer, which repeats the authority query
                ' for each container it enters.
                mSetRightContainer(ctrl)
            ElseIf TypeOf ctrl Is GroupBox Then
                mSetRightContainer(ctrl)
            ElseIf TypeOf ctrl Is SplitContainer Then
                mSetRightContainer(ctrl)
            ElseIf TypeOf ctrl Is SplitterPanel Then
                mSetRightContainer(ctrl)
            ElseIf TypeOf ctrl Is TabControl Then
                mSetRightContainer(ctrl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies the same tag rules to buttons inside a container and recurses into nested panels,
    ''' group boxes, split containers and tab controls. Menus inside containers are not handled.
    ''' When called without _ItemID, it uses mItemID as mSetRightForm left it.
    ''' </summary>
    Private Sub mSetRightContainer(ByVal ctrContainer As Control, Optional ByVal _ItemID As String = "")
        If _ItemID <> String.Empty Then
            mItemID = _ItemID
        End If
        Dim authority As EntityTier.AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(mUserID, mItemID)
        Dim right As EntityTier.RightEntity = BussinessTier.RightBus.getItemRightByValue(authority.rightValue)


        For Each ctr As Control In ctrContainer.Controls
            If TypeOf ctr Is Button Then
                Select Case ctr.Tag & String.Empty
                    Case "Save"
                        If right.isAdd Or right.isEdit Then
                            ctr.Enabled = True
                        Else
                            ctr.Enabled = False
                        End If
                    Case "Add", "Addnew"
                        ctr.Enabled = right.isAdd
                    Case "Delete", "Del"
                        ctr.Enabled = right.isDelete
                    Case "Edit"
                        ctr.Enabled = right.isEdit
                    Case "Print"
                        ctr.Enabled = right.isPrint
                    Case "ExDel"
                End Select
            ElseIf TypeOf ctr Is GroupBox Then
                mSetRightContainer(ctr)
            ElseIf TypeOf ctr Is Panel Then
                ' TabPage and SplitterPanel both derive from Panel, so tab pages and splitter
                ' panels are entered through this branch.
                mSetRightContainer(ctr)
            ElseIf TypeOf ctr Is SplitContainer Then
                mSetRightContainer(ctr)
            ElseIf TypeOf ctr Is SplitterPanel Then
                mSetRightContainer(ctr)
            ElseIf TypeOf ctr Is TabControl Then
                mSetRightContainer(ctr)
            End If
        Next
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Init enable for buton on Form
    ''' </summary>
    ''' <param name="frm">Form at use</param>
    ''' <param name="_ItemID">Authority key</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetButtonFormEnableChanged(ByVal frm As Form, Optional ByVal _ItemID As String = "")
        If _ItemID <> String.Empty Then
            mItemID = _ItemID
        End If
        Dim authority As EntityTier.AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(mUserID, mItemID)
        Dim right As EntityTier.RightEntity = BussinessTier.RightBus.getItemRightByValue(authority.rightValue)
        For Each ctrl As Control In frm.Controls
            If TypeOf ctrl Is Button Then
                Select Case ctrl.Tag & String.Empty
                    Case "Save"
                        If right.isAdd Or right.isEdit Then
                            ctrl.Enabled = True
                        Else
                            ctrl.Enabled = False
                        End If
                    ' Unlike mSetRightForm, Add, Delete, Edit and Print are only ever switched off
                    ' here. A missing right disables the button, and a held right leaves its
                    ' current state, so a button the form has already disabled stays disabled.
                    ' Save is still set both ways.
                    Case "Addnew", "Add"
                        If Not right.isAdd Then _
                        ctrl.Enabled = right.isAdd
                    Case "Delete", "Del"
                        If Not right.isDelete Then _
                        ctrl.Enabled = right.isDelete
                    Case "Edit"
                        If Not right.isEdit Then _
                        ctrl.Enabled = right.isEdit
                    Case "Print"
                        If Not right.isPrint Then _
                        ctrl.Enabled = right.isPrint
                    Case "ExDel"
                End Select
            ElseIf TypeOf ctrl Is Panel Then
                ' At form level, only panels and group boxes are searched; the container version
                ' below also enters tab controls.
                mSetButtonContainerEnableChanged(ctrl)
            ElseIf TypeOf ctrl Is GroupBox Then
                mSetButtonContainerEnableChanged(ctrl)
            End If
        Next
    End Sub
    Public Sub mSetButtonContainerEnableChanged(ByVal container As Control, Optional ByVal _ItemID As String = "")
        If _ItemID <> String.Empty Then
            mItemID = _ItemID
        End If
        Dim authority As EntityTier.AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(mUserID, mItemID)
        Dim right As EntityTier.RightEntity = BussinessTier.RightBus.getItemRightByValue(authority.rightValue)
        For Each ctrl As Control In container.Controls
            If TypeOf ctrl Is Button Then
                Select Case ctrl.Tag & String.Empty
                    Case "Save"
                        If right.isAdd Or right.isEdit Then
                            ctrl.Enabled = True
                        Else
                            ctrl.Enabled = False
                        End If
                    Case "Addnew", "Add"
                        If Not right.isAdd Then _
                        ctrl.Enabled = right.isAdd
                    Case "Delete", "Del"
                        If Not right.isDelete Then _
                        ctrl.Enabled = right.isDelete
                    Case "Edit"
                        If Not right.isEdit Then _
                        ctrl.Enabled = right.isEdit
                    Case "Print"
                        If Not right.isPrint Then _
                        ctrl.Enabled = right.isPrint
                    Case "ExDel"
                End Select
            ElseIf TypeOf ctrl Is Panel Then
                mSetButtonContainerEnableChanged(ctrl)
            ElseIf TypeOf ctrl Is GroupBox Then
                mSetButtonContainerEnableChanged(ctrl)
            ElseIf TypeOf ctrl Is TabControl Then
                ' A TabControl's pages are Panels, so on the next level they are searched through
                ' the Panel branch.
                mSetButtonContainerEnableChanged(ctrl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets context menu items from the user's right on the item. There is no Save case here, so a
    ''' Save item keeps its state. Every item must be a ToolStripMenuItem, as in
    ''' mSetTextContextMenuItem.
    ''' </summary>
    Public Sub mSetRightContextMenu(ByVal contextMenu As ContextMenuStrip, Optional ByVal _ItemID As String = "")
        If _ItemID <> String.Empty Then
            mItemID = _ItemID
        End If
        Dim authority As EntityTier.AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(mUserID, mItemID)
        Dim right As EntityTier.RightEntity = BussinessTier.RightBus.getItemRightByValue(authority.rightValue)
        For Each mni As ToolStripMenuItem In contextMenu.Items
            Select Case mni.Tag & String.Empty
                Case "Addnew", "Add"
                    mni.Enabled = right.isAdd
                Case "Delete", "Del"
                    mni.Enabled = right.isDelete
                Case "Edit"
                    mni.Enabled = right.isEdit
                Case "Print"
                    mni.Enabled = right.isPrint
                Case "ExDel"
            End Select
        Next
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Set descript for button according to Lang
    ''' </summary>
    ''' <param name="btn">Button using</param>
    ''' <param name="captionVN">Vietnamese descript</param>
    ''' <param name="captionEN">English descript</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetCaptionForButton(ByVal btn As Button, ByVal captionVN As String, ByVal captionEN As String)
        ' The comparison is exact, so a lower-case code, or any code other than VN and EN, leaves
        ' the button text unchanged.
        If mStrLang = "VN" Then
            btn.Text = captionVN
        ElseIf mStrLang = "EN" Then
            btn.Text = captionEN
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Set descriot for control according to Lang
    ''' </summary>
    ''' <param name="control">Control using</param>
    ''' <param name="captionVN">Vietnamese descript</param>
    ''' <param name="captionEN">English descript</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetCaptionForControl(ByVal control As Control, ByVal captionVN As String, ByVal captionEN As String)
        ' As for buttons, only an exact VN or EN changes the text.
        If mStrLang = "VN" Then
            control.Text = captionVN
        ElseIf mStrLang = "EN" Then
            control.Text = captionEN
        End If
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Load value for ComboBox
    ''' </summary>
    ''' <param name="cbo">ComboBox using</param>
    ''' <param name="source">Datasource</param>
    ''' <param name="valueMember">ValueMember</param>
    ''' <param name="textVN">Display Member VN</param>
    ''' <param name="textEN">Display Member EN</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mLoadComboBox(ByRef cbo As ComboBox, ByVal source As ArrayList, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        Try
            ' Setting DataSource to Nothing first unbinds the old list, so the new source is bound
            ' afresh even when it is the same object. ValueMember is set after DataSource and must
            ' name a property of the list items.
            cbo.DataSource = Nothing
            cbo.DataSource = source
            cbo.ValueMember = valueMember
            ' DisplayMember is chosen by language; for a language other than VN or EN, no
            ' DisplayMember is set here.
            If mStrLang = "VN" Then
                cbo.DisplayMember = textVN
            ElseIf mStrLang = "EN" Then
                cbo.DisplayMember = textEN
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Load value for ComboBox
    ''' </summary>
    ''' <param name="cbo">ComboBox using</param>
    ''' <param name="source">Datasource</param>
    ''' <param name="valueMember">ValueMember</param>
    ''' <param name="textVN">Display Member VN</param>
    ''' <param name="textEN">Display Member EN</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mLoadComboBox(ByRef cbo As ComboBox, ByVal source As DataTable, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        Try
            ' The same steps for a DataTable, where valueMember and the two text members name
            ' columns of the table.
            cbo.DataSource = Nothing
            cbo.DataSource = source
            cbo.ValueMember = valueMember
            If mStrLang = "VN" Then
                cbo.DisplayMember = textVN
            ElseIf mStrLang = "EN" Then
                cbo.DisplayMember = textEN
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The same binding steps for a grid combo column, whose cells then store the ValueMember of
    ''' the picked item.
    ''' </summary>
    Public Sub mLoadComboBoxColumn(ByRef cbo As DataGridViewComboBoxColumn, ByVal source As ArrayList, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        Try
            cbo.DataSource = Nothing
            cbo.DataSource = source
            cbo.ValueMember = valueMember
            If mStrLang = "VN" Then
                cbo.DisplayMember = textVN
            ElseIf mStrLang = "EN" Then
                cbo.DisplayMember = textEN
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The DataTable form of the grid column binding; the members name columns of the table.
    ''' </summary>
    Public Sub mLoadComboBoxColumn(ByRef cbo As DataGridViewComboBoxColumn, ByVal source As DataTable, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        Try
            cbo.DataSource = Nothing
            cbo.DataSource = source
            cbo.ValueMember = valueMember
            If mStrLang = "VN" Then
                cbo.DisplayMember = textVN
            ElseIf mStrLang = "EN" Then
                cbo.DisplayMember = textEN
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>The grid row bound to a row of the grid's data table, however the grid is sorted.</summary>
    Public Function mGetGridRowOfDataRow(ByVal grid As DataGridView, ByVal row As DataRow) As DataGridViewRow
        ' Rows are compared by reference, so row must be the table's own DataRow object. Grid rows
        ' not bound to a DataRowView, such as the new-row placeholder, are passed over. First
        ' throws when no grid row shows the row, for example when a view filter hides it.
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(gr) TypeOf gr.DataBoundItem Is DataRowView AndAlso CType(gr.DataBoundItem, DataRowView).Row Is row)
    End Function
    ''' <summary>
    ''' True when a detail table's last row is the blank entry line (its product column empty) or a
    ''' deleted row, which the voucher saves drop before saving.
    ''' </summary>
    Public Function mIsBlankLastRow(ByVal table As DataTable, ByVal productColumn As String) As Boolean
        ' The table must hold at least one row, or Rows(-1) throws. The deleted test comes first
        ' and OrElse stops there, because reading a field of a deleted row throws. A DBNull
        ' product value joined with String.Empty becomes empty, so it counts as blank.
        Dim last As DataRow = table.Rows(table.Rows.Count - 1)
        Return last.RowState = DataRowState.Deleted OrElse last(productColumn) & String.Empty = String.Empty
    End Function
    ''' <summary>
    ''' True when the product is the one a name typed on a voucher line stands for, among the
    ''' products whose names hold that text (ProductBus.SearchByName): the only one, or one named
    ''' exactly so, in any case.
    ''' </summary>
    Public Function mIsProductNamed(ByVal matches As ArrayList, ByVal product As EntityTier.ProductEntity, ByVal typed As Object) As Boolean
        ' Or evaluates both sides. Example: with three matches and the typed text "tea", a product
        ' named "Tea" passes and "Green Tea" does not. With a single match, any product passes.
        Return matches.Count = 1 Or (product.Name & String.Empty).ToUpper = (typed & String.Empty).ToUpper
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get string according to Lang
    ''' </summary>
    ''' <param name="strVN">VN string</param>
    ''' <param name="strEN">EN string</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetStringByLang(ByVal strVN As String, ByVal strEN As String)
        ' No return type is declared, so the string comes back as an Object. A language other than
        ' exact VN or EN gives an empty string.
        If mStrLang = "VN" Then
            Return strVN
        ElseIf mStrLang = "EN" Then
            Return strEN
        End If
        Return String.Empty
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Format a value
    ''' </summary>
    ''' <param name="_strObj">Value format</param>
    ''' <param name="etc">Number digit digit</param>
    ''' <returns>String after formating</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mFormatNumber(ByVal _strObj As Double, Optional ByVal etc As Integer = 0) As String
        Try
            Dim chrDec As String
            ' The separator is read from the current culture because that is what Double.ToString
            ' writes below. The output separators come from mChrDecimal and mChrDigitGroup
            ' instead, so the result does not follow the culture.
            chrDec = System.Windows.Forms.Application.CurrentCulture().NumberFormat.NumberDecimalSeparator
            If _strObj.ToString = String.Empty Then
                Return String.Empty
            End If
            If IsNumeric(_strObj) AndAlso _strObj = 0 Then
                _strObj = "0"
            End If

            Dim strAbs As String = String.Empty
            ' The sign is removed before grouping and put back at the end, so grouping sees only
            ' digits and the decimal character.
            Dim strObj1 As String = _strObj.ToString.Replace("-", String.Empty)
            Dim is_Int As Boolean = True
            For i As Integer = 0 To strObj1.Length - 1
                If strObj1.Chars(i) = chrDec Then
                    is_Int = False
                    Exit For
                End If
            Next
            ' Example with the vi-VN culture and the default separators: 1234567.891 with etc 2 is
            ' written as "1234567,891". That splits into "1234567" and "891", groups to "1" plus
            ' ".234.567", and returns "1.234.567,89". Extra fraction digits are cut, not rounded.
            If is_Int = False Then
                Dim strFirst As String
                Dim arrStr() As String
                arrStr = Split(strObj1, chrDec)
                strFirst = arrStr(0)
                Dim strTemp As String = String.Empty
                ' The loop takes three digits at a time from the right, puts each group with a
                ' leading separator in front of the groups already taken, and stops when three or
                ' fewer digits remain in strFirst.
                While Len(strFirst) > 3
                    If strTemp = String.Empty Then
                        strTemp = strTemp & mChrDigitGroup & Microsoft.VisualBasic.Right(strFirst, 3)
                    ElseIf strTemp <> String.Empty Then
                        strTemp = mChrDigitGroup & Microsoft.VisualBasic.Right(strFirst, 3) & strTemp
                    End If
                    strFirst = strFirst.Substring(0, Len(strFirst) - 3)
                End While
                If arrStr.Length - 1 > 0 And etc > 0 And Len(strFirst) > 0 Then
                    ' The fraction is padded with zeros before cutting, so it always has etc
                    ' digits: "5" with etc 3 becomes "500".
                    strAbs = strFirst & strTemp & mChrDecimal & Microsoft.VisualBasic.Left(arrStr(1) & "00000000000", etc)
                ElseIf arrStr.Length - 1 > 0 And etc > 0 And Len(strFirst) = 0 Then
                    strAbs = Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - 1) & mChrDecimal & Microsoft.VisualBasic.Left(arrStr(1) & "00000000000", etc)
                ElseIf arrStr.Length - 1 > 0 And etc = 0 And Len(strFirst) > 0 Then
                    ' With etc 0 the fraction is dropped entirely, again without rounding: 12.7
                    ' prints as "12".
                    strAbs = strFirst & strTemp
                ElseIf arrStr.Length - 1 > 0 And etc = 0 And Len(strFirst) = 0 Then
                    strAbs = Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - 1)
                End If

            Else
                ' A whole number gets etc zeros after the decimal character: 1500 gives "1.500,00"
                ' with etc 2 and "1.500" with etc 0.
                Dim strFirst As String
                strFirst = strObj1
                Dim strTemp As String = String.Empty
                While Len(strFirst) > 3
                    If strTemp = String.Empty Then
                        strTemp = strTemp & mChrDigitGroup & Microsoft.VisualBasic.Right(strFirst, 3)
                    ElseIf strTemp <> String.Empty Then
                        strTemp = mChrDigitGroup & Microsoft.VisualBasic.Right(strFirst, 3) & strTemp
                    End If
                    strFirst = strFirst.Substring(0, Len(strFirst) - 3)
                End While
                If etc > 0 And Len(strFirst) > 0 Then
                    strAbs = strFirst & strTemp & mChrDecimal & Microsoft.VisualBasic.Left("00000000000", etc)
                ElseIf etc > 0 And Len(strFirst) = 0 Then
                    strAbs = Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - 1) & mChrDecimal & Microsoft.VisualBasic.Left("00000000000", etc)
                ElseIf etc = 0 And Len(strFirst) > 0 Then
                    strAbs = strFirst & strTemp
                ElseIf etc = 0 And Len(strFirst) = 0 Then
                    strAbs = Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - 1)
                End If
            End If
            ' A minus sign anywhere in the original text puts a minus in front of the grouped
            ' result, so -1500 gives "-1.500".
            If _strObj.ToString.IndexOf("-") >= 0 Then strAbs = "-" & strAbs & String.Empty
            Return strAbs
        Catch ex As Exception
            mShowException(ex)
            Return String.Empty
        End Try

    End Function
    ''' <summary>
    ''' Paints one caption across the upper half of the header cells from fromColumn to toColumn. It
    ''' draws on the event's Graphics, so it belongs in the grid's Paint handler, and the band is
    ''' redrawn on every repaint.
    ''' </summary>
    Public Sub mMergeHeader(ByRef dg As UserCtr.DataGridView, ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal fromColumn As Integer, ByVal toColumn As Integer, ByVal text As String, ByVal backgroundColor As System.Drawing.Color, ByVal fontColor As System.Drawing.Color, ByVal fontBold As Boolean)
        Try

            ' A range past the last column, or in reverse order, draws nothing.
            If toColumn >= dg.Columns.Count Or fromColumn > toColumn Then Exit Sub
            Dim Rect As System.Drawing.Rectangle = dg.GetCellDisplayRectangle(fromColumn, -1, True)
            ' An empty rectangle comes back when the first column is not on screen, for example
            ' when it is scrolled out. The band then starts right after the row headers, 1 pixel
            ' wide and as tall as the header, and grows by the widths of the visible columns that
            ' follow.
            If Rect.Width = 0 And Rect.Height = 0 And Rect.X = 0 And Rect.Y = 0 Then
                Rect.X = dg.RowHeadersWidth + 1
                Rect.Y = 1
                Rect.Width = 1
                Rect.Height = dg.ColumnHeadersHeight
            End If
            Dim index As Integer = 0
            For index = fromColumn To toColumn
                ' The original header texts are aligned to the bottom, so they stay readable under
                ' the band drawn over the top half.
                dg.Columns(index).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            Next
            Dim w As Integer
            For index = fromColumn + 1 To toColumn
                ' A column that is not on screen adds a width of 0.
                w = dg.GetCellDisplayRectangle(index, -1, True).Width
                Rect.Width += w
            Next
            Rect.X += 1 : Rect.Y += 2
            ' Example: a header height of 40 and three visible columns of 80 pixels give a band of
            ' 238 by 18 pixels, one pixel in from the left and two down from the top.
            Rect.Height = Rect.Height / 2 - 2 : Rect.Width -= 2
            Using bgBrush As New System.Drawing.SolidBrush(backgroundColor)
                e.Graphics.FillRectangle(bgBrush, Rect)
            End Using
            Dim format As New System.Drawing.StringFormat
            format.Alignment = System.Drawing.StringAlignment.Center
            format.LineAlignment = System.Drawing.StringAlignment.Center
            Dim oFont As Drawing.Font
            ' Only the bold font is created here, so only it is disposed afterwards; the grid's
            ' own header font must stay alive.
            If fontBold Then
                oFont = New Drawing.Font(dg.ColumnHeadersDefaultCellStyle.Font, System.Drawing.FontStyle.Bold)
            Else
                oFont = dg.ColumnHeadersDefaultCellStyle.Font
            End If
            Using fgBrush As New System.Drawing.SolidBrush(fontColor)
                e.Graphics.DrawString(text, oFont, fgBrush, Rect, format)
            End Using
            format.Dispose()
            If fontBold Then oFont.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Format number for saving to DB
    ''' </summary>
    ''' <param name="strObj">Number to process</param>
    ''' <returns>Number after processing</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetNumBerSQL(ByVal strObj As Object) As String
        ' Nothing or blank input gives "0"; the Integer returned is converted to text by the
        ' function's String return type.
        If strObj Is Nothing Then
            Return 0
        End If
        If strObj.ToString.Trim = String.Empty Then
            Return 0
        End If
        Dim strTitle As String
        ' Group separators are removed and the decimal character becomes a point, so the text
        ' reads the same way whatever the display separators are: "1.234,5" becomes "1234.5".
        ' Nothing checks that the result is a number.
        strTitle = strObj.ToString.Replace(mChrDigitGroup, String.Empty)
        strTitle = strTitle.Replace(mChrDecimal, ".")
        Return strTitle
    End Function
    ''' <summary>
    ''' Text for a DataTable.Select LIKE pattern: the wildcard characters [ ] * % are bracketed, so
    ''' the typed text matches as it is.
    ''' </summary>
    Public Function mEscapeLikeText(ByVal s As String) As String
        ' Example: "50%[a]" becomes "50[%][[]a[]]". All other characters, quotes included, are
        ' copied unchanged.
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get Double value
    ''' </summary>
    ''' <param name="strObj">String obtaining</param>
    ''' <returns>Double value</returns>
    ''' <remarks>Data type Double (Double)</remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetNumberDouble(ByVal strObj As Object) As Double
        ' Nothing or blank text returns 0.
        If strObj Is Nothing Then
            Return 0
        End If
        If strObj.ToString.Trim = String.Empty Then
            Return 0
        End If
        Dim strDouble As String = strObj.ToString()
        ' Group separators and every minus sign are removed before parsing. The sign is restored
        ' at the end when the original text held a minus anywhere.
        strDouble = strDouble.Replace(mChrDigitGroup, String.Empty)
        strDouble = strDouble.Replace("-", String.Empty)
        Dim indexDecimal As Integer = strDouble.IndexOf(mChrDecimal)
        Dim decimalStand As Double = 1.0F
        ' Without a decimal character the rest is converted in one step, so "1.500" becomes 1500.
        ' That conversion uses the current culture.
        If indexDecimal < 0 Then
            If strObj.ToString.IndexOf("-") >= 0 Then
                Return CType(strDouble, Double) * -1
            Else
                Return CType(strDouble, Double)
            End If
        End If
        Dim fractionPart As Double
        Dim integerPart As Double
        ' The fractional digits are divided by the power of ten of their count. Example:
        ' "1.234,56" becomes 1234 + 56 / 100 = 1234.56.
        If strDouble.Substring(indexDecimal + 1).Length = 1 Then
            decimalStand = 10 * 1.0F
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        ElseIf strDouble.Substring(indexDecimal + 1).Length = 2 Then
            decimalStand = 100 * 1.0F
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        ElseIf strDouble.Substring(indexDecimal + 1).Length = 3 Then
            decimalStand = 1000 * 1.0F
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        ElseIf strDouble.Substring(indexDecimal + 1).Length = 4 Then
            decimalStand = 10000 * 1.0F
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        ElseIf strDouble.Substring(indexDecimal + 1).Length = 5 Then
            decimalStand = 100000 * 1.0F
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        ElseIf strDouble.Substring(indexDecimal + 1).Length > 5 Then
            decimalStand = Math.Pow(10, strDouble.Substring(indexDecimal + 1).Length)
            fractionPart = CType(strDouble.Substring(indexDecimal + 1), Double) / decimalStand
        Else
            ' A decimal character with nothing after it gives a fraction of 0, so "12," is 12.
            fractionPart = 0
        End If
        ' A leading decimal character means there is no integer part: ",5" gives 0.5.
        If indexDecimal = 0 Then
            integerPart = 0
        Else
            integerPart = CType(strDouble.Substring(0, indexDecimal), Double)
        End If
        If strObj.ToString.IndexOf("-") >= 0 Then
            Return (integerPart + fractionPart) * -1
        End If
        Return (integerPart + fractionPart)
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Format data format for SQL
    ''' </summary>
    ''' <param name="obj">Date process</param>
    ''' <returns>Date after processing</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mGetDateSQL(ByVal obj As Object) As String
        If obj Is Nothing Then
            Return String.Empty
        End If
        If obj.ToString = String.Empty Then
            Return String.Empty
        End If
        Dim strObj As String = String.Empty
        ' Text that IsDate accepts is returned as it came, not reformatted; anything else gives an
        ' empty string. IsDate reads the text with the current culture.
        If IsDate(obj) Then
            Return obj
        Else
            Return strObj
        End If
    End Function

    ''' <summary>
    ''' Builds an 18-character key from the current time, as two digits each of year, month, day,
    ''' hour, minute and second, then three digits of milliseconds and a three-digit row index.
    ''' </summary>
    Public Function mGetNewID(Optional ByVal indexRow As Integer = 0) As String
        Dim strTemp As String = String.Empty
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Year.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Date.Month.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Date.Day.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Hour.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Minute.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("00" & Now.Second.ToString, 2)
        strTemp &= Microsoft.VisualBasic.Right("000" & Now.Millisecond.ToString, 3)
        Dim strIndex As String = String.Empty
        ' An index of 0 or less gives "000", and only the last three digits of a larger index are
        ' kept: 7 gives "007" and 1234 gives "234". Keys made in the same millisecond differ only
        ' by this index.
        If indexRow <= 0 Then
            strIndex = "000"
        Else
            strIndex = Microsoft.VisualBasic.Right("000" & indexRow.ToString, 3)
        End If
        strTemp &= strIndex
        Return strTemp
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Hàm thiết lập Icon cho Button
    ''' </summary>
    ''' <param name="btn">Button đang sử dụng</param>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetIconButton(ByVal btn As Button, Optional ByVal file As Integer = 1)
        Try
            ' The icon is looked up by the button's upper-cased name, so that name must match the
            ' one in the control-text list. A file value of 1 or 2 picks the icon; a missing icon,
            ' or any other value, leaves the button's image as it was. The icon is drawn into a
            ' new 16 by 16 bitmap placed at the left.
            If mHasIcon.ContainsKey(btn.Name.ToUpper) = True Then
                Dim oImage As EntityTier.ImageIconEntity = mHasIcon(btn.Name.ToUpper)
                btn.ImageAlign = Drawing.ContentAlignment.MiddleLeft
                If file = 1 And Not oImage.Icon1 Is Nothing Then
                    btn.Image = New Bitmap(oImage.Icon1.ToBitmap, 16, 16)
                ElseIf file = 2 And Not oImage.Icon2 Is Nothing Then
                    btn.Image = New Bitmap(oImage.Icon2.ToBitmap, 16, 16)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the full exception text, stack trace included, in a plain message box.
    ''' </summary>
    Public Sub mShowException(ByVal ex As Exception)
        MessageBox.Show(ex.ToString(), "Thông báo")
    End Sub
    ''' <summary>
    ''' Closes any open MDI child whose form name matches frmChild's, compared in any case; only the
    ''' first match is closed. It then shows frmChild inside frmParent with the configured title and
    ''' main icon. Unlike mShowForm, it does not translate the form's controls.
    ''' </summary>
    Public Sub mShowMDI(ByRef frmChild As Form, ByVal frmParent As Form)
        Try
            Dim frmName As Form
            For Each frmName In frmParent.MdiChildren
                If frmName.Name.ToUpper = frmChild.Name.ToUpper Then
                    frmName.Close()
                    Exit For
                End If
            Next
            If mStrLang = "VN" Then
                frmChild.Text = mStrTitleFormVN
            ElseIf mStrLang = "EN" Then
                frmChild.Text = mStrTitleFormEN
            End If
            frmChild.Icon = mIconMain
            frmChild.MdiParent = frmParent
            frmChild.Show()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the title and icon, translates the controls, tiles the shared background image and
    ''' shows the form without waiting. The "VN" passed to mFillTitleControl does not choose the
    ''' language, since mGetTextControl reads mStrLang.
    ''' </summary>
    Public Sub mShowForm(ByVal frm As Form)
        If mStrLang = "VN" Then
            frm.Text = mStrTitleFormVN
        ElseIf mStrLang = "EN" Then
            frm.Text = mStrTitleFormEN
        End If
        frm.Icon = mIconMain
        mFillTitleControl(frm, "VN")
        frm.BackColor = Color.White
        frm.BackgroundImage = mbgImage
        frm.BackgroundImageLayout = ImageLayout.Tile
        frm.Show()
        frm.ShowInTaskbar = False
        frm.StartPosition = FormStartPosition.CenterScreen
    End Sub
    ''' <summary>
    ''' Does the same set-up as mShowForm, but here the window settings come before ShowDialog,
    ''' which blocks until the form closes.
    ''' </summary>
    Public Sub mShowFromDialog(ByVal frm As Form)
        If mStrLang = "VN" Then
            frm.Text = mStrTitleFormVN
        ElseIf mStrLang = "EN" Then
            frm.Text = mStrTitleFormEN
        End If
        frm.Icon = mIconMain
        mFillTitleControl(frm, "VN")
        frm.ShowInTaskbar = False
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.BackColor = Color.White
        frm.BackgroundImage = mbgImage
        frm.BackgroundImageLayout = ImageLayout.Tile
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Joins str1 and str2 with " - ", or with nothing when str2 is empty, and shortens str1 when
    ''' the text would not fit the label. The fit is an estimate: the label width divided by three
    ''' quarters of the font size in points, less 5 characters.
    ''' </summary>
    Public Function mGetTextForLabelInfo(ByVal lbl As Label, ByVal str1 As String, ByVal str2 As String) As String
        Try
            Dim FormatString As String = (IIf(str2 = String.Empty, String.Empty, " - "))
            Dim lblInfo As String = str1 & FormatString & str2
            Dim longText As Integer = CInt(lbl.Width / (lbl.Font.SizeInPoints * 0.75)) - 5

            ' Example: a 300-pixel label with an 8-point font allows 45 characters. A 50-character
            ' text misses by 5, so str1 loses its last 5 characters and gains "...". When str1 is
            ' not longer than the shortfall, the text is returned whole.
            If longText >= lblInfo.Length Then Return lblInfo
            Dim miss As Integer = lblInfo.Length - longText
            If str1.Length > miss Then
                str1 = str1.Substring(0, str1.Length - miss) & "..."
                lblInfo = str1 & FormatString & str2
                Return lblInfo
            Else
                Return lblInfo
            End If
        Catch ex As Exception
            mShowException(ex)
            Return String.Empty
        End Try
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Lấy về chuỗi ngày hiện tại trong tháng làm việc, dạng "MM/dd/yyyy"
    ''' </summary>
    ''' <returns></returns>
    ''' -----------------------------------------------------------------------------
    Public Function mStrDefaultDate() As String
        ' Puts today's day number into the working month, moved back to the month's last day when
        ' that month is shorter. With today the 30th and a February working month, the result is
        ' the 28th, or the 29th in a leap year. Output is "MM/dd/yyyy".
        Dim dt As Date
        If mLastDateMonth(mDateWorking.Month, mDateWorking.Year).Day < Now().Day Then
            dt = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
        Else
            dt = New Date(mDateWorking.Year, mDateWorking.Month, Now().Day)
        End If
        Return dt.ToString("MM/dd/yyyy")
    End Function

    ''' <summary>
    ''' Does the same as mStrDefaultDate for any given month and year.
    ''' </summary>
    Public Function mStrDefaultDateByMonthYear(ByVal month As Integer, ByVal year As Integer) As String
        Dim dt As Date
        If mLastDateMonth(month, year).Day < Now().Day Then
            dt = mLastDateMonth(month, year)
        Else
            dt = New Date(year, month, Now().Day)
        End If
        Return dt.ToString("MM/dd/yyyy")
    End Function
    ''' <summary>
    ''' Gives a two-digit year, a dash and a two-digit month, so month 3 ends in "-03".
    ''' </summary>
    Public Function myyMM(ByVal _date As Date) As String
        Return _date.ToString("yy-MM")
    End Function
    ''' <summary>
    ''' Sends a loaded Crystal Reports document to the screen, the printer or an exported file,
    ''' chosen by typePrintout in any case. Exports go to mTempFolder under the report file's base
    ''' name and are opened with the program registered for the extension. An unknown type does
    ''' nothing, and the waiting form is hidden at the end either way.
    ''' </summary>
    Public Sub mShowReportViewer(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument, Optional ByVal typePrintout As String = "screen", Optional ByVal frmViewer As Form = Nothing)
        Try
            Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim ExportOpts As CrystalDecisions.Shared.ExportOptions
            Dim xlsOptions As New CrystalDecisions.Shared.ExcelFormatOptions

            ' When a Paper setting exists, the default printer's paper sources are searched. The
            ' first one named Letter, A4, Manual, Manual Feed or the configured value becomes the
            ' report's custom paper source.
            If BussinessTier.ConfigBus.GetItemByKey("Paper") IsNot Nothing Then
                Dim kindOfPrinter As New Drawing.Printing.PrinterSettings
                For Each oPaper As Drawing.Printing.PaperSource In kindOfPrinter.PaperSources
                    If oPaper.SourceName.ToString = "Letter" Or oPaper.SourceName.ToString = "A4" Or oPaper.SourceName.ToString = "Manual" Or oPaper.SourceName.ToString = "Manual Feed" Or oPaper.SourceName.ToString = BussinessTier.ConfigBus.GetItemByKey("Paper").Value Then
                        rpt.PrintOptions.CustomPaperSource = oPaper
                        rpt.PrintOptions.PaperSource = CrystalDecisions.Shared.PaperSource.Auto
                        Exit For
                    End If
                Next
            End If

            Dim strFilename As String
            ' Mid is 1-based, so LastIndexOf plus 2 starts just after the last backslash, and the
            ' extension is then cut at the last point. A report file Sale.rpt gives "Sale". The
            ' file name must have an extension, or Left receives a negative length.
            strFilename = Mid(rpt.FileName, (rpt.FileName.LastIndexOf("\") + 2), Len(rpt.FileName) - 1)

            strFilename = Left(strFilename, strFilename.LastIndexOf("."))
            Dim strFileExport As String = String.Empty
            Select Case typePrintout.ToLower
                Case "screen", "preview"
                    ' Screen output shows frmViewer, so callers choosing it must pass a viewer
                    ' form.
                    frmViewer.Show()
                Case "printer"
                    rpt.PrintToPrinter(mIntNumberOfCopies, False, 0, 0)
                Case "excel"
                    strFileExport = mTempFolder & "\" & strFilename & ".xls"
                    DiskOpts.DiskFileName = strFileExport
                    ' The export options are set on the report itself before Export, which writes
                    ' the file that Process.Start then opens. The same steps follow for Word and
                    ' PDF.
                    ExportOpts = rpt.ExportOptions
                    With ExportOpts
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel
                        .DestinationOptions = DiskOpts
                    End With
                    rpt.Export()
                    System.Diagnostics.Process.Start(strFileExport)
                Case "word"
                    strFileExport = mTempFolder & "\" & strFilename & ".doc"
                    DiskOpts.DiskFileName = strFileExport
                    ExportOpts = rpt.ExportOptions
                    With ExportOpts
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                        .DestinationOptions = DiskOpts
                    End With
                    rpt.Export()
                    System.Diagnostics.Process.Start(strFileExport)
                Case "pdf", "acrobat"
                    strFileExport = mTempFolder & "\" & strFilename & ".pdf"
                    DiskOpts.DiskFileName = strFileExport
                    ExportOpts = rpt.ExportOptions
                    With ExportOpts
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = DiskOpts
                    End With
                    rpt.Export()
                    System.Diagnostics.Process.Start(strFileExport)
            End Select
            ' DoEvents lets queued window messages run before the waiting form is hidden.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
#Region "Hàm về Ngày tháng"
    Public Function mFirstDateMonth(ByVal month As Integer, ByVal year As Integer) As Date
        Return New Date(year, month, 1)
    End Function
    ''' <summary>
    ''' December is built directly because month + 1 would be 13. Other months take the day before
    ''' the next month's first, so February of a leap year ends on the 29th.
    ''' </summary>
    Public Function mLastDateMonth(ByVal month As Integer, ByVal year As Integer) As Date
        If month = 12 Then
            Return New Date(year, month, 31)
        Else
            Return (New Date(year, month + 1, 1)).AddDays(-1.0F)
        End If
    End Function
    ''' <summary>
    ''' Returns the first day of the quarter that holds the month. A month outside 1 to 12 matches
    ''' no case and returns the Date default.
    ''' </summary>
    Public Function mFirstDateQuarter(ByVal month As Integer, ByVal year As Integer) As Date
        Select Case month
            Case 1, 2, 3
                Return New Date(year, 1, 1)
            Case 4, 5, 6
                Return New Date(year, 4, 1)
            Case 7, 8, 9
                Return New Date(year, 7, 1)
            Case 10, 11, 12
                Return New Date(year, 10, 1)
        End Select
    End Function
    ''' <summary>
    ''' The last day is the day before the next quarter starts, or the year's last day for the
    ''' fourth quarter. A month outside 1 to 12 returns the Date default.
    ''' </summary>
    Public Function mLastDateQuarter(ByVal month As Integer, ByVal year As Integer) As Date
        Select Case month
            Case 1, 2, 3
                Return (New Date(year, 4, 1)).AddDays(-1.0F)
            Case 4, 5, 6
                Return (New Date(year, 7, 1)).AddDays(-1.0F)
            Case 7, 8, 9
                Return (New Date(year, 10, 1)).AddDays(-1.0F)
            Case 10, 11, 12
                Return New Date(year, 12, 31)
        End Select
    End Function
    ''' <summary>
    ''' The month argument is not used here or in mLastDateYear; the result depends on the year
    ''' alone.
    ''' </summary>
    Public Function mFirstDateYear(ByVal month As Integer, ByVal year As Integer) As Date
        Return New Date(year, 1, 1)
    End Function
    Public Function mLastDateYear(ByVal month As Integer, ByVal year As Integer) As Date
        Return New Date(year, 12, 31)
    End Function
    ''' <summary>
    ''' A date's month is always 1 to 12, so the result is always 1 to 4.
    ''' </summary>
    Public Function mQuarterOfDate(ByVal dat As Date) As Integer
        Select Case dat.Month
            Case 1, 2, 3
                Return 1
            Case 4, 5, 6
                Return 2
            Case 7, 8, 9
                Return 3
            Case 10, 11, 12
                Return 4
        End Select
    End Function
#End Region
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Export data to Excel
    ''' </summary>
    ''' <param name="dt">DataTable</param>
    ''' <returns>File path after export Excel</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mExportDataTableToExcel(ByVal dt As DataTable) As String
        ' Creating the application class starts an Excel instance through COM, which this method
        ' quits and releases on both the success path and the failure path.
        Dim xls As New Excel.ApplicationClass
        Dim wbook As Excel.Workbook
        ' Culture is switched to en-US before any workbook call. mSetSystemInfo_V at the end, or
        ' the Catch when a call fails, returns it to vi-VN, so the whole Excel session runs under
        ' en-US.
        mSetSystemInfo_E()
        Try
            wbook = xls.Workbooks.Add()
            Dim wsheet As Excel.Worksheet = wbook.ActiveSheet()
            Dim dr As DataRow
            Dim dc As DataColumn

            Dim colIndex As Int32 = 0
            Dim rowIndex As Int32 = 0
            ' Columns A to C are formatted as text before any value is written, so values there
            ' keep their text form, such as leading zeros.
            xls.Columns("A").NumberFormat = "@"
            xls.Columns("B").NumberFormat = "@"
            xls.Columns("C").NumberFormat = "@"
            ' Rows are written from row 1 down, one cell per column in table order; the column
            ' names are not written. Each value is set through its own Cells call.
            For Each dr In dt.Rows
                rowIndex += 1
                colIndex = 0
                For Each dc In dt.Columns
                    colIndex += 1
                    xls.Cells(rowIndex, colIndex) = dr(dc.ColumnName)
                Next
            Next
            wsheet.Columns.AutoFit()
            ' The name joins time parts without zero padding, in mTempFolder as the other exports.
            Dim strFileName As String = mTempFolder & "\" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString & ".xls"
            Dim fs As IO.FileStream
            Dim canWrite As Boolean = False
            Try
                ' Opening the file for writing and closing it creates it, and the next step
                ' deletes it again before SaveCopyAs writes the workbook under that name.
                fs = IO.File.OpenWrite(strFileName)
                fs.Close()
            Catch ex As Exception
                canWrite = False
            End Try
            If IO.File.Exists(strFileName) Then
                IO.File.Delete(strFileName)
            End If

            ' A copy is saved, then the workbook is closed without saving, Excel is quit and both
            ' COM objects are released. The collection calls after that finalize any interop
            ' wrappers still pending before the file is opened.
            wbook.SaveCopyAs(strFileName)
            wbook.Close(False, strFileName)
            mReleaseComObject(wbook)
            xls.Quit()
            mReleaseComObject(xls)
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            System.Windows.Forms.Application.DoEvents()
            System.Diagnostics.Process.Start(strFileName)

            mSetSystemInfo_V()
            Return strFileName
        Catch
            ' A failed call gives the culture back and closes Excel, then goes on to the caller.
            mSetSystemInfo_V()
            Try
                If wbook IsNot Nothing Then wbook.Close(False)
                xls.Quit()
                mReleaseComObject(xls)
            Catch
            End Try
            Throw
        End Try
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Release a com object
    ''' </summary>
    ''' <param name="o">An object to release</param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mReleaseComObject(ByVal o As Object)
        ' FinalReleaseComObject drops every reference the runtime wrapper holds on the COM object.
        ' Passing Nothing or something that is not a COM object makes it throw, and the empty
        ' Catch ignores that. Setting o to Nothing clears only this ByVal parameter, not the
        ' caller's variable.
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(o)
        Catch
        Finally
            If Not o Is Nothing Then
                o = Nothing
            End If
        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Tạm thời chuyển đổi kiểu hiển thị ngày, tiền tệ, số thập phân, phân nhóm của hệ thống từ Tiếng Việt sang Tiếng Anh
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetSystemInfo_E()
        ' A culture built with New is writable, so its separators and date pattern can be set
        ' through CurrentInfo once it is current. Anything formatted or parsed on this thread
        ' afterwards uses en-US until mSetSystemInfo_V runs.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator = ","
        System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "."
        System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern = "MM/dd/yyyy"
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Chuyển đổi kiểu hiển thị ngày, tiền tệ, số thập phân, phân nhóm của hệ thống từ Tiếng Anh sang Tiếng Việt
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mSetSystemInfo_V()
        ' Restores vi-VN with point grouping, comma decimals and MM/dd/yyyy, the same state that
        ' mInitConfig leaves.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("vi-VN")
        System.Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator = "."
        System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = ","
        System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern = "MM/dd/yyyy"
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Hàm xác thực mã số thuế
    ''' </summary>
    ''' <param name="taxcode">Mã số thuế</param>
    ''' <returns>Tình trạng kiểm tra (true : đúng, false: sai)</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mCheckTaxCode(ByVal taxcode As String) As Boolean
        Try
            ' The code is trimmed, must pass IsNumeric, and must be 10 or 13 characters long.
            taxcode = taxcode.Trim
            If taxcode = String.Empty Then Return False
            If IsNumeric(taxcode) = False Then Return False
            Dim sum As Long
            Dim We As Integer, Wf As Integer, Wg As Integer
            'Khai bao mot so bien de kiem tra
            Dim mst As String = String.Empty
            Dim mst1 As String = String.Empty
            Dim mst2 As String = String.Empty
            Dim mst3 As String = String.Empty
            Dim mst4 As String = String.Empty
            Dim mst5 As String = String.Empty
            Dim mst6 As String = String.Empty
            Dim mst7 As String = String.Empty
            Dim mst8 As String = String.Empty
            Dim mstn As String = String.Empty
            Dim mst10 As String = String.Empty
            Dim mst11 As String = String.Empty
            Dim mst12 As String = String.Empty

            If taxcode.Length = 10 Then
                mst = taxcode.Substring(0, 1)
                mst1 = taxcode.Substring(1, 1)
                mst2 = taxcode.Substring(2, 1)
                mst3 = taxcode.Substring(3, 1)
                mst4 = taxcode.Substring(4, 1)
                mst5 = taxcode.Substring(5, 1)
                mst6 = taxcode.Substring(6, 1)
                mst7 = taxcode.Substring(7, 1)
                mst8 = taxcode.Substring(8, 1)
                mstn = taxcode.Substring(9, 1)
            ElseIf taxcode.Length = 13 Then
                mst = taxcode.Substring(0, 1)
                mst1 = taxcode.Substring(1, 1)
                mst2 = taxcode.Substring(2, 1)
                mst3 = taxcode.Substring(3, 1)
                mst4 = taxcode.Substring(4, 1)
                mst5 = taxcode.Substring(5, 1)
                mst6 = taxcode.Substring(6, 1)
                mst7 = taxcode.Substring(7, 1)
                mst8 = taxcode.Substring(8, 1)
                mstn = taxcode.Substring(9, 1)
                mst10 = taxcode.Substring(10, 1)
                mst11 = taxcode.Substring(11, 1)
                mst12 = taxcode.Substring(12, 1)
            Else
                Return False
            End If

            'Hàm check mã số thuế
            We = 0
            Wf = 0
            Wg = 0
            ' Strings are multiplied here, so each digit string is converted to a number. The
            ' first nine digits are weighted 31, 29, 23, 19, 17, 13, 7, 5 and 3, and the tenth
            ' digit must equal 10 minus the sum modulo 11. Example: "0100000003" has a sum of 29,
            ' 29 mod 11 is 7, and 10 - 7 = 3, so it passes.
            sum = 31 * mst + 29 * mst1 + 23 * mst2 + 19 * mst3 + 17 * mst4 + 13 * mst5 + 7 * mst6 + 5 * mst7 + 3 * mst8

            ' A sum divisible by 11 needs a check digit of 10, which a single digit cannot equal,
            ' so such codes always fail. For a 13-character code only the first ten characters
            ' count; the last three are read but not compared.
            If mstn <> 10 - (sum Mod 11) Then Return False
            Return True
        Catch ex As Exception
            mShowException(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Converts a quantity between a product's two units. Without a code it uses the product's
    ''' QuantityRate; with a code it uses the ratio of the two quantities on that product's import
    ''' line for the code. Only the arguments are upper-cased, so the stored unit keys must be upper
    ''' case to match. A zero quantity, an empty key, a zero rate or units that match neither
    ''' direction return 0.
    ''' </summary>
    Public Function mGetConvertionQuantity_Old(ByVal productID As String, ByVal code As String, ByVal quantity As Double, ByVal unitID As String, ByVal unitIDConvert As String) As Double
        Dim qua As Double = 0
        If quantity = 0 Or unitID = String.Empty Or unitIDConvert = String.Empty Or productID = String.Empty Then
            Return qua
        End If
        If code = String.Empty Then
            Dim pro As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(productID)
            If pro.QuantityRate = 0 Then
                Return qua
            End If
            If pro.UnitID = unitID.ToUpper And pro.UnitID2 = unitIDConvert.ToUpper Then
                ' Going from the first unit to the second multiplies by the rate, and the other
                ' way divides. With a rate of 12, 3 in the first unit gives 36, and 36 in the
                ' second unit gives 3. Results are rounded to mIntDigit_Quantity digits.
                qua = Math.Round((quantity * pro.QuantityRate), mIntDigit_Quantity)
            ElseIf pro.UnitID = unitIDConvert.ToUpper And pro.UnitID2 = unitID.ToUpper Then
                qua = Math.Round((quantity / pro.QuantityRate), mIntDigit_Quantity)
            End If
        Else
            Dim imd As EntityTier.ImportDetailEntity = BussinessTier.ImportDetailBus.GetItemByProductID_Code(productID, code)
            If imd Is Nothing Then Return qua
            If imd.Quantity = 0 Or imd.Quantity2 = 0 Then
                Return qua
            End If
            If imd.UnitID = unitID.ToUpper And imd.UnitID2 = unitIDConvert.ToUpper Then
                ' Example: an import line of 10 in the first unit and 120 in the second converts 5
                ' first-unit items to 60.
                qua = Math.Round((quantity * CDbl(imd.Quantity2) / CDbl(imd.Quantity)), mIntDigit_Quantity)
            ElseIf imd.UnitID = unitIDConvert.ToUpper And imd.UnitID2 = unitID.ToUpper Then
                qua = Math.Round((quantity * CDbl(imd.Quantity) / CDbl(imd.Quantity2)), mIntDigit_Quantity)
            End If
        End If
        Return qua
    End Function
    ''' <summary>
    ''' Converts between a product's two units using the ratio of the inventory totals in both units
    ''' for mStoreID up to toDate. Without a totals row, or with either total at 0, it falls back to
    ''' mGetConvertionQuantity_Old. Units are compared upper-cased on both sides here.
    ''' </summary>
    Public Function mGetConvertionQuantity(ByVal productID As String, ByVal code As String, ByVal quantity As Double, ByVal unitID As String, ByVal unitIDConvert As String, ByVal toDate As Date) As Double
        Dim qua As Double = 0
        If quantity = 0 Or unitID = String.Empty Or unitIDConvert = String.Empty Or productID = String.Empty Then
            Return qua
        End If
        Dim dr As DataRow
        dr = BussinessTier.GlobalBus.getQuantityInventory_2Unit(productID, mStoreID, code, toDate, toDate)
        If dr Is Nothing Then Return mGetConvertionQuantity_Old(productID, code, quantity, unitID, unitIDConvert)
        ' The row must hold numbers in TOL_PN and TOL_P, as both are converted to Double.
        Dim TOL_PN As Double = CType(dr("TOL_PN"), Double)
        Dim TOL_P As Double = CType(dr("TOL_P"), Double)
        If TOL_PN = 0 Or TOL_P = 0 Then Return mGetConvertionQuantity_Old(productID, code, quantity, unitID, unitIDConvert)
        Dim pro As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(productID)
        If pro.UnitID.ToUpper = unitID.ToUpper And pro.UnitID2.ToUpper = unitIDConvert.ToUpper Then
            ' Example: totals of 50 in the first unit and 600 in the second turn 2 first-unit
            ' items into 24; the reverse direction divides the same way.
            qua = Math.Round((quantity * TOL_P / TOL_PN), mIntDigit_Quantity)
        ElseIf pro.UnitID.ToUpper = unitIDConvert.ToUpper And pro.UnitID2.ToUpper = unitID.ToUpper Then
            qua = Math.Round((quantity * TOL_PN / TOL_P), mIntDigit_Quantity)
        End If
        Return qua
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Đóng Form khi bấm phím Escape
    ''' </summary>
    ''' <param name="F">Form đang sử dụng
    ''' </param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub mCloseOnEscape(ByVal F As Form)
        ' Each call adds another handler to the form. The form sees Escape while a child control
        ' has focus only when KeyPreview is on, which mFillTitleControl sets.
        AddHandler F.KeyDown, _
        Sub(ByVal o As Object, _
            ByVal ea As System.Windows.Forms.KeyEventArgs)
            If ea.KeyCode = System.Windows.Forms.Keys.Escape Then CType(o, Form).Close()
        End Sub
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Convert a string (NVarChar) --> to String (VarChar)
    ''' </summary>
    ''' <param name="value">NVarChar</param>
    ''' <returns>VarChar</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mConvertNvarcharToVarchar(ByVal value As String) As String
        ' Each Vietnamese vowel with tone or modifier marks, and the barred D, is replaced by its
        ' plain letter in the same case; for example "Đường" becomes "Duong". Every replacement
        ' yields a plain Latin letter, so the order of the calls does not change the result.
        value = value.Replace(".", ".")
        value = value.Replace(",", ",")
        value = value.Replace("ấ", "a")
        value = value.Replace("ầ", "a")
        value = value.Replace("ẩ", "a")
        value = value.Replace("ẫ", "a")
        value = value.Replace("ậ", "a")
        value = value.Replace("Ấ", "A")
        value = value.Replace("Ầ", "A")
        value = value.Replace("Ẩ", "A")
        value = value.Replace("Ẫ", "A")
        value = value.Replace("Ậ", "A")
        value = value.Replace("ắ", "a")
        value = value.Replace("ằ", "a")
        value = value.Replace("ẳ", "a")
        value = value.Replace("ẵ", "a")
        value = value.Replace("ặ", "a")
        value = value.Replace("Ắ", "A")
        value = value.Replace("Ằ", "A")
        value = value.Replace("Ẳ", "A")
        value = value.Replace("Ẵ", "A")
        value = value.Replace("á", "a")
        value = value.Replace("à", "a")
        value = value.Replace("ả", "a")
        value = value.Replace("ã", "a")
        value = value.Replace("ạ", "a")
        value = value.Replace("â", "a")
        value = value.Replace("ă", "a")
        value = value.Replace("Á", "A")
        value = value.Replace("À", "A")
        value = value.Replace("Ả", "A")
        value = value.Replace("Ã", "A")
        value = value.Replace("Ạ", "A")
        value = value.Replace("Â", "A")
        value = value.Replace("Ă", "A")
        value = value.Replace("ế", "e")
        value = value.Replace("ề", "e")
        value = value.Replace("ể", "e")
        value = value.Replace("ễ", "e")
        value = value.Replace("ệ", "e")
        value = value.Replace("Ế", "E")
        value = value.Replace("Ề", "E")
        value = value.Replace("Ể", "E")
        value = value.Replace("Ễ", "E")
        value = value.Replace("Ệ", "E")
        value = value.Replace("é", "e")
        value = value.Replace("è", "e")
        value = value.Replace("ẻ", "e")
        value = value.Replace("ẽ", "e")
        value = value.Replace("ẹ", "e")
        value = value.Replace("ê", "e")
        value = value.Replace("É", "E")
        value = value.Replace("È", "E")
        value = value.Replace("Ẻ", "E")
        value = value.Replace("Ẽ", "E")
        value = value.Replace("Ẹ", "E")
        value = value.Replace("Ê", "E")
        value = value.Replace("í", "i")
        value = value.Replace("ì", "i")
        value = value.Replace("ỉ", "i")
        value = value.Replace("ĩ", "i")
        value = value.Replace("ị", "i")
        value = value.Replace("Í", "I")
        value = value.Replace("Ì", "I")
        value = value.Replace("Ỉ", "I")
        value = value.Replace("Ĩ", "I")
        value = value.Replace("Ị", "I")
        value = value.Replace("ố", "o")
        value = value.Replace("ồ", "o")
        value = value.Replace("ổ", "o")
        value = value.Replace("ỗ", "o")
        value = value.Replace("ộ", "o")
        value = value.Replace("Ố", "O")
        value = value.Replace("Ồ", "O")
        value = value.Replace("Ổ", "O")
        value = value.Replace("Ô", "O")
        value = value.Replace("Ộ", "O")
        value = value.Replace("ớ", "o")
        value = value.Replace("ờ", "o")
        value = value.Replace("ở", "o")
        value = value.Replace("ỡ", "o")
        value = value.Replace("ợ", "o")
        value = value.Replace("Ớ", "O")
        value = value.Replace("Ờ", "O")
        value = value.Replace("Ở", "O")
        value = value.Replace("Ỡ", "O")
        value = value.Replace("Ợ", "O")
        value = value.Replace("ứ", "u")
        value = value.Replace("ừ", "u")
        value = value.Replace("ử", "u")
        value = value.Replace("ữ", "u")
        value = value.Replace("ự", "u")
        value = value.Replace("Ứ", "U")
        value = value.Replace("Ừ", "U")
        value = value.Replace("Ử", "U")
        value = value.Replace("Ữ", "U")
        value = value.Replace("Ự", "U")
        value = value.Replace("ý", "y")
        value = value.Replace("ỳ", "y")
        value = value.Replace("ỷ", "y")
        value = value.Replace("ỹ", "y")
        value = value.Replace("ỵ", "y")
        value = value.Replace("Ý", "Y")
        value = value.Replace("Ỳ", "Y")
        value = value.Replace("Ỷ", "Y")
        value = value.Replace("Ỹ", "Y")
        value = value.Replace("Ỵ", "Y")
        value = value.Replace("Đ", "D")
        value = value.Replace("Đ", "D")
        value = value.Replace("đ", "d")
        value = value.Replace("ó", "o")
        value = value.Replace("ò", "o")
        value = value.Replace("ỏ", "o")
        value = value.Replace("õ", "o")
        value = value.Replace("ọ", "o")
        value = value.Replace("ô", "o")
        value = value.Replace("ơ", "o")
        value = value.Replace("Ó", "O")
        value = value.Replace("Ò", "O")
        value = value.Replace("Ỏ", "O")
        value = value.Replace("Õ", "O")
        value = value.Replace("Ọ", "O")
        value = value.Replace("Ô", "O")
        value = value.Replace("Ơ", "O")
        value = value.Replace("ú", "u")
        value = value.Replace("ù", "u")
        value = value.Replace("ủ", "u")
        value = value.Replace("ũ", "u")
        value = value.Replace("ụ", "u")
        value = value.Replace("ư", "u")
        value = value.Replace("Ú", "U")
        value = value.Replace("Ù", "U")
        value = value.Replace("Ủ", "U")
        value = value.Replace("Ũ", "U")
        value = value.Replace("Ụ", "U")
        value = value.Replace("Ư", "U")
        Return value
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Convert a int value --> to String (Excel letter)
    ''' </summary>
    ''' <returns>A string letter in Excel.</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function mExcelColName(ByVal Col As Integer) As String
        If Col < 0 And Col > 256 Then
            MsgBox("'mExcelColName' passed an invalid collumn number.", MsgBoxStyle.Critical)
            Return Nothing
        End If

        Dim First As Short
        Dim Second As Short
        Dim TheName As String
        ' Numbers 1 to 26 map to A to Z through the character codes from 65. Larger numbers give
        ' two letters, with a remainder of 0 read as Z under the previous first letter: 27 gives
        ' "AA", 52 gives "AZ", 53 gives "BA" and 702 gives "ZZ".
        If Col <= 26 Then
            TheName = Chr(Col + 64)
        Else
            Second = Col Mod 26
            First = Int(Col / 26)

            If Second = 0 Then
                Second = 26
                First = First - 1
            End If

            TheName = Chr(First + 64) & Chr(Second + 64)
        End If
        Return TheName
    End Function
    Public Function roundd(ByVal dec As Decimal)
        ' Rounds up to two decimals: 1.231 becomes 1.24 and -1.239 becomes -1.23, as Ceiling moves
        ' toward positive infinity. No return type is declared, so the Decimal comes back as an
        ' Object.
        roundd = (Decimal.Ceiling(dec * 100)) / 100
        Return roundd
    End Function
End Module
