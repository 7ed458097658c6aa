' Builds and shows an advance summary Crystal report for a date range and an optional employee,
' chosen through a store combo, an employee combo or a choice dialog. On load it applies rights
' and titles, restores the last report dates from shared module fields, and fills the store and
' employee lists. On closing it writes the dates back to those fields. mEmployee carries the
' chosen employee ID to the report query, and two flags keep the combo handlers idle while their
' lists are rebound.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmAdvanceSummaryBook
    ''' <summary>
    ''' Employee ID passed to the report query; it stays Nothing until a combo selection, the choice
    ''' dialog or a store change sets it.
    ''' </summary>
    Dim mEmployee As String
    Dim mMenuItemId As String = String.Empty
    ''' <summary>
    ''' While a flag is False, the matching SelectedIndexChanged handler ignores events raised
    ''' during rebinding.
    ''' </summary>
    Dim mEnableEmployee As Boolean = False
    Dim mEnableStore As Boolean = False
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The menu item ID is used by mSetRightForm in Load; the parameterless constructor leaves it
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mMenuItemId = _menuItemID
    End Sub

    ''' <summary>
    ''' Saving the dates to the shared fields lets Load start the next opening of this form with the
    ''' same range.
    ''' </summary>
    Private Sub frmAdvanceSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmAdvanceSummaryBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mMenuItemId)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
        ' When stores exist, moving the store index to 0 already fills the employees through the
        ' store handler, so the next line fills them a second time.
        Call mFillData()
        Call mFillEmployee()
    End Sub

  
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call mPrintReport()
    End Sub


    Private Sub btnSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)



    End Sub
    ''' <summary>
    ''' Shows the waiting form, then fills a DataSet with company info and advance summary tables
    ''' for the dates and mEmployee. It loads the .rpt file from the report folder, binds the data
    ''' and hands the report to mShowReportViewer. Finally hides the waiting form on both success
    ''' and failure.
    ''' </summary>
    Private Sub mPrintReport()
        Dim crpt As ReportDocument = Nothing
        Try

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the query blocks the UI thread.
            Application.DoEvents()

            crpt = New ReportDocument
            Dim frmReportViewer As New frmReportViewer
            Dim DS As New DataSet
            Dim vStr As String = String.Empty
            Dim vReportName As String = mRetReportViewerTitle()

            ' Copy gives tables that belong to no other DataSet, which Tables.Add requires.
            DS.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy())

            DS.Tables.Add((ReportBus.TableRpt_AdvanceSummaryBook(datFromDate.Value, datToDate.Value, mEmployee)).Copy())

            vStr = "rptAdvanceSummaryBook.rpt"
            crpt.Load(mStrReportFolder & "\" & vStr)
            crpt.SetDataSource(DS)
            frmReportViewer.CrystalReportViewer1.ReportSource = crpt
            mShowReportViewer(crpt, vReportName, frmReportViewer)

        Catch ex As Exception
            ' The report is closed only on failure; on success it stays open for the viewer.
            If Not crpt Is Nothing Then
                crpt.Close()
                crpt.Dispose()
            End If
            Call mShowException(ex)
            Exit Sub
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Maps the checked output radio button to the mode string; if none is checked, it returns an
    ''' empty string.
    ''' </summary>
    Private Function mRetReportViewerTitle() As String
        Dim vReportViewName As String = String.Empty

        If radScreen.Checked = True Then
            vReportViewName = "Preview"
        ElseIf radPrinter.Checked = True Then
            vReportViewName = "Printer"
        ElseIf radExcel.Checked = True Then
            vReportViewName = "Excel"
        ElseIf radWord.Checked = True Then
            vReportViewName = "Word"
        ElseIf radAcrobat.Checked = True Then
            vReportViewName = "Acrobat"
        End If
        Return vReportViewName
    End Function

    Private Sub mFillData()
        mEnableStore = False
        Dim vArrList As ArrayList
        vArrList = StoreBus.GetListArr()
        ' With no stores, mEnableStore stays False, so the store handler never acts.
        If vArrList.Count = 0 Then Exit Sub
        cboStore.DataSource = vArrList
        cboStore.DisplayMember = "TextVN"
        cboStore.ValueMember = "ID"
        ' The index is cleared while the flag is False, and the flag is raised before the first
        ' store is selected, so that selection runs the handler.
        cboStore.SelectedIndex = -1
        mEnableStore = True
        cboStore.SelectedIndex = 0
    End Sub
    Private Sub mFillEmployee()
        mEnableEmployee = False
        Dim vArrEmployee As New ArrayList
        vArrEmployee = EmployeeBus.GetListArr()
        Dim arrTemp As New ArrayList
        Dim objTemp As ObjectForComboBox
        Dim objEmployee As EmployeeEntity
        For Each objEmployee In vArrEmployee
            objTemp = New ObjectForComboBox
            With objTemp
                .ValueMember = objEmployee.ID
                .TextVN = objEmployee.ID & " - " & objEmployee.Name
                .TextEN = objEmployee.ID & " - " & objEmployee.Name
            End With
            arrTemp.Add(objTemp)
        Next
        ' A blank entry at position 0 lets the combo mean no employee; picking it sets mEmployee
        ' to an empty string.
        objTemp = New ObjectForComboBox
        With objTemp
            .ValueMember = String.Empty
            .TextVN = String.Empty
            .TextEN = String.Empty
        End With
        arrTemp.Insert(0, objTemp)
        mLoadComboBox(cboObject, arrTemp, "ValueMember", "TextVN", "TextEN")
        ' Set while the flag is still False, so no employee is selected and mEmployee is left
        ' untouched.
        cboObject.SelectedIndex = -1
        mEnableEmployee = True
    End Sub


    ''' <summary>
    ''' Passes the current store value, with &amp; "" turning Nothing into an empty string. The
    ''' dialog's retEmployeeID then overwrites mEmployee, whatever the combo shows.
    ''' </summary>
    Private Sub btnSome_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSome.Click
        Dim vShowCustomer As New frmEmployeeChoice("VN", cboStore.SelectedValue & "")
        mShowFromDialog(vShowCustomer)
        mEmployee = vShowCustomer.retEmployeeID
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        If mEnableEmployee Then
            mEmployee = cboObject.SelectedValue & ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilding the list and clearing mEmployee keeps an employee from the previous store out of
    ''' the report.
    ''' </summary>
    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If mEnableStore Then
            Call mFillEmployee()
            mEmployee = String.Empty
        End If
    End Sub

   
End Class
