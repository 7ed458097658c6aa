' Runs the form's load-time setup: applies rights and titles, fills data and columns with the
' shared session ID, selects the first list item, then attaches a hidden, fully transparent
' context menu to the form.
Imports BussinessTier.clsPurchaseReceipt
Imports SMmodule.SMmodule
Imports System.Globalization.CultureInfo
Imports Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to both mFillData and InitColumnTitle, so both calls use the same value.
    ''' </summary>
    Private SessionID As String

#Region "Event of Form"

    Private Sub frmProductList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, itemID)
        Call mFillTitleControl(Me, mStrLang)
        Call mThietLapKhoaBaoMat()
        Call mFillData(SessionID)
        Call InitColumnTitle(SessionID)
        Call SetStatusByLang()
        Call InitPrivateGird()
        Call InitEventDGrid()
        ' Guard needed: Items(0) would throw on an empty list.
        If lsvProductList.Items.Count > 0 Then
            lsvProductList.Focus()
            lsvProductList.Items(0).Focused = True
            lsvProductList.Items(0).Selected = True
        End If
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
#End Region

End Class
