''' <summary>
''' Holds program-wide settings and the helper routines that read them directly, for a Windows Forms
''' application. The settings are the display language, number separators, working date and report
''' range. Captions for controls, menu items, buttons, combo boxes and MDI child forms are picked
''' from Vietnamese or English variants according to mStrLang. When the language is neither, the
''' caller's text is returned or the control is left unchanged. mFormatNumber builds display strings
''' with mChrDigitGroup and mChrDecimal, and mGetNumBerSQL and mGetNumberDouble parse them back, so
''' they agree only while those two fields keep the same values between calls. The rest derive
''' month, quarter and year bounds, build IDs, check codes, paint merged grid headers and wire
''' keyboard behaviour onto forms.
''' </summary>
Public Module mInit
#Region "PROGRAM MODULE"
    'mStrLang: Ngôn ngữ hiển thị của phần mềm là Tiếng Việt hay Tiếng Anh
    'mItemID: được sử dụng khi import dữ liệu
    'mDateWorking: Ngày hiện hành    
    Public mHasControlText As New Hashtable
    Public mHasMessage As New Hashtable
    Public mHasIcon As New Hashtable
    ''' <summary>
    ''' Every language switch in this module compares against "VN" or "EN"; any other value leaves
    ''' texts unchanged or returns fallbacks.
    ''' </summary>
    Public mStrLang As String = "VN"
    Public mItemID As String = ""

    Public mServer As String = ""
    Public mDatabase As String = ""
    Public mUserID As String = ""
    Public mPass As String = ""

    ''' <summary>
    ''' Fixed to today's date when the module is first touched; mStrDefaultDate and the report range
    ''' below derive from it.
    ''' </summary>
    Public mDateWorking As Date = Now.Date
    'Cấu hình thông tin dữ liệu tiền tệ và chữ số thập phân
    Public mStrCurrencyDefault As String = "VND"
    ''' <summary>
    ''' mChrDecimal and mChrDigitGroup must differ: parsing first strips every group character, so
    ''' if both were "," the decimal point would vanish too and "1,5" would parse as 15.
    ''' </summary>
    Public mChrDecimal As String = ","
    Public mChrDigitGroup As String = "."
    Public mIntDigitDecimal As Integer = 2
    Public mIntDigit_Price As Integer
    Public mIntDigit_Quantity As Integer
    Public mIntDigit_Amount As Integer
    Public mIntNumberOfCopies As Integer = 1
    Public mIntStartYearReport As Integer = 2009
    Public mIntEndYearReport As Integer = 2020
    'Const _message type
    Public Const mCONST_DEFAULT As String = "DEFAULT"
    Public Const mCONST_INFO As String = "INFO"
    Public Const mCONST_WARN As String = "WARN"
    Public Const mCONST_STOP As String = "STOP"
    Public Const mCONST_ERROR As String = "ERROR"
    Public Const mCONST_OK As String = "OK"
    Public Const mCONST_YESNO As String = "YESNO"
    Public Const mCONST_OKCANCEL As String = "OKCANCEL"
    Public Const mCONST_YESNOCANCEL As String = "YESNOCANCEL"

    'Định nghĩa giao diện backcolor cho form, màu chữ cho Label
    Public mColorString As Color = Color.FromArgb(13, 133, 172)
    Public mBackColorString As Color = Color.FromArgb(236, 231, 191)
    Public mColorEnable As Color = Color.White 'màu nền cho control khi Enable=True
    Public mColorDisable As Color = Color.WhiteSmoke 'màu nền cho control khi Enable=False
    'caption cho form
    Public mStrTitleFormVN As String
    ''' <summary>
    ''' Assigned as the caption of each child form opened through mShowMDI, chosen against its
    ''' Vietnamese counterpart by mStrLang.
    ''' </summary>
    Public mStrTitleFormEN As String
    'Thông báo infor mặc định trên tất cả các form
    Public mStrDefaultInfo As String = "F8- Xóa dòng chi tiết; F3 - Copy nội dung dòng kề trên"
    Public mStrDefaultInfo_VN As String = "F8- Xóa dòng chi tiết; F3 - Copy nội dung dòng kề trên"
    Public mStrDefaultInfo_EN As String = "F8- Delete row; F3 - Copy row above"
    'Thông báo
    Public mStrCaptionMessage As String = "VELRIVIA 2013"
    Public mStrSignBranch As String = ""
    Public mKey As String = "Elbeza"

    Public mStrReportFolder As String = ""

    Public mFrmWaiting As System.Windows.Forms.Form
    Public mDatePrint As Date = Now.Date

    ''' <summary>
    ''' Module fields are initialised in declaration order, so mDateWorking already holds today when
    ''' these run; the default range is the first to last day of the working month.
    ''' </summary>
    Public mFromDateReport As Date = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
    Public mToDateReport As Date = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
    Public mTable_CompanyInfo As New DataTable

    Public mIconMain As System.Drawing.Icon

#End Region

#Region "Module for InitForm"

    ''' <summary>
    ''' Looks up the upper-cased control name in mHasControlText and casts the entry to
    ''' ControlTextEntity. It returns the text for the current mStrLang, compared
    ''' case-insensitively. The caller's text comes back when the name is Nothing, has no entry, or
    ''' the language is neither VN nor EN.
    ''' </summary>
    Public Function mGetTextControl(ByVal name As String, ByVal languages As String, _
                                    Optional ByVal [text] As String = "") As String
        'Lấy text theo ngôn ngữ của control
        If name Is Nothing Then
            Return [text]
        End If
        If mHasControlText.ContainsKey(name.ToUpper) Then
            If mStrLang.ToUpper = "VN" Then
                Return CType(mHasControlText(name.ToUpper), ControlTextEntity).VnText
            ElseIf mStrLang.ToUpper = "EN" Then
                Return CType(mHasControlText(name.ToUpper), ControlTextEntity).EnText
            End If
        End If
        Return [text]
    End Function
    Public Sub mSetTextContextMenuItem(ByVal contextMenu As ContextMenuStrip)
        ' The loop variable's type casts each entry, so the menu is expected to hold only
        ' ToolStripMenuItem entries; nested drop-down items are not visited.
        For Each tsmi As ToolStripMenuItem In contextMenu.Items
            tsmi.Text = mGetTextControl(tsmi.Name, mStrLang, tsmi.Text)
        Next
    End Sub

    Public Sub mSetCaptionForButton(ByVal btn As Button, ByVal captionVN As String, ByVal captionEN As String)
        ' Unlike mGetTextControl this comparison is case-sensitive, so a value such as "vn" leaves
        ' the caption as it was.
        If mStrLang = "VN" Then
            btn.Text = captionVN
        ElseIf mStrLang = "EN" Then
            btn.Text = captionEN
        End If
    End Sub
    Public Sub mSetCaptionForControl(ByVal control As Control, ByVal captionVN As String, ByVal captionEN As String)
        If mStrLang = "VN" Then
            control.Text = captionVN
        ElseIf mStrLang = "EN" Then
            control.Text = captionEN
        End If
    End Sub

    Public Sub mLoadComboBox(ByRef cbo As ComboBox, ByVal source As ArrayList, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
        Try
            ' Clears any earlier binding before the new source is attached; ValueMember is set
            ' after DataSource so it names a property of the new items.
            cbo.DataSource = Nothing
            cbo.DataSource = source
            cbo.ValueMember = valueMember

            If mStrLang = "VN" Then
                ' For an ArrayList source the members name properties of the list items; in the
                ' DataTable overload below they name columns.
                cbo.DisplayMember = textVN
            ElseIf mStrLang = "EN" Then
                cbo.DisplayMember = textEN
            End If
        Catch ex As Exception
            ' Binding errors, such as a member name not found in the source, are shown with the
            ' full exception text instead of being raised to the caller.
            MsgBox(ex.ToString)
        End Try
    End Sub
    Public Sub mLoadComboBox(ByRef cbo As ComboBox, ByVal source As DataTable, ByVal valueMember As String, ByVal textVN As String, ByVal textEN As String)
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
    ''' Same binding steps as mLoadComboBox, applied to a grid combo column so every cell in that
    ''' column shares the source.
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
    ''' <summary>
    ''' Declared without a return type, so callers receive an Object; the empty string is returned
    ''' when the language is neither VN nor EN.
    ''' </summary>
    Public Function mGetStringByLang(ByVal strVN As String, ByVal strEN As String)
        If mStrLang = "VN" Then
            Return strVN
        ElseIf mStrLang = "EN" Then
            Return strEN
        End If
        Return ""
    End Function
    ''' <summary>
    ''' định dang số, phương thức đưa dấu chấm vào phần hàng ngàn, và dấu phẩy giữa phần thập phân và phần nguyên
    ''' </summary>
    ''' <param name="_strObj">giá trị sô cần định dạng</param>
    ''' <returns>một chuỗi theo mẫu sau: 1.234.567.890,00000 </returns>
    ''' <remarks></remarks>
    Public Function mFormatNumber(ByVal _strObj As Double, Optional ByVal etc As Integer = 0) As String
        Try
            ' Double.ToString uses the current culture, so this separator is the one that appears
            ' in the raw text split below, independent of mChrDecimal.
            Dim _strChrDecimal As String = Application.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If _strObj.ToString = "" Then
                Return ""
            End If
            If IsNumeric(_strObj) AndAlso _strObj = 0 Then
                _strObj = "0"
            End If
            Dim _strTemp As String = ""
            ' The sign is removed here and put back at the end, so grouping works only on digits
            ' and the separator.
            Dim _strStr As String = _strObj.ToString.Replace("-", "")
            Dim _bIsNum As Boolean = True
            For i As Integer = 0 To _strStr.Length - 1
                If _strStr(i) = _strChrDecimal Then
                    _bIsNum = False
                    Exit For
                End If
            Next

            If _bIsNum = False Then
                ' Example with a "." culture separator, etc = 2 and 1234567.5: partOne "1234567",
                ' fraction "5". The loop yields partTwo ".234.567" with partOne "1", giving
                ' "1.234.567,50".
                Dim arrTemp() As String = Split(_strStr, _strChrDecimal)
                Dim partOne As String = arrTemp(0)
                Dim partTwo As String = ""
                ' Each pass moves the last three digits of partOne in front of partTwo with a
                ' group character, so partOne ends with one to three leading digits.
                Do While Len(partOne) > 3
                    If partTwo = "" Then
                        partTwo = partTwo & mChrDigitGroup & Right(partOne, 3)
                    ElseIf partTwo <> "" Then
                        partTwo = mChrDigitGroup & Right(partOne, 3) & partTwo
                    End If
                    partOne = partOne.Substring(0, (Len(partOne) - 3))
                Loop
                If arrTemp.Length - 1 > 0 And etc > 0 And Len(partOne) > 0 Then
                    ' The fraction is padded with zeros and then cut to etc characters, which
                    ' truncates instead of rounding: 1.239 with etc = 2 gives "1,23".
                    _strTemp = partOne & partTwo & mChrDecimal & Left(arrTemp(1) & "0000", etc)
                ElseIf arrTemp.Length - 1 > 0 And etc > 0 And Len(partOne) = 0 Then
                    _strTemp = Right(partTwo, Len(partTwo) - 1) & mChrDecimal & Left(arrTemp(1) & "0000", etc)
                ElseIf arrTemp.Length - 1 > 0 And etc = 0 And Len(partOne) > 0 Then
                    _strTemp = partOne & partTwo
                ElseIf arrTemp.Length - 1 > 0 And etc = 0 And Len(partOne) = 0 Then
                    _strTemp = Right(partTwo, Len(partTwo) - 1)
                End If
            Else
                Dim partOne As String = _strStr
                Dim partTwo As String = ""
                Do While Len(partOne) > 3
                    If partTwo = "" Then
                        partTwo = partTwo & mChrDigitGroup & Right(partOne, 3)
                    ElseIf partTwo <> "" Then
                        partTwo = mChrDigitGroup & Right(partOne, 3) & partTwo
                    End If
                    partOne = partOne.Substring(0, (Len(partOne) - 3))
                Loop
                If etc > 0 And Len(partOne) > 0 Then
                    ' Whole numbers get etc zeros after the decimal character, at most six since
                    ' the pad string has six; 1500 with etc = 2 becomes "1.500,00".
                    _strTemp = partOne & partTwo & mChrDecimal & Left("000000", etc)
                ElseIf etc > 0 And Len(partOne) = 0 Then
                    _strTemp = Right(partTwo, Len(partTwo) - 1) & mChrDecimal & Left("000000", etc)
                ElseIf etc = 0 And Len(partOne) > 0 Then
                    _strTemp = partOne & partTwo
                ElseIf etc = 0 And Len(partOne) = 0 Then
                    _strTemp = Right(partTwo, Len(partTwo) - 1)
                End If
            End If
            ' Checks the original value's text, so -1500 with etc = 0 becomes "-1.500".
            If _strObj.ToString.IndexOf("-") >= 0 Then
                _strTemp = "-" & _strTemp & ""
            End If
            Return _strTemp
        Catch ex As Exception
            ' Any failure is shown in a message box and an empty string is returned, so callers
            ' never receive an exception from formatting.
            mShowException(ex)
            Return ""
        End Try
    End Function



    ''' <summary>
    ''' Merge cell header grid
    ''' </summary>
    ''' <param name="dg">DataGridView control</param>
    ''' <param name="fromColumn">Thuộc tính Visible= = True</param>
    ''' <param name="toColumn">Thuộc tính Visible= = True</param>
    ''' <param name="text">Tiêu đề Merge Cell</param>
    ''' <param name="backgroundColor">màu nền</param>
    ''' <param name="fontColor">màu font</param>
    ''' <remarks></remarks>
    Public Sub mMergeHeader(ByRef dg As UserCtr.DataGridView, _
                            ByVal sender As System.Object, _
                            ByVal e As System.Windows.Forms.PaintEventArgs, _
                            ByVal fromColumn As Integer, _
                            ByVal toColumn As Integer, _
                            ByVal text As String, _
                            ByVal backgroundColor As Color, _
                            ByVal fontColor As Color, _
                            ByVal fontBold As Boolean)
        ' Meant to run inside the grid's Paint handler, drawing with e.Graphics over the header
        ' area.
        Try
            ' An invalid range draws nothing rather than failing.
            If toColumn >= dg.Columns.Count Or fromColumn > toColumn Then Exit Sub

            ' Row index -1 addresses the header row. An all-zero rectangle means the first column
            ' is not displayed, so the band then starts just right of the row headers.
            Dim r As Rectangle = dg.GetCellDisplayRectangle(fromColumn, -1, True)
            Dim Wt As Integer
            If r.Width = 0 And r.Height = 0 And r.X = 0 And r.Y = 0 Then
                r.X = dg.RowHeadersWidth + 1
                r.Y = 1
                r.Width = 1
                r.Height = dg.ColumnHeadersHeight
            End If

            Dim index As Integer = 0
            For index = fromColumn To toColumn
                ' Column captions are pushed to the bottom of their cells so the merged caption
                ' drawn in the top half does not overlap them.
                dg.Columns(index).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            Next

            For index = fromColumn + 1 To toColumn
                ' Widths of columns that are not displayed come back as zero and add nothing to
                ' the merged band.
                Wt = dg.GetCellDisplayRectangle(index, -1, True).Width
                r.Width += Wt
            Next

            r.X += 1
            r.Y += 2
            ' Example: columns 2 to 4 at 100, 80 and 60 pixels with a 40-pixel header give a band
            ' 238 wide and 18 high, starting one pixel right and two down.
            r.Height = r.Height / 2 - 2
            r.Width -= 2
            Using bgBrush As New SolidBrush(backgroundColor)
                e.Graphics.FillRectangle(bgBrush, r)
            End Using

            Dim format As New StringFormat()
            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center

            Dim f As Font
            If fontBold = True Then
                f = New Font(dg.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
            Else
                f = dg.ColumnHeadersDefaultCellStyle.Font
            End If
            Using fgBrush As New SolidBrush(fontColor)
                e.Graphics.DrawString(text, f, fgBrush, r, format)
            End Using
            format.Dispose()
            ' Only the bold font was created here; the regular one belongs to the grid's style and
            ' must not be disposed.
            If fontBold = True Then f.Dispose()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Module for process"
    ''' <summary>
    ''' Đổi chuỗi 123.456.000,00 => 123456000.00 (CHỈ SỬ DỤNG CHO VIỆC GHI SQL)
    ''' </summary>
    ''' <param name="strObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function mGetNumBerSQL(ByVal strObj As Object) As String
        If strObj Is Nothing Then
            ' The integer 0 is returned through the String return type, so callers receive "0" for
            ' missing or blank input.
            Return 0
        End If

        If strObj.ToString.Trim = "" Then
            Return 0
        End If
        ' Turns display text into the invariant form: "123.456.000,50" becomes "123456000.50" with
        ' the default separators.
        Dim strN As String = strObj.ToString.Replace(mChrDigitGroup, "")
        strN = strN.Replace(mChrDecimal, ".")
        Return strN
    End Function

    ''' <summary>
    ''' Convert chuỗi 123.456.000,00 sang số 123456000.00
    ''' </summary>
    ''' <param name="strObj">chuỗi số đúng định dang theoo folder</param>
    ''' <returns>số có kiểu double</returns>
    ''' <remarks></remarks>
    Public Function mGetNumberDouble(ByVal strObj As Object) As Double
        If strObj Is Nothing Then
            Return 0
        End If
        If strObj.ToString.Trim = "" Then
            Return 0
        End If
        Dim _srtT As String = strObj.ToString
        _srtT = _srtT.Replace(mChrDigitGroup, "")
        ' The sign is stripped before the parts are converted and reapplied at the end, wherever
        ' the "-" appeared in the input.
        _srtT = _srtT.Replace("-", "")

        Dim _index As Integer = _srtT.IndexOf(mChrDecimal)
        Dim donVi As Double = 1
        ' Without a decimal character the whole digit string is converted at once.
        If _index < 0 Then
            If strObj.ToString.IndexOf("-") >= 0 Then
                Return CType(_srtT, Double) * -1
            Else
                Return CType(_srtT, Double)
            End If
        End If
        Dim fractionPart As Double
        ' The fraction digits are read as a whole number and divided by ten to the power of their
        ' count: "05" gives 5 / 100 = 0.05.
        If _srtT.Substring(_index + 1).Length = 1 Then
            donVi = 10
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        ElseIf _srtT.Substring(_index + 1).Length = 2 Then
            donVi = 100
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        ElseIf _srtT.Substring(_index + 1).Length = 3 Then
            donVi = 1000
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        ElseIf _srtT.Substring(_index + 1).Length = 4 Then
            donVi = 10000
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        ElseIf _srtT.Substring(_index + 1).Length = 5 Then
            donVi = 100000
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        ElseIf _srtT.Substring(_index + 1).Length > 5 Then
            donVi = Math.Pow(10, _srtT.Substring(_index + 1).Length)
            fractionPart = CType(_srtT.Substring(_index + 1), Double) / donVi
        Else
            ' A trailing decimal character with no digits after it leaves the fraction at 0.
            fractionPart = 0
        End If
        Dim integerPart As Double
        ' A leading decimal character means no integer digits, so ",5" gives 0.5.
        If _index = 0 Then
            integerPart = 0
        Else
            integerPart = CType(_srtT.Substring(0, _index), Double)
        End If
        ' Example: "-1.234,05" becomes "1234,05", the parts are 1234 and 0.05, and the result is
        ' -1234.05.
        If strObj.ToString.IndexOf("-") >= 0 Then
            Return (integerPart + fractionPart) * -1
        End If
        Return integerPart + fractionPart
    End Function

    ''' <summary>
    ''' If str is null then return ''
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Function mGetDateSQL(ByVal obj As Object) As String

        ' Nothing, empty text and text that is not a date all give an empty string; a recognised
        ' date is returned as the caller's own text, not reformatted.
        If obj Is Nothing Then
            Return ""
        End If
        If obj.ToString = "" Then
            Return ""
        End If

        Dim _str As String = ""

        If IsDate(obj) Then
            Return obj
        End If
        Return _str

    End Function

    ''' <summary>
    ''' Tạo mã số mới dựa vào thời gian hiện tại, indexRow
    ''' </summary>
    ''' <param name="indexRow">số dòng muốn thêm vào mã (3 chữ số)</param>
    ''' <returns>Mã số mới</returns>
    ''' <remarks></remarks>
    Public Function mGetNewID(Optional ByVal indexRow As Integer = 0) As String
        ' Builds yyyyMMddHHmmss from the current time, then a three-digit row number and a
        ' two-digit random suffix, each field zero-padded.
        Dim strResult As String = ""
        strResult = strResult & Now.Year
        strResult = strResult & Right("0" & Now.Date.Month.ToString, 2)
        strResult = strResult & Right("0" & Now.Date.Day.ToString, 2)
        strResult = strResult & Right("0" & Now.Hour.ToString, 2)
        strResult = strResult & Right("0" & Now.Minute.ToString, 2)
        strResult = strResult & Right("0" & Now.Second.ToString, 2)

        ' Static keeps one Random for the whole program, so IDs made within the same second still
        ' draw differing suffixes instead of repeating a freshly seeded sequence.
        Static AAA As Random = New Random
        ' The upper bound is exclusive, so the suffix runs from 00 to 98.
        Dim numRandom As Integer = AAA.Next(0, 99)
        Dim strRandom As String = Right("0" & numRandom.ToString, 2)
        Dim strSTT As String = ""
        If indexRow <= 0 Then
            strSTT = "000"
        Else
            ' Row 7 becomes "007"; rows above 999 keep only their last three digits, so 1234
            ' becomes "234".
            strSTT = Right("00" & indexRow.ToString, 3)
        End If
        strResult = strResult & strSTT & strRandom

        Return strResult
    End Function

    ''' <summary>
    ''' Show message exception
    ''' </summary>
    ''' <param name="ex">exception</param>
    ''' <remarks></remarks>
    Public Sub mShowException(ByVal ex As Exception)
        System.Windows.Forms.MessageBox.Show(ex.ToString, "VELRIVIA 2010")

    End Sub

    ''' <summary>
    ''' Show form dafault MDI
    ''' </summary>
    ''' <param name="frmChild">form muốn show</param>
    ''' <param name="frmParent">formControl</param>
    ''' <remarks></remarks>
    Public Sub mShowMDI(ByRef frmChild As Form, ByVal frmParent As Form)
        Try
            ' Only the first open child whose name matches, ignoring case, is closed before the
            ' new instance is shown.
            For Each frmChildMDI As Form In frmParent.MdiChildren
                If frmChildMDI.Name.ToUpper = frmChild.Name.ToUpper Then
                    frmChildMDI.Close()
                    Exit For
                End If
            Next
            If mStrLang = "VN" Then
                ' Every child gets the common title and icon from the module fields, whatever
                ' caption it was designed with.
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
    ''' Hàm dùng để add text vào label. Hàm trả về Text
    ''' </summary>
    ''' <param name="lbl"></param>
    ''' <param name="str1"></param>
    ''' <param name="str2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function mGetTextForLabelInfo(ByVal lbl As Label, ByVal str1 As String, ByVal str2 As String) As String
        Try

            ' The " : " joiner is added only when there is a second part.
            Dim attatchStr As String = IIf(str2 = "", "", " : ")
            Dim labelStr As String = str1 & attatchStr & str2 ' Text cần hiển thị trong label
            ' Estimates characters per line from width and font size: a 300-pixel label in 8-point
            ' type gives 300 / 6 - 5 = 45 characters.
            Dim pagesize As Integer = CInt(lbl.Width / (lbl.Font.SizeInPoints * 0.75)) - 5 'Số kí tự trên một dòng maxlength
            If (pagesize >= labelStr.Length) Then ' Trường hợp số ký tự <= số ký tự trên một dòng thì đưa ra label
                Return labelStr
            End If
            Dim sub2Length As Integer = labelStr.Length - pagesize 'Số ký tự thừa.
            ' Only the first part is shortened, by the overflow count plus an ellipsis; if it is
            ' too short to absorb the overflow, the full text is returned untouched.
            If str1.Length > sub2Length Then
                str1 = str1.Substring(0, str1.Length - sub2Length) & "..."
                labelStr = str1 & attatchStr & str2
                Return labelStr
            End If
            Return labelStr
        Catch ex As Exception
            mShowException(ex)
            Return ""
        End Try
    End Function

    Public Function mStrDefaultDate() As String
        Dim dateDef As Date
        ' Uses today's day number inside the working month, clamped to that month's last day: a
        ' working February with today being the 30th gives February's last day.
        If mLastDateMonth(mDateWorking.Month, mDateWorking.Year).Day < Now.Day Then
            dateDef = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
        Else
            dateDef = New Date(mDateWorking.Year, mDateWorking.Month, Now.Day)
        End If
        ' In a custom format "/" is replaced by the current culture's date separator.
        Return dateDef.ToString("dd/MM/yyyy")
    End Function

    Public Function mFirstDateMonth(ByVal month As Integer, ByVal year As Integer) As Date
        Dim dReturn As Date
        dReturn = New Date(year, month, 1)
        Return dReturn
    End Function

    Public Function mLastDateMonth(ByVal month As Integer, ByVal year As Integer) As Date
        ' December is handled apart because month + 1 would be 13, which the Date constructor
        ' rejects.
        If month = 12 Then
            Return New Date(year, month, 31)
        End If
        ' The day before the first of the next month: month 2 of a leap year gives the 29th.
        Return New Date(year, month + 1, 1).AddDays(-1)

    End Function

    Public Function mFirstDateQuarter(ByVal month As Integer, ByVal year As Integer) As Date
        ' A month outside 1 to 12 matches no case, so the function ends without Return and yields
        ' the default Date value.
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

    Public Function mLastDateQuarter(ByVal month As Integer, ByVal year As Integer) As Date
        ' Each quarter ends the day before the next quarter starts; the fourth quarter returns
        ' December 31 directly to avoid month 13.
        Select Case month
            Case 1, 2, 3
                Dim t As Date = New Date(year, 4, 1)
                Return t.AddDays(-1)
            Case 4, 5, 6
                Dim t As Date = New Date(year, 7, 1)
                Return t.AddDays(-1)
            Case 7, 8, 9
                Dim t As Date = New Date(year, 10, 1)
                Return t.AddDays(-1)
            Case 10, 11, 12
                Return New Date(year, 12, 31)
        End Select
    End Function

    Public Function mFirstDateYear(ByVal month As Integer, ByVal year As Integer) As Date
        Dim dReturn As Date
        dReturn = New Date(year, 1, 1)
        Return dReturn
    End Function

    Public Function mLastDateYear(ByVal month As Integer, ByVal year As Integer) As Date
        Dim dReturn As Date
        dReturn = New Date(year, 12, 31)
        Return dReturn
    End Function

    ''' <summary>
    ''' Month 5, for example, falls in quarter 2.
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

    Public Function mCheckTaxCode(ByVal taxcode As String) As Boolean
        Try
            ' Trimmed input must be numeric and exactly 10 or 13 characters long; anything else is
            ' rejected before the digits are read.
            taxcode = taxcode.Trim
            If taxcode = "" Then
                Return False
            End If
            If Not IsNumeric(taxcode) Then
                Return False
            End If

            Dim strTaxCode As String = ""
            Dim a1 As String = ""
            Dim a2 As String = ""
            Dim a3 As String = ""
            Dim a4 As String = ""
            Dim a5 As String = ""
            Dim a6 As String = ""
            Dim a7 As String = ""
            Dim a8 As String = ""
            Dim a9 As String = ""
            Dim a10 As String = ""
            Dim b11 As String = ""
            Dim b12 As String = ""
            Dim b13 As String = ""
            Dim bCheck As String = ""
            If taxcode.Length = 10 Then
                a1 = taxcode.Substring(0, 1)
                a2 = taxcode.Substring(1, 1)
                a3 = taxcode.Substring(2, 1)
                a4 = taxcode.Substring(3, 1)
                a5 = taxcode.Substring(4, 1)
                a6 = taxcode.Substring(5, 1)
                a7 = taxcode.Substring(6, 1)
                a8 = taxcode.Substring(7, 1)
                a9 = taxcode.Substring(8, 1)
                a10 = taxcode.Substring(9, 1)
            ElseIf taxcode.Length = 13 Then
                a1 = taxcode.Substring(0, 1)
                a2 = taxcode.Substring(1, 1)
                a3 = taxcode.Substring(2, 1)
                a4 = taxcode.Substring(3, 1)
                a5 = taxcode.Substring(4, 1)
                a6 = taxcode.Substring(5, 1)
                a7 = taxcode.Substring(6, 1)
                a8 = taxcode.Substring(7, 1)
                a9 = taxcode.Substring(8, 1)
                a10 = taxcode.Substring(9, 1)
                b11 = taxcode.Substring(10, 1)
                b12 = taxcode.Substring(11, 1)
                b13 = taxcode.Substring(12, 1)
            Else
                Return False
            End If

            Dim sum1 As Integer = 0
            Dim sum2 As Integer = 0
            Dim sum As Long = 0
            ' The digit strings are converted to numbers implicitly in the arithmetic. Only the
            ' first nine digits are weighted and summed.
            sum = 31 * a1 + 29 * a2 + 23 * a3 + 19 * a4 + 17 * a5 + 13 * a6 + 7 * a7 + 5 * a8 + 3 * a9
            ' Example: "0100000003" weighs only its second digit, giving 29; 29 mod 11 = 7 and 10
            ' - 7 = 3 matches the tenth digit. When the sum mod 11 is 0 the expected value is 10,
            ' which no single digit can match.
            If a10 <> (10 - sum Mod 11) Then
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Conversion failures are shown to the user and reported as an invalid code.
            mShowException(ex)
            Return False
        End Try

    End Function

    Public Function mCheckNumberVoucher(ByVal strNumber As String) As Boolean
        ' Dashes are ignored, so "1234-AB" is accepted as "1234AB", while "AB-12" fails because
        ' its first four characters are not numeric.
        strNumber = strNumber.Replace("-", "")
        If strNumber.Length < 4 Then
            Return False
        End If
        If IsNumeric(Left(strNumber, 4)) Then
            Return True
        End If
        Return False
    End Function

    Public Sub mCloseOnEscape(ByVal F As System.Windows.Forms.Form)
        ' The form's KeyDown fires while one of its controls has focus only when the form's
        ' KeyPreview is enabled; each call adds another handler.
        AddHandler F.KeyDown, AddressOf CloseOnEscape_KeyDown
    End Sub

    Private Sub CloseOnEscape_KeyDown(ByVal sender As Object, _
             ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            CType(sender, System.Windows.Forms.Form).Close()
        End If
    End Sub


#End Region
End Module
