' A report-options form that collects a date range, a store and an optional employee, then builds
' and shows a Crystal Report of advance detail records. On load it applies menu rights and titles,
' restores the shared report dates from SMmodule, and fills the store combo and then the employee
' combo. Closing writes the dates back so the next report form opens with the same range. The
' chosen employee ID is held in setobject, which is set by the employee combo or the choice dialog
' and passed as the report filter. Two flags stop the selection-change handlers from acting while
' a combo is being filled.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Public Class frmAdvanceDetailBook
#Region "Properties"
    ''' <summary>
    ''' Employee ID used as the report filter; reset to empty on every employee list reload.
    ''' </summary>
    Dim setobject As String
    Dim mstrMenuID As String = String.Empty
    ''' <summary>
    ''' While False, cboObject selection changes do not overwrite setobject.
    ''' </summary>
    Dim mIsEmployeeLoad As Boolean = False
#End Region

#Region "Constructor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mstrMenuID = _menuItemID
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmAdvanceDetailBook_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stored in the shared module so other report forms reuse this range.
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub
    Private Sub frmAdvanceDetailBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mSetRightForm(Me, mstrMenuID)
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport

        ' When stores exist, LoadCbStore's final selection already reloads employees through
        ' cboStore_SelectedIndexChanged, so the next call loads them a second time.
        LoadCbStore()

        LoadcboObject()

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Button Event"
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ExecreportAdvanceDetailBook()
    End Sub
    Private Sub lblEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub btnSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSome.Click
        ' Appending String.Empty turns a Nothing SelectedValue into an empty string.
        Dim mForm As frmEmployeeChoice = New frmEmployeeChoice(SMmodule.MSG0264, cboStore.SelectedValue & String.Empty)
        SMmodule.mShowFromDialog(mForm)
        ' Replaces the filter directly without changing cboObject's selection.
        setobject = mForm.retEmployeeID
    End Sub
#End Region

#Region "Combobox Events and Functions"
    ''' <summary>
    ''' Guards cboStore_SelectedIndexChanged so binding the list does not trigger employee reloads.
    ''' </summary>
    Dim mIsLoadStoreCb As Boolean = False   'Ðánh dáu d? bi?t du?c ComboBox Store dang du?c load
    ''' <summary>
    ''' Maps the checked output radio button to its message text; returns empty if none is checked.
    ''' </summary>
    Private Function GetReportTitleName() As String
        Dim strResult As String = String.Empty
        If radScreen.Checked = True Then
            strResult = SMmodule.MSG0228
        ElseIf radPrinter.Checked = True Then
            strResult = SMmodule.MSG0229
        ElseIf radExcel.Checked = True Then
            strResult = SMmodule.MSG0231
        ElseIf radWord.Checked = True Then
            strResult = SMmodule.MSG0232
        ElseIf radAcrobat.Checked = True Then
            strResult = SMmodule.MSG0230
        End If
        Return strResult
    End Function

    Private Sub LoadCbStore()
        mIsLoadStoreCb = False
        Dim storelist As ArrayList = StoreBus.GetListArr()
        ' With no stores the combo stays unbound and the flag stays False.
        If storelist.Count = 0 Then Return

        cboStore.DataSource = storelist
        cboStore.DisplayMember = SMmodule.STORE_NAME
        cboStore.ValueMember = SMmodule.STORE_ID

        ' Index goes to -1 before the flag is set, so the change to 0 fires exactly one employee
        ' reload.
        cboStore.SelectedIndex = -1
        mIsLoadStoreCb = True
        cboStore.SelectedIndex = 0
    End Sub


    Private Sub LoadcboObject()
        mIsEmployeeLoad = False
        Dim alEmp As New ArrayList
        alEmp = EmployeeBus.GetListArr

        Dim alResult As New ArrayList
        Dim cia As ObjectForComboBox

        Dim myEmp As EmployeeEntity

        For Each myEmp In alEmp
            cia = New ObjectForComboBox
            With cia
                .ValueMember = myEmp.ID
                ' Each item shows "ID, MEMO_SPLIT, Name" in both languages, with the ID as its
                ' value.
                .TextVN = myEmp.ID & MEMO_SPLIT & myEmp.Name
                .TextEN = myEmp.ID & MEMO_SPLIT & myEmp.Name
            End With
            alResult.Add(cia)
        Next

        cia = New ObjectForComboBox
        cia.ValueMember = String.Empty
        cia.TextVN = String.Empty
        cia.TextEN = String.Empty
        ' The blank first entry means no employee filter.
        alResult.Insert(0, cia)

        Dim ojcbo As ComboBox = cboObject
        SMmodule.mLoadComboBox(ojcbo, alResult, VALUE_MEMBER, MEMO_TEXT, CTLTEXT)
        cboObject = ojcbo
        ' The flag is still False here, so setobject is cleared explicitly to match the empty selection.
        cboObject.SelectedIndex = -1
        setobject = String.Empty

        ' Set last so later user selections update setobject.
        mIsEmployeeLoad = True
    End Sub

    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If mIsLoadStoreCb Then LoadcboObject()     'load Employee When Store Change
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        If mIsEmployeeLoad Then
            ' Picking the blank entry yields an empty filter.
            setobject = cboObject.SelectedValue & String.Empty
        End If
    End Sub
#End Region

#Region " Execute Report "
    Private Sub ExecreportAdvanceDetailBook()
        Dim cr As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            ' The waiting form is shared and reused across runs.
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the slow report work starts.
            Application.DoEvents()

            Dim titleReport As String = GetReportTitleName()
            cr = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frm = New frmReportViewer

            '1. Add Relation table and other object such as Formulas and Parameters
            Dim dsRpt As New DataSet
            Dim reportFile As String = String.Empty

            ' Copies are added because a DataTable can belong to only one DataSet; company info
            ' goes first, then the report rows.
            dsRpt.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            dsRpt.Tables.Add(ReportBus.TableRpt_AdvanceDetailBook(datFromDate.Value, datToDate.Value, setobject).Copy)

            reportFile = "Rpt_AdvanceDetailBook.rpt"

            '2. load from file and add datasource
            cr.Load(SMmodule.mStrReportFolder & "\" & reportFile)

            cr.SetDataSource(dsRpt)

            frm.CrystalReportViewer1.ReportSource = cr
            SMmodule.mShowReportViewer(cr, titleReport, frm)
        Catch ex As Exception
            ' Cleanup happens only on failure; on success both objects are left open for the
            ' viewer.
            If frm IsNot Nothing Then frm.Dispose()
            If cr IsNot Nothing Then cr.Close() : cr.Dispose()
            SMmodule.mShowException(ex)
        Finally
            ' Hidden rather than disposed, so the next run shows the same instance.
            If SMmodule.mFrmWaiting IsNot Nothing Then
                SMmodule.mFrmWaiting.Hide()
            End If
        End Try
    End Sub

#End Region
End Class
