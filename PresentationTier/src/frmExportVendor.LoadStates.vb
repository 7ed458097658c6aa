' Partial code for the vendor export form: it prepares the form on load, switches fields and menu
' items between locked and editable states, and fills the vendor picker and the monthly list.
' Loading sets the store label and sign prefix from the current store, fills the vendor picker,
' and defaults the date to the first of the month. SetControlState applies its per-action settings
' first and then lets later checks override them: history viewing, a closed book period for
' selMonth/selYear, and the current user's hide-price flag. Module-level values such as mStoreID,
' mUserID, selMonth and selYear are read throughout.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Partial Public Class frmExportVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-style control fields declared WithEvents, so Handles clauses elsewhere in the
    ''' partial class can bind to their events.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lbVendorID As System.Windows.Forms.Label
    Friend WithEvents lbDate As System.Windows.Forms.Label
    Friend WithEvents lbDescription As System.Windows.Forms.Label
    Friend WithEvents lbTo As System.Windows.Forms.Label
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueAddedTaxPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Discount As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Numeric grid columns from UserCtr, used for quantity, price, amount and tax cells of the
    ''' detail grid.
    ''' </summary>
    Friend WithEvents txtQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents txtUnitPricePurchase As UserCtr.NumberCol_Price
    Friend WithEvents txtAmount As UserCtr.NumberCol_Amount
    Friend WithEvents stt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtValueAddedTax As UserCtr.NumberCol_Quantity
    Friend WithEvents DiscountPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Private Sub frmExportVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)

        ' The store label and sign are set only when a store is selected; otherwise strSign keeps
        ' whatever value it already had.
        If mStoreID <> String.Empty Then
            lbTo.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty turns a Nothing Value into "", so the comparison to "1" does
            ' not fail on a missing setting; only "1" makes the store's Sign the prefix, and
            ' anything else clears it.
            If ConfigBus.GetItemByKey("Sign_Store_Off").Value + String.Empty = "1" Then
                strSign = StoreBus.GetItemByKey(mStoreID).Sign + String.Empty
            Else
                strSign = String.Empty
            End If
        End If

        LoadVendorList()

        ' Any day of the current month becomes day 1 of that month at midnight, so the date picker
        ' starts on the month's first day.
        dtpDate.Value = New DateTime(Now.Year, Now.Month, 1)


        ' The menu is hidden and made fully transparent before it is attached as the form's
        ' context menu, and then addItems fills it from the two data collections.
        cmsMain.Visible = False
        Me.ContextMenuStrip = cmsMain
        cmsMain.Opacity = 0
        addItems(DataCollection, DataCollectionByName)

    End Sub

    ''' <summary>
    ''' Action matching ignores case because of ToUpper, so "copy" and "COPY" behave alike; an
    ''' unrecognised action skips every Case but still runs the editState, history, closed-period
    ''' and hide-price steps below.
    ''' </summary>
    Private Sub SetControlState(ByVal action As String)
        Select Case action.ToUpper
            ' Locks every header field and the detail grid, greys them with mColorDisable, enables
            ' every menu item, and then refills prices through FillAllPrice.
            Case "DELETE"
                txtID.ReadOnly = True
                txtCode.ReadOnly = True
                txtName.ReadOnly = True
                txtStore.ReadOnly = True
                txtAddress.ReadOnly = True
                txtVendorID.ReadOnly = True
                dtpInvoiceDate.Enabled = False
                txtDescription.ReadOnly = True
                txtNote.ReadOnly = True
                With dgvDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                txtID.BackColor = mColorDisable
                txtCode.BackColor = mColorDisable
                txtName.BackColor = mColorDisable
                txtStore.BackColor = mColorDisable
                txtVendorID.BackColor = mColorDisable
                txtAddress.BackColor = mColorDisable
                txtDescription.BackColor = mColorDisable
                dtpInvoiceDate.BackColor = mColorDisable
                txtNote.BackColor = mColorDisable
                Me.tsmNew.Enabled = True
                Me.RefreshToolStripMenuItem.Enabled = True
                Me.tsmPrint.Enabled = True
                Me.tsmClose.Enabled = True
                Me.tsmEdit.Enabled = True
                Me.tsmCopy.Enabled = True
                Me.tsmDelete.Enabled = True
                Me.tsmHistory.Enabled = True
                Me.tsmExportExcel.Enabled = True
                Me.FillAllPrice()
            ' Opens the header for editing except txtStore, which stays locked and grey, and
            ' disables New, Refresh, Edit, Copy, Delete, History and Excel export while Print and
            ' Close stay on.
            Case "COPY"
                txtID.ReadOnly = False
                txtCode.ReadOnly = False
                txtName.ReadOnly = False
                txtStore.ReadOnly = True
                txtVendorID.ReadOnly = False
                txtAddress.ReadOnly = False
                txtDescription.ReadOnly = False
                txtNote.ReadOnly = False
                dtpInvoiceDate.Enabled = True
                txtID.BackColor = mColorEnable
                txtCode.BackColor = mColorEnable
                txtName.BackColor = mColorEnable
                txtStore.BackColor = mColorDisable
                txtVendorID.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable
                dtpInvoiceDate.BackColor = mColorEnable
                Me.tsmNew.Enabled = False
                Me.RefreshToolStripMenuItem.Enabled = False
                Me.tsmPrint.Enabled = True
                Me.tsmClose.Enabled = True
                Me.tsmEdit.Enabled = False
                Me.tsmCopy.Enabled = False
                Me.tsmDelete.Enabled = False
                Me.tsmHistory.Enabled = False
                Me.tsmExportExcel.Enabled = False
            ' Same menu settings as COPY, but txtStore is editable too.
            Case "ADD"

                txtID.ReadOnly = False
                txtCode.ReadOnly = False
                txtName.ReadOnly = False
                txtStore.ReadOnly = False
                txtVendorID.ReadOnly = False
                txtAddress.ReadOnly = False
                txtDescription.ReadOnly = False
                txtNote.ReadOnly = False
                dtpInvoiceDate.Enabled = True
                txtID.BackColor = mColorEnable
                txtCode.BackColor = mColorEnable
                txtName.BackColor = mColorEnable
                txtStore.BackColor = mColorEnable
                txtVendorID.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable
                dtpInvoiceDate.BackColor = mColorEnable
                Me.tsmNew.Enabled = False
                Me.RefreshToolStripMenuItem.Enabled = False
                Me.tsmPrint.Enabled = True
                Me.tsmClose.Enabled = True
                Me.tsmEdit.Enabled = False
                Me.tsmCopy.Enabled = False
                Me.tsmDelete.Enabled = False
                Me.tsmHistory.Enabled = False
                Me.tsmExportExcel.Enabled = False
        End Select
        ' The button container follows editState, not the action argument, so editState must
        ' already be set before this method is called.
        mSetButtonContainerEnableChanged(btnContainer, editState)

 
        ' Runs after the Select, so when strHistory is set it overrides the action's settings and
        ' leaves only Close enabled.
        If strHistory <> String.Empty Then
            tsmNew.Enabled = False
            RefreshToolStripMenuItem.Enabled = False
            tsmPrint.Enabled = False
            tsmClose.Enabled = True
            tsmEdit.Enabled = False
            tsmCopy.Enabled = False
            tsmDelete.Enabled = False
            tsmHistory.Enabled = False
            tsmExportExcel.Enabled = False
        End If

        ' AndAlso short-circuits, so Status is read only when a close-book record exists for the
        ' selected month and year; a closed period turns off New, Refresh, Print and Copy on top
        ' of the earlier settings.
        If CloseBookBus.GetItemByKey(selMonth, selYear) IsNot Nothing AndAlso CloseBookBus.GetItemByKey(selMonth, selYear).Status Then

            tsmNew.Enabled = False
            RefreshToolStripMenuItem.Enabled = False
            tsmPrint.Enabled = False
            tsmCopy.Enabled = False
        End If

        Dim us As UserEntity
        us = UserBus.GetItemByKey(mUserID)

        If us IsNot Nothing Then
            ' CBool converts the user's isHidePrice value; when it is true, the UnitPricePurchase
            ' and Amount grid columns are hidden, and nothing happens when the user record is not
            ' found.
            If CBool(us.isHidePrice) Then
                Me.dgvDetail.Columns("UnitPricePurchase").Visible = False
                Me.dgvDetail.Columns("Amount").Visible = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Gets the export list for selMonth and selYear, filtered by mUserID. On any exception it
    ''' shows the error and returns an empty list, so callers always get a list object and never
    ''' Nothing.
    ''' </summary>
    Private Function GetListByMonthYear() As Collections.ArrayList
        Try
            Dim objRes As Collections.ArrayList = ExportVendorBus.ListBy_Month_Year(selMonth, selYear, mUserID)
            Return objRes

        Catch ex As Exception
            mShowException(ex)
            Return New Collections.ArrayList
        End Try

    End Function

    ''' <summary>
    ''' Fills txtVendorID's choice list with one ObjectForListBox per vendor that the current user
    ''' can access. Each vendor's ID is the key, and its display text is the ID, then strSeparator,
    ''' then the Name. For example, ID "V01" and name "North" show as "V01" followed by the
    ''' separator and "North". If loading fails, the error is shown and the previous source is left
    ''' in place.
    ''' </summary>
    Private Sub LoadVendorList()
        Try
            Dim AllItems As Collections.ArrayList = VendorBus.GetListArrByUserID(mUserID)

            Dim supplers As New Collections.ArrayList
            Dim Ojt As Collections.ArrayList = New Collections.ArrayList
            For Each item As VendorEntity In AllItems
                Dim obj As New UserCtr.ObjectForListBox(item.ID, item.ID + strSeparator + item.Name)

                Ojt.Add(obj)
            Next
            txtVendorID.SetArrSoucre = Ojt

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub RefreshForm()
       
    End Sub

End Class
