' Adjusts the sale-return form to the current store, the chosen role and the accounting period,
' and fetches that period's sale returns. The load handler fills captions, the store name, the
' print sign and the currency, and sets the date picker. SetAccessRight first sets read-only
' state, colours and button availability by role. It then applies overrides that only ever disable
' buttons: for a non-empty history value and for a closed period. It also hides price columns for
' users flagged to hide prices. ListByMonthYear reads the same strYear and strMonth values that
' the closed-period check uses.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports Microsoft.Office.Interop
Imports PresentationTier.CrystalReport
Imports SMcommon.Constant
Imports SMcommon
Imports SMmodule


Partial Public Class frmSaleReturn
    Inherits Form

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class bind to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents mnuItem1 As ToolStripMenuItem
    Friend WithEvents mnuItem2 As ToolStripMenuItem
    Friend WithEvents mnuItem3 As ToolStripMenuItem
    Friend WithEvents mnuItem4 As ToolStripMenuItem
    Friend WithEvents mnuItem5 As ToolStripMenuItem
    Friend WithEvents mnuItem6 As ToolStripMenuItem
    Friend WithEvents mnuItem7 As ToolStripMenuItem
    Friend WithEvents mnuItem8 As ToolStripMenuItem
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents txtInfo3 As TextBox
    Friend WithEvents lblCaption1 As Label
    Friend WithEvents lblCaption2 As Label
    Friend WithEvents lblCaption3 As Label
    Friend WithEvents lblStoreName As Label
    Friend WithEvents lblCaption4 As Label
    Friend WithEvents radOption1 As RadioButton
    Friend WithEvents radOption2 As RadioButton
    Friend WithEvents colText1 As DataGridViewTextBoxColumn
    Friend WithEvents colText2 As DataGridViewTextBoxColumn
    Friend WithEvents colText3 As DataGridViewTextBoxColumn
    Friend WithEvents colText4 As DataGridViewTextBoxColumn
    Friend WithEvents colText5 As DataGridViewTextBoxColumn
    Friend WithEvents colQuantity1 As UserCtr.NumberCol_Quantity
    Friend WithEvents colPrice1 As UserCtr.NumberCol_Price
    Friend WithEvents colAmount1 As UserCtr.NumberCol_Amount
    Friend WithEvents colText6 As DataGridViewTextBoxColumn
    Friend WithEvents colText7 As DataGridViewTextBoxColumn
    Friend WithEvents colText8 As DataGridViewTextBoxColumn
    Friend WithEvents colText9 As DataGridViewTextBoxColumn
    Friend WithEvents colPrice2 As UserCtr.NumberCol_Price
    Friend WithEvents colAmount2 As UserCtr.NumberCol_Amount
    Friend WithEvents mnuItem9 As ToolStripMenuItem

#Region "Raise Event"

    '-form load
    Private Sub frmSaleReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passes the form and the language setting to a shared module routine before any
        ' store-specific values are filled in.
        SMmodule.mFillTitleControl(Me, mStrLang)
        '-store
        If mStoreID <> String.Empty Then
            lblStoreName.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Concatenating String.Empty turns a Nothing Value into an empty string, so the
            ' comparison is always between strings; any value other than C005_ON_VALUE clears
            ' mSign.
            If ConfigBus.GetItemByKey(C005_FIELD_PRINT_SIGN).Value & String.Empty = C005_ON_VALUE Then
                mSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                mSign = String.Empty
            End If
        End If
        scFillCurrency()
        ' Resets the picker to the first day of the current month, so day 17 of a month becomes
        ' day 1 of that same month.
        dtpDate.Value = New Date(Now.Year, Now.Month, 1)
        ' The strip stays attached to the form as its ContextMenuStrip, while Visible False and
        ' zero opacity keep it from being seen.
        cmsShortcut.Visible = False : ContextMenuStrip = cmsShortcut : cmsShortcut.Opacity = 0
        addItems(DataCollection, DataCollectionByName)
    End Sub

    '-function set access right of user on this form
    Private Sub SetAccessRight(ByVal sDesireRole As String)
        ' The role is upper-cased before matching, and a value that matches no case leaves the
        ' controls as they are; the history, closed-period and hide-price checks below still run.
        Select Case sDesireRole.ToUpper
            '-view
            Case SEVN_FUNC_VIEW
                ' View mode locks every input but enables all nine action buttons; the
                ' view-specific menu state comes from UpdateMenuForView.
                txtInfo1.ReadOnly = True
                txtInfo2.ReadOnly = True
                txtInfo3.ReadOnly = True
                txtInfo4.ReadOnly = True
                txtInfo5.ReadOnly = True
                txtInfo6.ReadOnly = True
                dgvDetail.ReadOnly = True : dgvDetail.AllowUserToAddRows = False : dgvDetail.AllowUserToDeleteRows = False
                ctlOption.Enabled = False
                txtInfo8.ReadOnly = True
                txtInfo9.ReadOnly = True

                txtInfo1.BackColor = mColorDisable
                txtInfo2.BackColor = mColorDisable
                txtInfo3.BackColor = mColorDisable
                txtInfo4.BackColor = mColorDisable
                txtInfo6.BackColor = mColorDisable
                txtInfo5.BackColor = mColorDisable
                ctlOption.BackColor = mColorDisable
                radOption2.Enabled = False
                radOption1.Enabled = False
                txtInfo8.BackColor = mColorDisable
                txtInfo9.BackColor = mColorDisable

                btnAction1.Enabled = True
                btnAction2.Enabled = True
                btnAction3.Enabled = True
                btnAction4.Enabled = True
                btnAction5.Enabled = True
                btnAction6.Enabled = True
                btnAction7.Enabled = True
                btnAction8.Enabled = True
                btnAction9.Enabled = True
                UpdateMenuForView()
                '-add 
            Case SEVN_FUNC_ADD
                txtInfo1.ReadOnly = False
                txtInfo2.ReadOnly = False
                txtInfo3.ReadOnly = False
                ' Add mode differs from edit mode only here: txtInfo4 stays read-only with the
                ' disabled colour.
                txtInfo4.ReadOnly = True
                txtInfo6.ReadOnly = False
                txtInfo5.ReadOnly = False
                ctlOption.Enabled = True
                txtInfo8.ReadOnly = False
                txtInfo9.ReadOnly = False

                txtInfo1.BackColor = mColorEnable
                txtInfo2.BackColor = mColorEnable
                txtInfo3.BackColor = mColorEnable
                txtInfo4.BackColor = mColorDisable
                txtInfo6.BackColor = mColorEnable
                txtInfo5.BackColor = mColorEnable
                ctlOption.BackColor = mColorEnable
                radOption2.Enabled = True
                radOption1.Enabled = True
                txtInfo8.BackColor = mColorEnable
                txtInfo9.BackColor = mColorEnable

                ' In both add and edit mode, btnAction3 and btnAction4 are the only buttons left
                ' enabled.
                btnAction1.Enabled = False
                btnAction2.Enabled = False
                btnAction3.Enabled = True
                btnAction4.Enabled = True
                btnAction5.Enabled = False
                btnAction6.Enabled = False
                btnAction7.Enabled = False
                btnAction8.Enabled = False
                btnAction9.Enabled = False
                '-edit, 
            Case SEVN_FUNC_EDIT
                txtInfo1.ReadOnly = False
                txtInfo2.ReadOnly = False
                txtInfo3.ReadOnly = False
                txtInfo4.ReadOnly = False
                txtInfo6.ReadOnly = False
                txtInfo5.ReadOnly = False
                ctlOption.Enabled = True
                txtInfo8.ReadOnly = False
                txtInfo9.ReadOnly = False

                txtInfo1.BackColor = mColorEnable
                txtInfo2.BackColor = mColorEnable
                txtInfo3.BackColor = mColorEnable
                txtInfo4.BackColor = mColorEnable
                txtInfo6.BackColor = mColorEnable
                txtInfo5.BackColor = mColorEnable
                ctlOption.BackColor = mColorEnable
                radOption2.Enabled = True
                radOption1.Enabled = True
                txtInfo8.BackColor = mColorEnable
                txtInfo9.BackColor = mColorEnable

                btnAction1.Enabled = False
                btnAction2.Enabled = False
                btnAction3.Enabled = True
                btnAction4.Enabled = True
                btnAction5.Enabled = False
                btnAction6.Enabled = False
                btnAction7.Enabled = False
                btnAction8.Enabled = False
                btnAction9.Enabled = False
        End Select

        ' Passes the button panel and OnButtonsEnabledChanged to a module routine once the
        ' role-based enabled states are in place.
        mSetButtonContainerEnableChanged(pnlButtons, AddressOf OnButtonsEnabledChanged)
        ' A non-empty strHistory overrides every role, leaving btnAction4 as the only enabled
        ' button.
        If strHistory <> String.Empty Then
            btnAction1.Enabled = False : btnAction2.Enabled = False : btnAction3.Enabled = False
            btnAction4.Enabled = True
            btnAction5.Enabled = False
            btnAction6.Enabled = False
            btnAction7.Enabled = False
            btnAction8.Enabled = False
            btnAction9.Enabled = False
        End If
        '-disable saving button if the period of time has closed.
        If CloseBookBus.GetItemByKey(strYear, strMonth) IsNot Nothing AndAlso CloseBookBus.GetItemByKey(strYear, strMonth).Status = True Then
            btnAction1.Enabled = False : btnAction2.Enabled = False : btnAction3.Enabled = False
            btnAction6.Enabled = False
        End If
        ' When the user lookup returns Nothing or the flag is false, the price and amount columns
        ' are left as they were. This code never makes them visible again.
        Dim user As UserEntity = UserBus.GetItemByKey(mUserID)
        If Not user Is Nothing AndAlso user.isHidePrice Then
            dgvDetail.Columns(C007_COLUMN_UNIT_PRICE).Visible = False
            dgvDetail.Columns(C007_COLUMN_AMOUNT).Visible = False
        End If
    End Sub

    '-list all data by month and year
    Private Function ListByMonthYear() As Collections.ArrayList
        ' On failure the exception is shown and an empty list is returned, so callers always
        ' receive a list rather than Nothing.
        Try
            Return SaleReturnBus.ListBy_Month_Year(strYear, strMonth, mUserID)
        Catch ex As Exception
            mShowException(ex)
            Return New Collections.ArrayList
        End Try
    End Function

#End Region

End Class
