' Lets the user pick a store and a date range, then produces the income statement report in a
' chosen output form. Load binds the store list with an all-stores entry first and sets the dates
' to the working month. Printing collects the store IDs, builds a two-table DataSet from company
' info and the income statement query, loads the report file and hands it to the shared viewer. On
' close the chosen dates are copied into module-level report date fields.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Public Class frmIncomeStatement

#Region "Members"
    Private mCurrentModule As String
    ''' <summary>
    ''' Stays empty when the parameterless constructor is used; Load passes it to mSetRightForm.
    ''' </summary>
    Private MenuItemID As String = String.Empty
#End Region

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MenuItemID = _menuItemID
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Saves the last chosen range in shared fields; Load never reads them back and resets the
    ''' dates to the working month instead.
    ''' </summary>
    Private Sub frmIncomeStatement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmIncomeStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, MenuItemID)

        'gan tieu de cho form
        mFillTitleControl(Me, mStrLang)
        Call BindStore()

        datFromDate.Value = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
        datToDate.Value = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)

    End Sub

#End Region

#Region "Control Events"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintReport()
    End Sub

#End Region

#Region "Private Methods"

    Private Sub PrintReport()
        Dim rptIncomeStatement As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmReportViewer As frmReportViewer = Nothing
        Try
            ' The waiting form is created once, kept in the shared field and shown again on later
            ' prints; DoEvents lets it paint before the long work starts.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            'Updates month closing of all inventories
            Call GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            Dim RptName As String = GetPrintType()
            rptIncomeStatement = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            frmReportViewer = New frmReportViewer()
            Dim ds As New DataSet()

            Dim report As String = String.Empty
            Dim listStore As String = String.Empty
            ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string, so
            ' both the all-stores entry and an unbound combo take this branch. It joins the user's
            ' store IDs with semicolons: IDs A and B give A;B; and then A;B once the trailing
            ' separator is cut. With no stores the list stays empty.
            If cboStore.SelectedValue & String.Empty = String.Empty Then
                For Each store As StoreEntity In StoreBus.ListByUserID(mUserID)
                    listStore = listStore & store.ID & ";"
                Next
                If listStore.Length > 1 Then
                    listStore = listStore.Substring(0, listStore.Length - 1)
                End If
            Else
                listStore = cboStore.SelectedValue & String.Empty
            End If
            ' Copy gives the DataSet tables of its own, since a DataTable can belong to only one
            ' DataSet.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ds.Tables.Add(ReportBus.TableRpt_IncomeStatement(datFromDate.Value, datToDate.Value, listStore).Copy)
            report = "rptIncomeStatement.rpt"
            rptIncomeStatement.Load(mStrReportFolder & "\" & report)
            rptIncomeStatement.SetDataSource(ds)
            frmReportViewer.CrystalReportViewer1.ReportSource = rptIncomeStatement
            mShowReportViewer(rptIncomeStatement, RptName, frmReportViewer)

        Catch ex As Exception
            ' The viewer and report are released here only on failure; on success they are left
            ' with mShowReportViewer.
            If frmReportViewer IsNot Nothing Then frmReportViewer.Dispose()
            If rptIncomeStatement IsNot Nothing Then rptIncomeStatement.Close() : rptIncomeStatement.Dispose()
            mShowException(ex)
        Finally
            ' The waiting form is hidden whether or not printing succeeded.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Checks the radio buttons in a fixed order and returns the output type for the first checked
    ''' one, or an empty string when none is checked.
    ''' </summary>
    Private Function GetPrintType() As String
        Dim strTypePrint As String = String.Empty

        If Me.radScreen.Checked = True Then
            strTypePrint = "Preview"
        ElseIf Me.radPrinter.Checked = True Then
            strTypePrint = "Printer"
        ElseIf Me.radExcel.Checked = True Then
            strTypePrint = "Excel"
        ElseIf Me.radWord.Checked = True Then
            strTypePrint = "Word"
        ElseIf Me.radAcrobat.Checked = True Then
            strTypePrint = "Acrobat"
        End If

        Return strTypePrint
    End Function

    Private Sub BindStore()
        Dim lstStore As ArrayList = StoreBus.ListByUserID(mUserID)
        ' With no stores the combo stays unbound, so PrintReport sees no selected value.
        If lstStore.Count = 0 Then
            Exit Sub
        End If
        ' This placeholder has an empty ID and is selected by default; PrintReport reads its empty
        ' value as every store of the user.
        Dim empty As New StoreEntity
        empty.ID = String.Empty
        empty.Name = "Tất cả"
        lstStore.Insert(0, empty)

        Me.cboStore.DataSource = lstStore
        Me.cboStore.DisplayMember = "Name"
        Me.cboStore.ValueMember = "ID"
        Me.cboStore.SelectedIndex = 0
    End Sub

#End Region

End Class
