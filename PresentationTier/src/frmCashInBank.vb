' Collects a date range, a store and a bank, then builds a cash-in-bank Crystal report and shows
' it in the chosen output mode. The bank id used by the report sits in mRetbankid, which three
' paths can set: the bank combo, the bank choice dialog, and a store change, which clears it. The
' last one to run wins. The flags mblnStores and mblnCboObject stay False while their combos are
' loading, so the selection handlers ignore those changes. The dates are kept in module-level
' fields between openings of the form.
#Region "Class information"
#End Region

#Region "Imports"
Imports System.Data.SqlClient
Imports System.Data
Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
#End Region

Public Class frmCashInBank
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' Used when the form is opened from a menu; the id is applied in Load.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        Me.InitializeComponent()
        mMenuItemID = _menuItemID
    End Sub

#Region "private variables"
    ''' <summary>
    ''' The bank id sent to the report query; it stays Nothing until some selection path assigns it.
    ''' </summary>
    Private mRetbankid As String
    Private mMenuItemID As String = String.Empty
    Private mblnCboObject As Boolean = False
    Private mblnStores As Boolean = False
#End Region

#Region "private methods"

    
#End Region

#Region "Events"
    '----------------------------------------------------------------------------------------------------
    ' Event: frm .. Closing
    '----------------------------------------------------------------------------------------------------
    Private Sub frmCashInBank_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving the dates here lets the next opening restore them in Load.
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub
    '----------------------------------------------------------------------------------------------------
    ' Event: frm .. Loading
    '----------------------------------------------------------------------------------------------------
    Private Sub frmCashInBank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set style cho form
        mSetRightForm(Me, mMenuItemID)
        'Set ngon ngu cho form
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
        ' When stores exist, selecting the first store fires the store handler, which loads the
        ' bank combo, so the next line loads it a second time.
        FillDataIntoStoreCombo()
        FillDataIntoObjectCombo()
    End Sub
    '----------------------------------------------------------------------------------------------------
    ' Event: btn ..Click
    '----------------------------------------------------------------------------------------------------
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
        Return
    End Sub
    Private Sub cboBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Method Listing"

    Private Sub PrintReport()
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the slow report work blocks the UI thread.
            Application.DoEvents()

            Dim _strFormulaGrouping As String = Me.GetStrGrouping()
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frm = New frmReportViewer
            Dim ds As New DataSet
            Dim strReportFile As String = String.Empty
            ' Copy gives a table with no owning DataSet, so Add cannot fail because the source
            ' table already belongs to another DataSet.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ds.Tables.Add(BussinessTier.ReportBus.TableRpt_CashInBank(datFromDate.Value, datToDate.Value, mRetbankid).Copy)
            strReportFile = "CashInBank.rpt"
            rpt.Load(mStrReportFolder & "\" & strReportFile)
            rpt.SetDataSource(ds)
            frm.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, _strFormulaGrouping, frm)
        Catch ex As Exception
            ' On failure, the half-built viewer and report are released before the error is shown.
            If frm IsNot Nothing Then frm.Dispose()
            ' In a single-line If, both colon-separated statements run only when rpt is not
            ' Nothing.
            If rpt IsNot Nothing Then rpt.Close() : rpt.Dispose()
            mShowException(ex)
        Finally
            ' Runs on success and on failure; the waiting form is hidden, not disposed, so
            ' PrintReport can reuse it.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    Private Function GetStrGrouping() As String
        Dim _StrFormulaGrouping As String = String.Empty
        ' The result is the output mode passed to mShowReportViewer; if no option is checked, it
        ' is an empty string.
        If radScreen.Checked = True Then
            _StrFormulaGrouping = "Screen"
        ElseIf radPrinter.Checked = True Then
            _StrFormulaGrouping = "Printer"
        ElseIf radExcel.Checked = True Then
            _StrFormulaGrouping = "Excel"
        ElseIf radWord.Checked = True Then
            _StrFormulaGrouping = "Word"
        ElseIf radAcrobat.Checked = True Then
            _StrFormulaGrouping = "Acrobat"
        End If
        Return _StrFormulaGrouping

    End Function
    Private Sub FillDataIntoStoreCombo()
        mblnStores = False
        Dim _listPro As ArrayList = StoreBus.GetListArr()
        ' With no stores, the combo stays unbound and mblnStores stays False, so store changes
        ' never reload the bank list.
        If _listPro.Count = 0 Then Return

        cboStore.DataSource = _listPro
        cboStore.DisplayMember = "Id"
        cboStore.ValueMember = "ID"
        ' Going to -1 first and then to 0 after the flag is set guarantees one handled change
        ' event, which loads the banks and clears the bank id.
        cboStore.SelectedIndex = -1
        mblnStores = True
        cboStore.SelectedIndex = 0
    End Sub

    Private Sub FillDataIntoObjectCombo()
        mblnCboObject = False
        Dim _listPro As New ArrayList
        _listPro = BankBus.GetListArr
        ' Them phan rong vao danh sach ListBox

        Dim _listPro1 As New ArrayList
        ' Each bank becomes an item whose value is its id and whose text is "id - name" in both
        ' languages.
        For Each _bankEntity As BankEntity In _listPro
            Dim _objForCombo As New ObjectForComboBox
            With _objForCombo
                .ValueMember = _bankEntity.Id
                .TextVN = _bankEntity.Id & " - " & _bankEntity.Name
                .TextEN = _bankEntity.Id & " - " & _bankEntity.Name
            End With
            _listPro1.Add(_objForCombo)
        Next
        Dim _objCombo As New ObjectForComboBox
        With _objCombo
            .ValueMember = String.Empty
            .TextVN = String.Empty
            .TextEN = String.Empty
        End With
        ' The blank first item has an empty value, so choosing it sets mRetbankid to an empty
        ' string.
        _listPro1.Insert(0, _objCombo)

        mLoadComboBox(cboObject, _listPro1, "ValueMember", "TextVN", "TextEN")
        ' The flag is still False here, so clearing the selection does not change mRetbankid.
        cboObject.SelectedIndex = -1
        mblnCboObject = True
    End Sub
    Private Sub btnSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSome.Click
        ' Appending String.Empty turns a Nothing selected store into an empty string before it is
        ' passed to the dialog.
        Dim _frm As New frmBankChoice("", cboStore.SelectedValue & String.Empty)
        mShowFromDialog(_frm)
        ' The dialog's result replaces whatever bank the combo had set.
        mRetbankid = _frm.retBankID
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        If mblnCboObject = True Then
            mRetbankid = cboObject.SelectedValue & String.Empty
        End If
    End Sub

    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If mblnStores = True Then
            ' Reloading and then clearing the id keeps a bank chosen under the previous store from
            ' carrying over to the new one.
            FillDataIntoObjectCombo()
            mRetbankid = String.Empty
        End If
    End Sub
#End Region

End Class
