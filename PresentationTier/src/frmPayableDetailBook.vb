' Builds a payable detail book report for a date range, an optional store and either every vendor
' or one chosen vendor. On load the form restores the shared report date range and fills the store
' list, and on close it writes the chosen dates back to the same shared values. Printing first
' refreshes payable closing for the end month. It then builds a dataset holding a company-info
' table and the report rows. Finally it either opens a grid view form with those rows or binds a
' Crystal Reports file and passes it to the viewer helper.
Imports System.Data
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmPayableDetailBook
    ''' <summary>
    ''' Set from the vendor choice dialog when the single-vendor option is clicked, and reset to
    ''' Nothing when the all option becomes checked.
    ''' </summary>
    Dim mVendorID As String
    Dim _menuItemID As String = String.Empty
    ''' <summary>
    ''' False while the store list is being bound and True once it is bound; it stays False when the
    ''' user has no stores.
    ''' </summary>
    Dim fShow As Boolean = False
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        InitializeComponent()
        Me._menuItemID = _menuItemID
    End Sub
    Private Sub frmPayableDetailBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The next load reads these shared values back at the lines below, so the last range
        ' chosen is kept.
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub
    Private Sub frmPayableDetailBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, _menuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
        mLoadStoreInCharge()
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mPrint()
    End Sub
    ''' <summary>
    ''' Runs on every click, even when the option is already selected, and takes whatever vendor ID
    ''' the dialog returns.
    ''' </summary>
    Private Sub radSeller_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frm As New frmVendorChoice("VendorChoice")
        mShowFromDialog(frm)
        mVendorID = frm.retVendorID
    End Sub
    Private Sub mPrint()
        Dim cRpt As ReportDocument = Nothing
        Dim oFrm As frmReportViewer = Nothing
        Try
            ' Reuses the shared waiting form, and DoEvents lets it paint before the slow work
            ' starts.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ' Uses only the month and year of the To date, so a To date in March passes month 3.
            Call GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)
            Dim pOutput As String = ltOutputType()
            cRpt = New ReportDocument
            oFrm = New frmReportViewer
            Dim ds As New DataSet

            Dim sSubReportPath As String = String.Empty
            Dim rSelectionParam As String = String.Empty
            ' Appending String.Empty turns Nothing into an empty string, so the blank entry or no
            ' selection means all of the user's stores. IDs A and B give "A,B," and are trimmed to
            ' "A,B".
            If cboStore.SelectedValue & String.Empty = String.Empty Then
                Dim oStores As StoreEntity
                For Each oStores In StoreBus.ListByUserID(mUserID)
                    rSelectionParam = rSelectionParam & oStores.ID & ","
                Next
                If rSelectionParam.Length > 1 Then
                    rSelectionParam = rSelectionParam.Substring(0, rSelectionParam.Length - 1)
                End If
            Else
                rSelectionParam = cboStore.SelectedValue & String.Empty
            End If
            ' Table order matters: index 0 is company info and index 1 holds the report rows read
            ' by the form output below.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            If radAll.Checked = True Then
                ' The all-vendor query gets time-stripped dates, while the single-vendor query
                ' below gets the full picker values.
                ds.Tables.Add(ReportBus.TableRpt_PayableDetailBook_All(datFromDate.Value.Date, datToDate.Value.Date, mUserID, rSelectionParam).Copy)
                sSubReportPath = "Accounting\PayableDetailBook" & ".rpt"
            Else
                ds.Tables.Add(ReportBus.TableRpt_PayableDetailBook_Some(datFromDate.Value, datToDate.Value, mVendorID, mUserID, rSelectionParam).Copy)
                sSubReportPath = "Accounting\PayableDetailBook" & ".rpt"
            End If
            ' Form output skips Crystal entirely, so the unused report objects are disposed before
            ' returning, and Finally still hides the waiting form.
            If pOutput.ToLower = "form" Then
                Dim dt As New DataTable
                dt = ds.Tables(1)
                Dim frm As New frmPayableDetailBook_View(dt, datFromDate.Value.Date, datToDate.Value.Date, String.Empty, String.Empty, mVendorID, rSelectionParam)
                mShowMDI(frm, Me.ParentForm)
                cRpt.Dispose()
                oFrm.Dispose()
                Return
            End If
            cRpt.Load(mStrReportFolder & "\" & sSubReportPath)
            cRpt.SetDataSource(ds)
            oFrm.CrystalReportViewer1.ReportSource = cRpt
            mShowReportViewer(cRpt, pOutput, oFrm)
        Catch ex As Exception
            ' Releases whatever objects were created before the failure, then reports the
            ' exception.
            If oFrm IsNot Nothing Then oFrm.Dispose()
            If cRpt IsNot Nothing Then cRpt.Close() : cRpt.Dispose()
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' Checks the options in a fixed order and returns the first one checked, or an empty string
    ''' when none is checked.
    ''' </summary>
    Private Function ltOutputType() As String
        Dim strOutput As String = String.Empty
        If radScreen.Checked = True Then
            strOutput = "Screen"
        Else
            If (radPrinter.Checked = True) Then
                strOutput = "Printer"
            Else
                If (radExcel.Checked = True) Then
                    strOutput = "Excel"
                Else
                    If (radWord.Checked = True) Then
                        strOutput = "Word"
                    Else
                        If (radAcrobat.Checked = True) Then
                            strOutput = "Acrobat"
                        Else
                            If radForm.Checked = True Then
                                strOutput = "form"
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Return strOutput
    End Function
    ''' <summary>
    ''' When the user has no stores this returns early and leaves the combo unbound. Otherwise a
    ''' "..." entry with an empty ID is put first and selected, so the default is all stores.
    ''' </summary>
    Private Sub mLoadStoreInCharge()
        fShow = False
        Dim col As ArrayList = StoreBus.ListByUserID(mUserID)

        If col.Count = 0 Then Return
        Dim pos As New StoreEntity
        pos.ID = String.Empty : pos.Name = "..."
        col.Insert(0, pos)
        cboStore.DataSource = col
        cboStore.DisplayMember = "Name"
        cboStore.ValueMember = "ID"
        cboStore.SelectedIndex = 0
        fShow = True
    End Sub

    Private Sub radAllVendor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        If radAll.Checked = True Then
            mVendorID = Nothing
        End If
    End Sub
End Class
