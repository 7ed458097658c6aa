' Lets the user pick a date range and an output target, then builds and shows an income voucher
' summary report. Both dates are kept in shared module fields: they are saved when the form closes
' and restored when it loads. Printing gathers a company info table and a summary table into one
' DataSet, loads the report file from the report folder and binds it. It then hands the report to
' the shared viewer routine with the output keyword from GetReportName. A shared waiting form
' stays visible while this work runs.
Imports System.Data.SqlClient
Imports BussinessTier
Imports DataAccessTier.ConnectDB
Imports EntityTier
Imports SMmodule.SMmodule

Imports VELRIVIA.Protect
Imports SMcommon

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmIncomeVoucherSummary

    Private retCustomerID As String
    ''' <summary>
    ''' Empty unless the second constructor is used; it is passed to mSetRightForm on load.
    ''' </summary>
    Private _menuItemID As String = String.Empty

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        Me._menuItemID = _menuItemID
    End Sub
#End Region

    ''' <summary>
    ''' Storing the dates here lets frm_Load bring the same range back the next time the form opens.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, Me._menuItemID)
        mFillTitleControl(Me, mStrLang)

        ' fill values
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnPrint.Click
        btnPrint_Click()

    End Sub

    Private Sub radCustomerChoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radSome.Click
        Dim mCustomerChoice As New frmCustomerChoice("VIE")
        mShowFromDialog(mCustomerChoice)
        retCustomerID = mCustomerChoice.retCustomerID
    End Sub

#Region "Methods"

#Region "btnPrint_Click"
    Private Sub btnPrint_Click()
        Dim mReportDocument As ReportDocument = Nothing
        Dim mFrmReportViewer As frmReportViewer = Nothing
        Try
            ' show waiting form
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()

            End If

            ' Lets the waiting form paint before the thread blocks on queries and report loading.
            Application.DoEvents()

            Dim mStrReportName As String = GetReportName()


            mReportDocument = New ReportDocument
            mFrmReportViewer = New frmReportViewer
            Dim mDataSet As DataSet
            Dim mReportFileName As String = String.Empty

            ' report document load
            mDataSet = New DataSet

            ' TableRpt_CompanyInfo
            mDataSet.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)

            ' Tables
            '' -------- INCOME VOUCHER SUMMARY
            If radByCustomer.Checked Then
                ' Copy is used because a DataTable can belong to only one DataSet. Both branches
                ' currently add the same table and use the same report file.
                mDataSet.Tables.Add(ReportBus.TableRpt_IncomeVoucherSummary(datFromDate.Value, _
                                                                datToDate.Value).Copy)
                mReportFileName = "rptIncomeVoucherSummary.rpt"
            Else
                mDataSet.Tables.Add(ReportBus.TableRpt_IncomeVoucherSummary(datFromDate.Value, datToDate.Value).Copy)
                mReportFileName = "rptIncomeVoucherSummary.rpt"
            End If

            ' Load data into report
            mReportDocument.Load(mStrReportFolder & "\" & mReportFileName)
            ' Binding happens after Load, so the DataSet's tables must match the tables the report
            ' file defines.
            mReportDocument.SetDataSource(mDataSet)

            ' connect ReportViewer to ReportDocument
            mFrmReportViewer.CrystalReportViewer1.ReportSource = mReportDocument

            ' set some paper options
            mShowReportViewer(mReportDocument, mStrReportName, mFrmReportViewer)
        Catch ex As Exception
            ' Cleanup happens only on failure; on success the document and viewer go to
            ' mShowReportViewer and are not closed here.
            If mFrmReportViewer IsNot Nothing Then
                mFrmReportViewer.Dispose()
            End If
            If mReportDocument IsNot Nothing Then
                mReportDocument.Close()
                mReportDocument.Dispose()
            End If
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try


    End Sub
#End Region


    ''' <summary>
    ''' Checks the output buttons in the order screen, printer, excel, word, pdf and returns the
    ''' first one checked, or an empty string if none is.
    ''' </summary>
    Private Function GetReportName() As String
        Dim result As String = String.Empty


        If radScreen.Checked Then
            result = "screen"

        ElseIf radPrinter.Checked Then
            result = "printer"

        ElseIf radExcel.Checked Then
            result = "excel"

        ElseIf radWord.Checked Then
            result = "word"

        ElseIf radAcrobat.Checked Then
            result = "pdf"

        End If


        Return result
    End Function

#End Region

End Class
