' Prepares the inner-export form when it loads and switches its controls between the COUNT, PRESS
' and NEW working states. The load handler translates the form and runs the control, event and
' grid setup routines. It then sets the transaction date to the first of the current month and
' resolves the destination store name and optional sign from mStoreID. SetEvents applies the
' state's read-only flags, colours and ribbon availability first. History mode, a closed
' accounting period and the user's hide-price flag can then narrow those settings further, so the
' order of those checks matters.
Imports SMmodule
Imports BussinessTier
Imports EntityTier

Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column fields are declared WithEvents, so Handles clauses in the form can bind to their
    ''' events; the UserCtr number columns sit among plain text and button columns.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumberCol_Quantity1 As UserCtr.NumberCol_Quantity
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents NumberCol_Price1 As UserCtr.NumberCol_Price
    Friend WithEvents NumberCol_Amount1 As UserCtr.NumberCol_Amount
    Friend WithEvents NumberCol_Quantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumberCol_Quantity3 As UserCtr.NumberCol_Quantity
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumberCol_Quantity4 As UserCtr.NumberCol_Quantity
    Friend WithEvents NumberCol_Price2 As UserCtr.NumberCol_Price
    Friend WithEvents NumberCol_Amount2 As UserCtr.NumberCol_Amount
    Friend WithEvents NumberCol_Quantity5 As UserCtr.NumberCol_Quantity
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Control Form Events"
    ''' <summary>
    ''' Setup runs in a fixed sequence: translation first, then event wiring, control initialisation
    ''' and grid event hookup, before any field values are filled in.
    ''' </summary>
    Private Sub frmInnerExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Translate Form
        mFillTitleControl(Me, mStrLang)
        LoadControlEventArgs()
        SetInitializeControl()
        EventDatagridview()

        ' Only month and year are taken from the current date, so a load on the 17th gives day 1
        ' of that same month and year. SetEvents later checks this date against the closed-period
        ' lookup.
        dtpTranDate.Value = New Date(Now.Year, Now.Month, 1)
        ' The store name and sign are filled only when a store key is set. The lookup is assumed
        ' to return a store, because reading .Name from Nothing would throw.
        If mStoreID <> String.Empty Then
            txtStoreIDTo.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Concatenating with String.Empty turns a Nothing value into "" before the comparison.
            ' Because & binds tighter than =, the concatenated string is what gets compared with
            ' "TRUE".
            If ConfigBus.GetItemByKey("SIGN_SHOW_ON_WAREHOUSE").Value & String.Empty = "TRUE" Then
                ' This appends to the existing strStoreTo rather than replacing it. Since + binds
                ' tighter than &, a space is joined to the sign first.
                strStoreTo += " " + StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                ' When the config flag is not "TRUE", any previous store text is cleared instead.
                strStoreTo = ("")
            End If
        End If
        ' The menu is attached as the form's context menu but kept hidden and fully transparent.
        mnuViewDetail.Visible = False
        Me.ContextMenuStrip = mnuViewDetail
        mnuViewDetail.Opacity = 0
        ' Runs last, after the store fields have been resolved.
        addItems(DataCollection, DataCollectionByName)
    End Sub

    ''' <summary>
    ''' The state match ignores case because of ToUpper. A Nothing state throws, and an unknown
    ''' state matches no Case, leaving controls as they were while the checks after the Select still
    ''' run.
    ''' </summary>
    Private Sub SetEvents(ByVal strState As String)
        Dim objUser As UserEntity
        Select Case strState.ToUpper()
            ' COUNT is a view-only state. Header fields and all detail grids are locked and
            ' greyed, adding and deleting rows is blocked, and the transaction date stays
            ' editable. The count, item, contract and delete ribbon actions are enabled, while
            ' Delete All is disabled.
            Case "COUNT"
                dgvDataDetailPackage.ReadOnly = True
                dgvDataDetailPackageUnChange.ReadOnly = True
                dgvDataDetailQuantity.ReadOnly = True
                dgvDataDetailWeight.ReadOnly = True
                dgvDataDetailSerial.ReadOnly = True
                dtpRefDate.ReadOnly = True
                txtRefNo.ReadOnly = True
                txtCustomer.ReadOnly = True
                txtRemark.ReadOnly = True
                txtCargoPrice.ReadOnly = True
                txtCargoPriceVND.ReadOnly = True
                txtDepartment.ReadOnly = True
                txtAccount.ReadOnly = True
                txtContactPerson.ReadOnly = True

                With dgvData
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                With dgvDataDetailContract
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                dtpTranDate.Enabled = True
                cboCurrency.Enabled = False
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                dgvDataDetailPackage.BackColor = mColorDisable
                dgvDataDetailPackageUnChange.BackColor = mColorDisable
                dgvDataDetailQuantity.BackColor = mColorDisable
                dgvDataDetailWeight.BackColor = mColorDisable
                dgvDataDetailSerial.BackColor = mColorDisable
                txtRefNo.BackColor = mColorDisable
                dtpRefDate.BackColor = mColorDisable
                txtRemark.BackColor = mColorDisable
                txtCustomer.BackColor = mColorDisable
                txtCargoPrice.BackColor = mColorDisable
                txtCargoPriceVND.BackColor = mColorDisable
                txtDepartment.BackColor = mColorDisable
                txtAccount.BackColor = mColorDisable
                txtContactPerson.BackColor = mColorDisable
                txtCargoPriceNote.ReadOnly = True
                txtCargoPriceNote.BackColor = mColorDisable
                txtPayMethod.ReadOnly = True
                txtPayMethod.BackColor = mColorDisable

                btnStoreName.Enabled = False
                ribbonItemCount.Enabled = True
                ribbonItemSeparateByItemDescription.Enabled = True
                ribbonItemReload.Enabled = True
                ribbonItemSearch.Enabled = True
                ribbonItemAddItem.Enabled = True
                ribbonItemDeleteItem.Enabled = True
                ribbonItemContract.Enabled = True
                ribbonItemAddContract.Enabled = True
                ribbonItemDeleteContract.Enabled = True
                ribbonItemDelete.Enabled = True
                ribbonItemDeleteAll.Enabled = False
                ' LockDetailGrids is called only in COUNT; PRESS and NEW have no matching unlock
                ' call.
                LockDetailGrids()
            ' PRESS and NEW apply identical settings. Header and package, quantity and weight
            ' grids become editable and the transaction date is locked. Delete All is the only
            ' delete action left enabled. dgvData, dgvDataDetailContract, dgvDataDetailSerial and
            ' txtDepartment are not touched here, so they keep whatever state an earlier call gave
            ' them.
            Case "PRESS"
                dgvDataDetailPackage.ReadOnly = False
                dgvDataDetailPackageUnChange.ReadOnly = False
                dgvDataDetailQuantity.ReadOnly = False
                dgvDataDetailWeight.ReadOnly = False
                txtRefNo.ReadOnly = False
                dtpRefDate.ReadOnly = False
                txtRemark.ReadOnly = False
                txtCustomer.ReadOnly = False
                txtCargoPrice.ReadOnly = False
                ' The VND price field and the pay-method field stay read-only and greyed in every
                ' state handled here.
                txtCargoPriceVND.ReadOnly = True
                txtAccount.ReadOnly = False
                txtContactPerson.ReadOnly = False
                dtpTranDate.Enabled = False
                cboCurrency.Enabled = True
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                dgvDataDetailPackage.BackColor = mColorEnable
                dgvDataDetailPackageUnChange.BackColor = mColorEnable
                dgvDataDetailQuantity.BackColor = mColorEnable
                dgvDataDetailWeight.BackColor = mColorEnable
                txtRefNo.BackColor = mColorEnable
                dtpRefDate.BackColor = mColorEnable
                txtRemark.BackColor = mColorEnable
                txtCustomer.BackColor = mColorEnable
                txtCargoPrice.BackColor = mColorEnable
                txtCargoPriceVND.BackColor = mColorDisable
                txtAccount.BackColor = mColorEnable
                txtContactPerson.BackColor = mColorEnable
                txtCargoPriceNote.ReadOnly = False
                txtCargoPriceNote.BackColor = mColorEnable
                txtPayMethod.ReadOnly = True
                txtPayMethod.BackColor = mColorDisable

                btnStoreName.Enabled = True
                ribbonItemCount.Enabled = False
                ribbonItemSeparateByItemDescription.Enabled = False
                ribbonItemReload.Enabled = True
                ribbonItemSearch.Enabled = True
                ribbonItemAddItem.Enabled = False
                ribbonItemDeleteItem.Enabled = False
                ribbonItemContract.Enabled = False
                ribbonItemAddContract.Enabled = False
                ribbonItemDeleteContract.Enabled = False
                ribbonItemDelete.Enabled = False
                ribbonItemDeleteAll.Enabled = True
            ' Same settings as PRESS, line for line.
            Case "NEW"
                dgvDataDetailPackage.ReadOnly = False
                dgvDataDetailPackageUnChange.ReadOnly = False
                dgvDataDetailQuantity.ReadOnly = False
                dgvDataDetailWeight.ReadOnly = False
                txtRefNo.ReadOnly = False
                dtpRefDate.ReadOnly = False
                txtRemark.ReadOnly = False
                txtCustomer.ReadOnly = False
                txtCargoPrice.ReadOnly = False
                txtCargoPriceVND.ReadOnly = True
                txtAccount.ReadOnly = False
                txtContactPerson.ReadOnly = False
                dtpTranDate.Enabled = False
                cboCurrency.Enabled = True
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                dgvDataDetailPackage.BackColor = mColorEnable
                dgvDataDetailPackageUnChange.BackColor = mColorEnable
                dgvDataDetailQuantity.BackColor = mColorEnable
                dgvDataDetailWeight.BackColor = mColorEnable
                txtRefNo.BackColor = mColorEnable
                dtpRefDate.BackColor = mColorEnable
                txtRemark.BackColor = mColorEnable
                txtCustomer.BackColor = mColorEnable
                txtCargoPrice.BackColor = mColorEnable
                txtCargoPriceVND.BackColor = mColorDisable
                txtAccount.BackColor = mColorEnable
                txtContactPerson.BackColor = mColorEnable
                txtCargoPriceNote.ReadOnly = False
                txtCargoPriceNote.BackColor = mColorEnable
                txtPayMethod.ReadOnly = True
                txtPayMethod.BackColor = mColorDisable

                btnStoreName.Enabled = True
                ribbonItemCount.Enabled = False
                ribbonItemSeparateByItemDescription.Enabled = False
                ribbonItemReload.Enabled = True
                ribbonItemSearch.Enabled = True
                ribbonItemAddItem.Enabled = False
                ribbonItemDeleteItem.Enabled = False
                ribbonItemContract.Enabled = False
                ribbonItemAddContract.Enabled = False
                ribbonItemDeleteContract.Enabled = False
                ribbonItemDelete.Enabled = False
                ribbonItemDeleteAll.Enabled = True
        End Select
        ' Panel buttons are set after the state-specific block, and the checks below can still
        ' override the ribbon items.
        mSetButtonContainerEnableChanged(Panel1, mSearchStatus)
        ' A non-empty history value overrides the state. Every listed ribbon action except Search
        ' is disabled and the date is locked. Delete All is not listed, so it keeps the value the
        ' state gave it.
        If strHistory <> String.Empty Then
            ribbonItemCount.Enabled = False
            ribbonItemSeparateByItemDescription.Enabled = False
            ribbonItemReload.Enabled = False
            ribbonItemSearch.Enabled = True
            ribbonItemAddItem.Enabled = False
            ribbonItemDeleteItem.Enabled = False
            ribbonItemContract.Enabled = False
            ribbonItemAddContract.Enabled = False
            ribbonItemDeleteContract.Enabled = False
            ribbonItemDelete.Enabled = False

            dtpTranDate.Enabled = False
        End If

        ' The closed-period check uses whatever date dtpTranDate currently holds. A record marked
        ' with a true Status for that month and year disables counting, separating, reload and
        ' contract actions. A missing record leaves everything as the earlier steps set it.
        If CloseBookBus.GetItemByKey(dtpTranDate.Value.Month, dtpTranDate.Value.Year) IsNot Nothing AndAlso CloseBookBus.GetItemByKey(dtpTranDate.Value.Month, dtpTranDate.Value.Year).Status Then
            ribbonItemCount.Enabled = False
            ribbonItemSeparateByItemDescription.Enabled = False
            ribbonItemReload.Enabled = False
            ribbonItemContract.Enabled = False
        End If

        ' When the current user is found and flagged to hide prices, the cost and unit-price
        ' columns of dgvData are hidden. Nothing here makes them visible again, so later calls
        ' leave them hidden.
        objUser = UserBus.GetItemByKey(mUserID)
        If objUser IsNot Nothing Then
            If objUser.isHidePrice Then
                dgvData.Columns(ConstTranferDetailPackage.Cost).Visible = False
                dgvData.Columns(ConstTranferDetailPackage.UnitPrice).Visible = False
            End If
        End If

    End Sub
#End Region

End Class
