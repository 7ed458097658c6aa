' Validates an inner export before it is saved and returns False at the first check that fails,
' after showing a message and moving focus where needed. It checks whether the accounting period
' of the invoice date is closed, confirms a month mismatch, sets the no-bill flag, checks the
' detail rows, and regenerates a duplicate number. The checks read the form fields below, which
' the rest of the class must fill first.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports System.Data.SqlClient
Imports SMcommon.SystemButtons
Imports SMcommon.ModuleGeneralFunctions
Imports DMA.UserCtr
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"
    ''' <summary>
    ''' Compared with FormState values to decide whether the detail rows and number uniqueness are
    ''' checked.
    ''' </summary>
    Private strSaveType As String
    ''' <summary>
    ''' The sequence part of the export number; on a duplicate it is replaced and appended to the
    ''' yyMM prefix in txtExNum.
    ''' </summary>
    Private strNumber As String
    Private intInnerExportType As Integer
    Private intStoreID As Integer
    Private intExportMonth As Integer
    Private strExportNumber As String
    Private dtbDetail As DataTable
    ''' <summary>
    ''' Set True only while the grid refreshes, so handlers that read it can tell the refresh came
    ''' from here.
    ''' </summary>
    Private blnEventCalling As Boolean
#End Region

#Region "Function & Procedure"
    ''' <summary>
    ''' True may still follow an automatic change: the no-bill box gets ticked, or a duplicate
    ''' number is replaced.
    ''' </summary>
    Private Function PreChecking() As Boolean
        'define noni counter and local variable
        Dim noIndex As Integer
        Dim ldrCurrent As DataRow

        'set  calling control as current control
        blnEventCalling = True
        dgrDetail.Refresh()
        blnEventCalling = False

        'check closeddate
        Dim objCloseDate As CloseDateEntity
        ' Looks up the close date for the invoice date; Nothing is treated as an open period.
        objCloseDate = CloseDateBus.GetItemByKey(CDate(txtInDate.Text))
        If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
            'on error, instruct if needed
            mShowMessage(String.Empty, String.Empty, "Khóa sổ kế toán tháng " + objCloseDate.Date.ToString("MM/yyyy") + " rồi.", mStrCaptionMessage)
            'return false
            Return False
        End If

        'check month, year is different from permission's
        If (CDate(txtInDate.Text).Month <> dtpEndMonth.Value.Month) Or (CDate(txtInDate.Text).Year <> dtpEndMonth.Value.Year) Then
            Dim objResult As DialogResult
            objResult = mShowMessage("Xuất nội bộ", _
                                "Xác nhận", _
                                "Tháng, năm của hóa đƠn khác với tháng, năm chuyển dữ liệu." & vbNewLine & _
                                "Bạn có tiếp tục dữ liệu?", _
                                mStrCaptionMessage)
            If objResult = DialogResult.No Then
                txtInDate.Focus()
                Return False
            End If
        End If

        'check vat bill
        If txtBillNumber.Text = String.Empty And chkNoBillNumber.Checked = False Then
            chkNoBillNumber.Checked = True
        End If

        'check quantity and unit price of new detail
        If strSaveType = FormState.AddNew Or strSaveType = FormState.MasterDataEmpty Then
            ' With 3 rows this checks indexes 0 and 1; with 0 or 1 rows the loop does not run.
            For noIndex = 0 To dtbDetail.Rows.Count - 2 'we ignore the last row because it's always empty
                ldrCurrent = dtbDetail.Rows(noIndex)
                'check quantity
                If ldrCurrent(DomainEntity.InnerExportDetail.ColumnNames.Quantity) & String.Empty = String.Empty Then
                    mShowMessage("Nội bộ", "Kiểm tra", "Chưa nhập số lượng xuất", mStrCaptionMessage)
                    ' Switches the combo to its first entry, then puts the current cell on the
                    ' missing value.
                    cboTimeSheets.SelectedIndex = 0
                    dgrDetail.Focus()
                    dgrDetail.CurrentCell = dgrDetail.Rows(noIndex).Cells(grdDeQuantity.Name)
                    Return False
                End If
                If ldrCurrent(DomainEntity.InnerExportDetail.ColumnNames.UnitPrice) & String.Empty = String.Empty Then
                    mShowMessage("Nội bộ", "Kiểm tra", "Chưa nhập đơn giá", mStrCaptionMessage)
                    cboTimeSheets.SelectedIndex = 0
                    dgrDetail.Focus()
                    dgrDetail.CurrentCell = dgrDetail.Rows(noIndex).Cells(grdDeUnitPrice.Name)
                    Return False
                End If
                If ldrCurrent(DomainEntity.InnerExportDetail.ColumnNames.ReceiveDate) & String.Empty = String.Empty Then
                    mShowMessage("Nội bộ", "Kiểm tra", "Chưa chưa Ngày nhận Hàng", mStrCaptionMessage)
                    cboTimeSheets.SelectedIndex = 0
                    dgrDetail.Focus()
                    dgrDetail.CurrentCell = dgrDetail.Rows(noIndex).Cells(grddedtpReceiveDate.Name)
                    Return False
                End If
            Next
        End If

        'check export number
        If strSaveType = FormState.AddNew AndAlso InnerExportBus.IsExistNumber(strNumber, intStoreID, intInnerExportType, CStr(intExportMonth)) Then
            mShowMessage("Xuất nội bộ", "Kiểm tra", "Số phiếu xuất : " & txtExNum.Text & " đã tồn tại", mStrCaptionMessage)
            strNumber = InnerExportBus.GetNewNumberInnerExport(intStoreID, intInnerExportType, CStr(intExportMonth))
            txtpreExNum.Text = strExportNumber & "-"
            ' The yyMM of the invoice date is followed by the new number, with any dash removed.
            txtExNum.Text = CDate(txtInDate.Text).ToString("yyMM").Replace("-", String.Empty) & strNumber
        End If
        Return True
    End Function
#End Region

End Class
