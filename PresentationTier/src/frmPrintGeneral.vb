' Prints one stored voucher or report. The caller builds the form with a slash-separated list of
' voucher kinds, a master type and usually a record ID. On load the form enables the voucher
' radios for those kinds and pre-checks the one for the master type. On accept, PrintVoucher reads
' the output target, builds a DataSet of a company-info table plus the business-tier table for the
' master type, loads the matching Crystal Reports template from mStrReportFolder and hands it to
' mShowReportViewer. The master type picks the report; constructor flags, mIsHideImportPrice and
' the none-price box pick the template variant.
Option Explicit On 

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports SMmodule.SMmodule
Public Class frmPrintGeneral

    ''' <summary>
    ''' Voucher kinds separated by "/" and compared case-insensitively, for example "sale/receipt".
    ''' SetEnableControl uses it only to decide which voucher radios are enabled.
    ''' </summary>
    Public arVouchers As String = String.Empty
    Private dsPrint As DataSet
    Private myDocument As ReportDocument
    ''' <summary>
    ''' Record key passed to each ReportBus table call. The balance reports convert it with CInt, so
    ''' for those master types it must hold an integer in text form.
    ''' </summary>
    Private strIDMaster As String
    ''' <summary>
    ''' Chooses both the report that PrintVoucher builds and the radio that is pre-checked on load.
    ''' It is lower-cased before every comparison, so it must not be Nothing when the form loads.
    ''' </summary>
    Private strMasterType As String
    Private strKey_lang As String = String.Empty
    Private dateDepDate As Date
    ''' <summary>
    ''' Left at the Date default (year 1) unless a voucher-date constructor sets it. That default
    ''' fails the year-above-1900 test in PrintVoucher, so the general company-info table is used
    ''' instead.
    ''' </summary>
    Private dateVoucherDate As Date
    ''' <summary>
    ''' Read only in the "export" branch. The exact value "KHO_VAT" (case-sensitive) switches the
    ''' data source to TableRpt_ExportCost.
    ''' </summary>
    Private strFlagExport As String = String.Empty
    Public strStoreID As String = String.Empty
    ''' <summary>
    ''' Read only in the "export" branch when the none-price box is clear. It selects the SaleKG
    ''' templates instead of the plain export templates.
    ''' </summary>
    Private isSaleKG As Boolean = False

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Common case: voucher list, record ID and master type. The voucher date stays at its default,
    ''' so the general company-info table is printed.
    ''' </summary>
    Public Sub New(ByVal _arVouchers As String, _
                   ByVal _strIDMaster As String, _
                   ByVal _strMasterType As String)
        Me.New()
        arVouchers = _arVouchers
        strIDMaster = _strIDMaster
        strMasterType = _strMasterType
    End Sub

    ''' <summary>
    ''' Sets a departure date but no record ID. Master types that call a ReportBus method with
    ''' strIDMaster get Nothing as the key.
    ''' </summary>
    Public Sub New(ByVal _arVouchers As String, _
                   ByVal _strMasterType As String, _
                   ByVal _depDate As Date)
        Me.New()
        arVouchers = _arVouchers
        strMasterType = _strMasterType
        dateDepDate = _depDate
    End Sub

    ''' <summary>
    ''' The voucher date given here makes PrintVoucher fetch company info for that date through
    ''' mGetTableCompanyInfoByPrintDate.
    ''' </summary>
    Public Sub New(ByVal _arVouchers As String, _
                   ByVal _strIDMaster As String, _
                   ByVal _strMasterType As String, _
                   ByVal _voucherDate As Date)
        Me.New()
        arVouchers = _arVouchers
        strIDMaster = _strIDMaster
        strMasterType = _strMasterType
        dateVoucherDate = _voucherDate
    End Sub

    ''' <summary>
    ''' Only this overload sets the export flag and the SaleKG switch, so callers printing an export
    ''' voucher with those variants must use it.
    ''' </summary>
    Public Sub New(ByVal _arVouchers As String, _
                   ByVal _strIDMaster As String, _
                   ByVal _strMasterType As String, _
                   ByVal _voucherDate As Date, _
                   ByVal _flagExport As String, _
                   ByVal _isSaleKG As Boolean)
        Me.New()
        arVouchers = _arVouchers
        strIDMaster = _strIDMaster
        strMasterType = _strMasterType
        dateVoucherDate = _voucherDate
        strFlagExport = _flagExport
        isSaleKG = _isSaleKG
    End Sub

#End Region

    ''' <summary>
    ''' Applies rights and captions before SetEnableControl. That order lets the voucher radios'
    ''' enabled and checked states be set last.
    ''' </summary>
    Private Sub frmInPhieu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, strKey_lang)
        mFillTitleControl(Me, mStrLang)
        SetEnableControl()
    End Sub

    ''' <summary>
    ''' Disables every voucher radio, then enables those named in arVouchers and checks the one for
    ''' the master type. Example: arVouchers "sale/receipt" with master type "receipt" leaves
    ''' radImport and radReceipt enabled and radReceipt checked.
    ''' </summary>
    Private Sub SetEnableControl()
        Me.radImport.Enabled = False
        Me.radExport.Enabled = False
        Me.radReceipt.Enabled = False
        Me.radPayment.Enabled = False
        Me.radInvoice.Enabled = False
        Me.radOtherVoucher.Enabled = False
        If arVouchers = String.Empty Then

        End If
        ' Splitting an empty string yields one empty token, which falls to Case Else. So an empty
        ' arVouchers still enables radOtherVoucher.
        For Each strVoucher As String In arVouchers.Split("/"c)
            Select Case strVoucher.ToLower
                Case "sale"
                    Me.radImport.Enabled = True
                Case "export", "exportwithport"
                    Me.radExport.Enabled = True
                    ' Only the export kinds and "order" make the none-price box visible. The
                    ' "export", "exportwithport" and "order" branches of PrintVoucher read it.
                    Me.chkNonePrice.Visible = True
                Case "order"
                    Me.chkNonePrice.Visible = True
                    Me.radOtherVoucher.Enabled = True
                Case "receipt"
                    Me.radReceipt.Enabled = True
                Case "payment"
                    Me.radPayment.Enabled = True
                Case "internalexport"
                    Me.radInvoice.Enabled = True
                Case "exportothers"
                    Me.radOtherVoucher.Enabled = True
                Case "paymentbank"
                    Me.radOtherVoucher.Enabled = True
                Case "receiptbank"
                    Me.radOtherVoucher.Enabled = True
                ' Any unlisted kind, such as "quotation" or "return", is grouped under the
                ' other-voucher radio.
                Case Else
                    Me.radOtherVoucher.Enabled = True
            End Select
        Next

        Select Case Me.strMasterType.ToLower
            Case "sale"
                Me.radImport.Checked = True
            Case "export", "exportwithport"
                Me.radExport.Checked = True
            Case "receipt"
                Me.radReceipt.Checked = True
            Case "receiptbank"
                Me.radOtherVoucher.Checked = True
            Case "payment"
                Me.radPayment.Checked = True
            Case "paymentbank"
                Me.radOtherVoucher.Checked = True
            Case "internalexport"
                Me.radInvoice.Checked = True
            Case "exportothers"
                Me.radOtherVoucher.Checked = True
            ' Enables as well as checks, because the loop may not have enabled this radio.
            ' Example: arVouchers "sale" with master type "quotation" enables only radImport in
            ' the loop, and this line then enables and checks radOtherVoucher.
            Case Else
                Me.radOtherVoucher.Enabled = True
                Me.radOtherVoucher.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Printing happens synchronously on the UI thread, so the form stays busy until the report is
    ''' shown or sent.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        PrintVoucher()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the checked output radio to the target string passed to mShowReportViewer. If none is
    ''' checked, the result is an empty string.
    ''' </summary>
    Private Function createOutput() As String
        Dim _outputType As String = String.Empty
        If Me.radScreen.Checked Then
            _outputType = "screen"
        ElseIf radPrinter.Checked Then
            _outputType = "printer"
            ' The copy count is written to the shared mIntNumberOfCopies only for printer output.
            ' PrintVoucher's Finally block resets it to 1, so the count does not carry over to
            ' later prints.
            mIntNumberOfCopies = CInt(Me.num.Value)
        ElseIf radExcel.Checked Then
            _outputType = "excel"
        ElseIf radWord.Checked Then
            _outputType = "word"
        ElseIf radAcrobat.Checked Then
            _outputType = "pdf"
        End If
        Return _outputType
    End Function

    ''' <summary>
    ''' Maps the checked voucher radio to a kind name. Under "exportothers" the result is only
    ''' lower-cased and compared, so it does not change which report is built.
    ''' </summary>
    Private Function createScreen() As String
        Dim _screen As String = String.Empty
        If Me.radImport.Checked Then
            _screen = "sale"
        ElseIf radExport.Checked Then
            _screen = "export"
        ElseIf radReceipt.Checked Then
            _screen = "receipt"
        ElseIf radPayment.Checked Then
            _screen = "payment"
        ElseIf radInvoice.Checked Then
            _screen = "internalexport"
        ElseIf radOtherVoucher.Checked Then
            _screen = "exportothers"
        End If
        Return _screen
    End Function

    ''' <summary>
    ''' Builds the report for strMasterType and routes it to the chosen output. The inner Catch
    ''' shows any error, so nothing propagates to the click handler. The outer Finally hides the
    ''' waiting form and resets the copy count on success and failure alike. A master type matching
    ''' no case loads no report; the waiting form is simply shown and hidden.
    ''' </summary>
    Private Sub PrintVoucher()
        Try
            Dim dsReport As DataSet
            Dim _objFrmReport As frmReportViewer = Nothing
            Dim _outputType As String
            Dim _reportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            Dim _screen As String
            Try
                ' mFrmWaiting is shared and created on first use, then reused; later calls only
                ' show it again.
                If mFrmWaiting Is Nothing Then
                    mFrmWaiting = New frmWaiting
                    mFrmWaiting.Show()
                Else
                    mFrmWaiting.Show()
                End If
                ' Lets the waiting form paint before the report load and data fetch block the UI
                ' thread.
                Application.DoEvents()

                _outputType = Me.createOutput
                _screen = Me.createScreen

                ' A fresh document and viewer are created on every print. The catch block disposes
                ' them if an error follows.
                _reportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                _objFrmReport = New frmReportViewer
                dsReport = New DataSet
                ' Chooses the company-info source. Example: a voucher date in 2015 passes the year
                ' test and fetches info for that date, while the default date (year 1) falls back
                ' to mTable_CompanyInfo.
                If Me.dateVoucherDate.Year > 1900 Then
                    dsReport.Tables.Add( _
                        mGetTableCompanyInfoByPrintDate(dateVoucherDate).Copy)
                Else
                    ' Copy is needed because a DataTable can belong to only one DataSet. Adding
                    ' the shared table itself would fail if it already belonged to another one,
                    ' and this DataSet must own its tables.
                    dsReport.Tables.Add(mTable_CompanyInfo.Copy)
                End If
                Select Case Me.strMasterType.ToLower
                    Case "sale"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_Import(Me.strIDMaster).Copy)
                        ' mIsHideImportPrice is shared state and chooses between price-hiding and
                        ' full templates in several branches below.
                        If mIsHideImportPrice Then
                            _reportDocument.Load(mStrReportFolder & _
                                                 "InvoiceHideImportExportPrice.rpt")
                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                 "Invoice.rpt")
                        End If
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "export"
                        ' With the export flag set, data comes from TableRpt_ExportCost. The
                        ' none-price box then only switches between the OutputVoucher and
                        ' OutputHideImportPrice templates.
                        If Me.strFlagExport = "KHO_VAT" Then
                            If chkNonePrice.Checked Then
                                _reportDocument.Load(mStrReportFolder & _
                                                        "OutputVoucher.rpt")
                                dsReport.Tables.Add( _
                                        BussinessTier.ReportBus.TableRpt_ExportCost(strIDMaster).Copy)
                            Else
                                _reportDocument.Load(mStrReportFolder & _
                                                        "OutputHideImportPrice.rpt")
                                dsReport.Tables.Add( _
                                        BussinessTier.ReportBus.TableRpt_ExportCost(Me.strIDMaster).Copy)
                            End If
                            _reportDocument.SetDataSource(dsReport)
                            _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                            mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                        Else
                            ' Without the flag, a checked none-price box uses the OutputVoucher
                            ' template over TableRpt_Export data and skips the SaleKG and
                            ' hide-price variants below.
                            If Me.chkNonePrice.Checked Then
                                _reportDocument.Load(mStrReportFolder & _
                                                     "OutputVoucher.rpt")
                                dsReport.Tables.Add( _
                                       BussinessTier.ReportBus.TableRpt_Export(Me.strIDMaster).Copy)
                                _reportDocument.SetDataSource(dsReport)
                                _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                                mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                            Else
                                ' The data table is added before the template is chosen because
                                ' every remaining variant binds the same TableRpt_Export data.
                                dsReport.Tables.Add( _
                                        BussinessTier.ReportBus.TableRpt_Export(Me.strIDMaster).Copy)
                                If Me.isSaleKG Then
                                    If mIsHideImportPrice Then
                                        _reportDocument.Load(mStrReportFolder & _
                                                                      "OutputHideImportPriceSaleKG.rpt")
                                        _reportDocument.SetDataSource(dsReport)
                                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                                    Else
                                        ' The shared SaleKG document is loaded only while its
                                        ' FileName is still empty and is reused on later prints.
                                        ' SetDataSource then rebinds it to this print's DataSet.
                                        ' The catch block does not dispose it because it is not
                                        ' _reportDocument.
                                        If mRptExportSaleKG.FileName = String.Empty Then
                                            mRptExportSaleKG.Load(mStrReportFolder & _
                                                                  "OutputSaleKG.rpt")
                                        End If
                                        mRptExportSaleKG.SetDataSource(dsReport)
                                        _objFrmReport.CrystalReportViewer1.ReportSource = mRptExportSaleKG
                                        mShowReportViewer(mRptExportSaleKG, _outputType, _objFrmReport)
                                    End If
                                Else
                                    If mIsHideImportPrice Then
                                        _reportDocument.Load(mStrReportFolder & _
                                                                     "OutputHideImportPriceEx.rpt")
                                        _reportDocument.SetDataSource(dsReport)
                                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                                    Else
                                        ' The shared export document follows the same rule: it is
                                        ' loaded once and rebound to this print's data each time.
                                        If mRptExport.FileName = String.Empty Then
                                            mRptExport.Load(mStrReportFolder & _
                                                            "OutputHideImportPrice.rpt")
                                        End If
                                        mRptExport.SetDataSource(dsReport)
                                        _objFrmReport.CrystalReportViewer1.ReportSource = mRptExport
                                        mShowReportViewer(mRptExport, _outputType, _objFrmReport)
                                    End If
                                End If
                            End If
                        End If

                    Case "exportwithport"
                        ' Both branches use TableRpt_ImExportDirect data; the none-price box
                        ' selects only the template.
                        If Me.chkNonePrice.Checked Then
                            _reportDocument.Load(mStrReportFolder & _
                                                 "OutputHideImportPriceDIret.rpt")
                            dsReport.Tables.Add( _
                                   BussinessTier.ReportBus.TableRpt_ImExportDirect(Me.strIDMaster).Copy)
                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                "OutputComformity.rpt")
                            dsReport.Tables.Add( _
                                   BussinessTier.ReportBus.TableRpt_ImExportDirect(Me.strIDMaster).Copy)
                        End If
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "receipt"
                        dsReport.Tables.Add( _
                               BussinessTier.ReportBus.TableRpt_Receipt(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "InPhieuThu.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "payment"
                        dsReport.Tables.Add( _
                             BussinessTier.ReportBus.TableRpt_Payment(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "InPhieuChi.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "exportothers"
                        Select Case _screen.ToLower
                            Case "sale"
                            Case "export"
                            Case "receipt"
                            Case "internalexport"
                        End Select
                    Case "paymentbank"
                        dsReport.Tables.Add( _
                                           BussinessTier.ReportBus.TableRpt_PaymentBank(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "InPayMentBank.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "receiptbank"
                        dsReport.Tables.Add( _
                                          BussinessTier.ReportBus.TableRpt_ReceiptBank(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "InReceiptBank.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "product"
                        ' This is the only report that ignores strIDMaster; TableRpt_Product is
                        ' called without a key.
                        dsReport.Tables.Add(BussinessTier.ReportBus.TableRpt_Product.Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                                                   "BCThietBiVTPhuTung.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "adddebitcustomer"
                        dsReport.Tables.Add( _
                             BussinessTier.ReportBus.TableRpt_AddDebitCustomer(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "BCPhatSinhCongNoKhachHang.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "adddebitvendor"
                        dsReport.Tables.Add( _
                             BussinessTier.ReportBus.TableRpt_AddDebitVendor(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "ReportAddDebitVendor.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "order"
                        ' Both branches add the same TableRpt_Order data; the box selects the
                        ' template that hides prices.
                        If Me.chkNonePrice.Checked = True Then
                            dsReport.Tables.Add( _
                               BussinessTier.ReportBus.TableRpt_Order(Me.strIDMaster).Copy)
                            _reportDocument.Load(mStrReportFolder & _
                                                   "BCChiTietDonHangNhapHideImportExportPrice.rpt")
                        Else
                            dsReport.Tables.Add( _
                           BussinessTier.ReportBus.TableRpt_Order(Me.strIDMaster).Copy)
                            _reportDocument.Load(mStrReportFolder & _
                                                   "BCChiTietDonHangNhap.rpt")
                        End If
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "ordervendor"
                        dsReport.Tables.Add( _
                          BussinessTier.ReportBus.TableRpt_OrderVendor(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                               "BCChiTietDonHangNhapNCC.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    ' CInt converts the key here. Example: "12" becomes 12, while non-numeric text
                    ' throws and is reported through mShowException. The current mUserID is passed
                    ' alongside it.
                    Case "sumdebit"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_PayableBalance(CInt(Me.strIDMaster), _
                                                                            mUserID).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                                                      "BCSoDuCongNoPhaiTra.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "sumdebitcustomer"
                        dsReport.Tables.Add( _
                           BussinessTier.ReportBus.TableRpt_ReceivableBalance(CInt(Me.strIDMaster), _
                                                                              mUserID).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                                                      "BCSoDuCongNoPhaiThu.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "return"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_SaleReturn(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                                                   "InvoiceReturn.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "exportvendor"
                        dsReport.Tables.Add( _
                                                BussinessTier.ReportBus.TableRpt_ExportVendor(Me.strIDMaster).Copy)
                        ' The shared hide-price setting selects the template; the data is
                        ' TableRpt_ExportVendor either way.
                        If mIsHideImportPrice Then
                            _reportDocument.Load(mStrReportFolder & _
                                                  "OutputVoucherHideImportPrice.rpt")
                            _reportDocument.SetDataSource(dsReport)
                            _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                            mShowReportViewer(_reportDocument, _outputType, _objFrmReport)

                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                  "OutputVoucher.rpt")
                            _reportDocument.SetDataSource(dsReport)
                            _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                            mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                        End If

                    ' Uses stock-transfer data. Both variants carry "TransferStore" in their
                    ' template names, and the non-hiding template is also used by
                    ' "adjustinventory".
                    Case "adjuststock"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_StockTransfer(Me.strIDMaster).Copy)
                        If mIsHideImportPrice Then
                            _reportDocument.Load(mStrReportFolder & _
                                                 "OutputHideImportExportPriceTransferStore.rpt")
                            _reportDocument.SetDataSource(dsReport)
                            _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                            mShowReportViewer(_reportDocument, _outputType, _objFrmReport)

                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                  "OutputTransferStore.rpt")
                            _reportDocument.SetDataSource(dsReport)
                            _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                            mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                        End If
                    Case "quotation"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_Quotation(Me.strIDMaster).Copy)
                        _reportDocument.Load(mStrReportFolder & _
                                                                   "BaoGia.rpt")
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    Case "innerexport" ' Xuat chuyen kho noi bo
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_InnerExport(Me.strIDMaster).Copy)
                        If mIsHideImportPrice Then
                            _reportDocument.Load(mStrReportFolder & _
                                                                       "OutputInnerTransferHideImportPrice.rpt")
                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                                       "OutputInnerTransfer.rpt")
                        End If
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)

                    Case "incomevoucherletter" 'Phiếu dền nghị thu
                        ' The template is loaded before its table is added. This works because
                        ' SetDataSource, called after both, binds the finished DataSet.
                        _reportDocument.Load(mStrReportFolder & _
                                                                       "IncomeVoucherLetter.rpt")
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_IncomeVoucher(Me.strIDMaster).Copy)
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                    ' Shares the OutputTransferStore template with "adjuststock" when prices are
                    ' shown, but binds TableRpt_AdjustInventory data.
                    Case "adjustinventory"
                        dsReport.Tables.Add( _
                            BussinessTier.ReportBus.TableRpt_AdjustInventory(Me.strIDMaster).Copy)
                        If mIsHideImportPrice Then
                            _reportDocument.Load(mStrReportFolder & _
                                                 "OutputTransferStoreHideImportPrice.rpt")
                        Else
                            _reportDocument.Load(mStrReportFolder & _
                                                  "OutputTransferStore.rpt")
                        End If
                        _reportDocument.SetDataSource(dsReport)
                        _objFrmReport.CrystalReportViewer1.ReportSource = _reportDocument
                        mShowReportViewer(_reportDocument, _outputType, _objFrmReport)
                End Select
            Catch ex As Exception
                ' Cleanup runs only on failure. On success the viewer and document stay alive for
                ' mShowReportViewer's output.
                If _objFrmReport IsNot Nothing Then _objFrmReport.Dispose()
                ' In a single-line If, both colon-separated statements are conditional, so Close
                ' and Dispose run only when a document exists.
                If _reportDocument IsNot Nothing Then _reportDocument.Close() : _reportDocument.Dispose()
                mShowException(ex)
            End Try
        Finally
            ' Runs whether or not the print failed, so the shared waiting form never stays on
            ' screen after an error.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
            ' Restores the default copy count so a non-printer output or a later print does not
            ' reuse this print's count.
            mIntNumberOfCopies = 1
        End Try
    End Sub

    ''' <summary>
    ''' Handles all five output radios, not the export voucher radio. The copy-count box is shown
    ''' only while printer output is selected, matching createOutput, which reads the count only in
    ''' that case.
    ''' </summary>
    Private Sub radExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radWord.CheckedChanged, _
                                                                                            radAcrobat.CheckedChanged, _
                                                                                            radExcel.CheckedChanged, _
                                                                                            radPrinter.CheckedChanged, _
                                                                                            radScreen.CheckedChanged
        If Me.radPrinter.Checked Then
            Me.num.Visible = True
        Else
            Me.num.Visible = False
        End If
    End Sub

End Class
