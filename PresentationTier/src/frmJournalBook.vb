' Lets the user pick a store and a date range and produces a journal book report through Crystal
' Reports. On load the form and its menu item ID go to module routines, the store combo is filled
' with the current user's stores, and both dates are set to today. Printing shows the shared
' waiting form and updates closing balances for the to-date's month. It then builds a dataset of
' company info and journal rows, loads the report file from the report folder and hands it to a
' viewer form. The viewer's title comes from the chosen output option, and the waiting form is
' hidden whether or not printing succeeds.
Imports BussinessTier.ReportBus
Imports SMmodule
Imports BussinessTier
Public Class frmJournalBook
    Private mstrContent As String
    Private mstrMenuItemID As String = String.Empty

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The ID is kept for the load handler; the parameterless constructor leaves it empty.
        mstrMenuItemID = _menuItemID
    End Sub

    Private Sub frmJournalBook_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub frmJournalBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mstrMenuItemID)
        mFillTitleControl(Me, mStrLang)
        FillStoreCombo()
        ' Both dates default to today, so an unchanged form reports a single day.
        datFromDate.Value = Now.Date
        datToDate.Value = Now.Date
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintOut()
    End Sub
    Private Sub PrintOut()
        Dim myData As DataSet
        Dim myTitle As String, myReport As String
        Dim myRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim myfrm As frmReportViewer = Nothing
        Try
            ' The waiting form is module state, created once and then reused, and DoEvents lets it
            ' paint before the blocking work starts.
            If mFrmWaiting Is Nothing = True Then
                mFrmWaiting = New frmWaiting : mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            ' Only the to-date's month and year are passed, so a 15 March to-date gives month 3.
            GlobalBus.UpdateCloseBalance(datToDate.Value.Month, datToDate.Value.Year)
            myTitle = Me.ReportTitle()
            myRpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            myfrm = New frmReportViewer
            myData = New DataSet
            myReport = String.Empty
            myData.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ' Appending String.Empty turns a Nothing SelectedValue, as with an empty store list,
            ' into an empty string.
            myData.Tables.Add(TableRpt_JournalBook(datFromDate.Value, datToDate.Value, cboStore.SelectedValue & String.Empty).Copy)
            myReport = "JournalBook.rpt"
            With myRpt
                .Load(mStrReportFolder & "\" & myReport)
                .SetDataSource(myData)
            End With
            myfrm.CrystalReportViewer1.ReportSource = myRpt
            mShowReportViewer(myRpt, myTitle, myfrm)
        Catch ex As Exception
            ' On failure the viewer and report built so far are released here; on success they
            ' pass to mShowReportViewer instead.
            If myfrm IsNot Nothing Then
                myfrm.Dispose()
            End If
            If myRpt IsNot Nothing Then
                myRpt.Close()
                myRpt.Dispose()
            End If
            mShowException(ex)
        Finally
            If mFrmWaiting Is Nothing = False Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Gives the keyword for the checked output option, or an empty string when none is checked.
    ''' </summary>
    Private Function ReportTitle() As String
        Dim myTitle As String = String.Empty
        If radScreen.Checked = True Then
            myTitle = "screen"
        ElseIf radPrinter.Checked = True Then
            myTitle = "printer"
        ElseIf radExcel.Checked = True Then
            myTitle = "excel"
        ElseIf radWord.Checked = True Then
            myTitle = "word"
        ElseIf radAcrobat.Checked = True Then
            myTitle = "pdf"
        End If
        Return myTitle
    End Function

    Private Sub FillStoreCombo()
        Dim myList As ArrayList
        myList = StoreBus.ListByUserID(mUserID)
        ' With no stores the combo stays unbound, so SelectedValue remains Nothing.
        If myList.Count = 0 Then Exit Sub
        With cboStore
            .DataSource = myList
            .DisplayMember = "Name"
            .ValueMember = "ID"
            ' Going to -1 before 0 makes the first store the selection through a change from no
            ' selection.
            .SelectedIndex = -1
            .SelectedIndex = 0
        End With
    End Sub

End Class
