' Lets the user pick a date range, one of seven ways to break down inner sales, and an output
' target, then builds and shows the matching Crystal report. The date range carries over between
' openings through the shared module values mFromDateReport and mToDateReport, which Load reads
' and FormClosing writes. The three ID fields are filled by chooser dialogs when radSome is
' clicked and cleared when radAll is checked. PrintReport then passes them to the ReportBus query
' that matches the checked breakdown.
#Region "Imports"
Imports BussinessTier
Imports SMmodule.SMmodule
#End Region

Public Class frmInnerSaleDetailBook

#Region "Contructor"
    ''' <summary>
    ''' Menu item ID passed to mSetRightForm on load; it stays Nothing when the form is built with
    ''' the parameterless constructor.
    ''' </summary>
    Dim strMenuItemID As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        strMenuItemID = _menuItemID
    End Sub
#End Region

    ''' <summary>
    ''' These three IDs are passed to the ReportBus queries. Each starts empty and is set only by
    ''' the chooser dialogs or cleared by radAll.
    ''' </summary>
    Dim _retCustomerID As String = String.Empty
    Dim _retEmployeeID As String = String.Empty
    Dim _retProductID As String = String.Empty

#Region "Form Events"
    ''' <summary>
    ''' Saving here and restoring in Load keeps the last range chosen for the next report form that
    ''' reads the same module values.
    ''' </summary>
    Private Sub frmInnerSaleDetailBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmInnerSaleDetailBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights and captions are applied before the dates are restored.
        mSetRightForm(Me, strMenuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub


#End Region

#Region "Private void PrintReport"
    Private Sub PrintReport()
        Dim objReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmView As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            ' Only the month and year of the end date are used, so any end date in March passes
            ' month 3. This runs before any report table is built.
            Call GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)
            Dim strFileNameResource As String = String.Empty

            Dim strTitle As String = mGetRptTitle()
            objReport = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frmView = New frmReportViewer
            Dim ds As New DataSet

            ' A DataTable can belong to only one DataSet, so copies of the returned tables are
            ' added rather than the tables themselves.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ' The first checked breakdown wins. Its query gets the IDs that match its kind, and
            ' its suffix picks the .rpt file.
            If radCustomer_product.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Customer_Product(datFromDate.Value, datToDate.Value, _retCustomerID, _retProductID).Copy)
                strFileNameResource = "CustomerProduct"
            ElseIf radCustomer.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Customer(datFromDate.Value, datToDate.Value, _retCustomerID).Copy)
                strFileNameResource = "Customer"
            ElseIf radProduct.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Product(datFromDate.Value, datToDate.Value, _retProductID).Copy)
                strFileNameResource = "Product"
            ElseIf radEmployee.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Employee(datFromDate.Value, datToDate.Value, _retEmployeeID).Copy)
                strFileNameResource = "Employee"
            ElseIf radByAll.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_All(datFromDate.Value, datToDate.Value).Copy)
                strFileNameResource = "ByAll"
            ElseIf radCustomer2.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Customer2(datFromDate.Value, datToDate.Value, _retCustomerID).Copy)
                strFileNameResource = "Customer2"
            ElseIf radEmployee2.Checked = True Then
                ds.Tables.Add(ReportBus.TableRpt_InnerSaleDetailBook_Employee2(datFromDate.Value, datToDate.Value, _retEmployeeID).Copy)
                strFileNameResource = "Employee2"
            End If


            ' With radCustomer checked the path ends in
            ' Form_Inventory_InnerSaleDetailBookCustomer.rpt. If no breakdown is checked, the
            ' suffix stays empty and only the company table is in the DataSet.
            objReport.Load(mStrReportFolder & "\Form_Inventory_InnerSaleDetailBook" & strFileNameResource & ".rpt")
            objReport.SetDataSource(ds)
            frmView.CrystalReportViewer1.ReportSource = objReport
            mShowReportViewer(objReport, strTitle, frmView)
        Catch ex As Exception
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
            If frmView IsNot Nothing Then frmView.Dispose()
            If objReport IsNot Nothing Then objReport.Close() : objReport.Dispose()
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Private Function mGetRptTitle"
    ''' <summary>
    ''' Returns a lowercase key for the checked output target, or an empty string if none is
    ''' checked. PrintReport passes it to mShowReportViewer as the title.
    ''' </summary>
    Private Function mGetRptTitle() As String
        Dim strTitle As String = String.Empty
        If radScreen.Checked Then
            strTitle = "screen"
        ElseIf radPrinter.Checked Then
            strTitle = "printer"
        ElseIf radExcel.Checked Then
            strTitle = "excel"
        ElseIf radWord.Checked Then
            strTitle = "word"
        ElseIf radAcrobat.Checked Then
            strTitle = "pdf"
        End If
        Return strTitle
    End Function
#End Region

#Region "Private void radAll_CheckedChanged"
    ''' <summary>
    ''' Runs on every click of radSome, even when it is already checked. The IDs picked are kept in
    ''' the fields and sent with each later print until All is ticked or the same kind is picked again; radByAll has
    ''' no chooser.
    ''' </summary>
    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frm As frmCustomer_ProductChoice
        Dim frmC As frmCustomerChoice
        Dim frmP As frmProductChoice
        Dim frmE As frmEmployeeChoice
        If radCustomer_product.Checked Then
            ' Only the customer-product chooser receives the date range, and it gets the date
            ' parts without the time.
            frm = New frmCustomer_ProductChoice("", datFromDate.Value.Date, datToDate.Value.Date)
            mShowFromDialog(frm)
            ' Each branch overwrites only its own kinds of ID. Picking a product later keeps an
            ' earlier customer ID, and both are sent if a breakdown uses both.
            _retCustomerID = frm.retCustomerID
            _retProductID = frm.retProductID
        ElseIf radCustomer.Checked Then
            frmC = New frmCustomerChoice("chinhma")
            mShowFromDialog(frmC)
            _retCustomerID = frmC.retCustomerID
        ElseIf radProduct.Checked Then
            frmP = New frmProductChoice("")
            mShowFromDialog(frmP)
            _retProductID = frmP.retProductID
        ElseIf radEmployee.Checked Then
            frmE = New frmEmployeeChoice("chinhma")
            mShowFromDialog(frmE)
            _retEmployeeID = frmE.retEmployeeID
        End If
    End Sub

    Private Sub radAll_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        ' CheckedChanged also fires when radAll is unchecked, so the IDs are cleared only when it
        ' becomes checked.
        If radAll.Checked Then _retCustomerID = String.Empty : _retEmployeeID = String.Empty : _retProductID = String.Empty
    End Sub
#End Region

#Region "Private void grpTime_Enter"
    Private Sub grpTime_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpDetailBy.Enter

    End Sub
#End Region

End Class
