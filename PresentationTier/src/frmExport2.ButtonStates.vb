' Switches the export form between display, new, edit and cancel modes by setting each field's
' read-only flag and back colour, the grid's edit rights and which buttons are enabled. After the
' mode branch, later checks override parts of that result: the container helper, the user's edit
' permission, history viewing (strHistory), a closed accounting period taken from dtpAskDate, and
' the user's hide-price flag. Two loaders fill the customer and staff ID boxes with "ID +
' mSeparate + Name" entries, and GetArrayForDropBox wraps the export record strIDMaster in a list
' of zero or one item.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports System.Data.SqlClient
Imports SMmodule.SMmodule
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmExport2
    Inherits Form

    ''' <summary>
    ''' Text placed between ID and name in the entries built by LoadCus and LoadStaff; if it is
    ''' Nothing, VB's &amp; treats it as empty and the ID runs straight into the name.
    ''' </summary>
    Private mSeparate As String
    ''' <summary>
    ''' Passed with pnlButtonContainer to mSetButtonContainerEnableChanged after every mode switch.
    ''' </summary>
    Private mFunctionType As String
    ''' <summary>
    ''' Steps run in a fixed order and later ones win: mode branch, container helper, Button1
    ''' permission, history lock, closed-period lock, then price hiding. A STATE matching no Case
    ''' skips the branch but still runs every later step; a Nothing STATE throws on ToUpper.
    ''' </summary>
    Private Sub SetButtonState(ByVal STATE As String)
        Dim mColumn As DataGridViewColumn
        ' Both sides are upper-cased, so the match ignores case and "edit" selects the STATE_EDIT
        ' branch whatever casing the constant has.
        Select Case STATE.ToUpper
            Case STATE_DISPLAY.ToUpper
                dtpDate.ReadOnly = True
                txtID.ReadOnly = True
                txtExplain.ReadOnly = True
                txtModelNo.ReadOnly = True
                txtLotNo.ReadOnly = True
                txtCusName.ReadOnly = True
                txtCusID.ReadOnly = True
                txtCusAdd.ReadOnly = True
                txtCusTel.ReadOnly = True
                txtStaffID.ReadOnly = True
                txtPlace.ReadOnly = True
                txtStaffName.ReadOnly = True
                txtUnitm.ReadOnly = True
                txtNote.ReadOnly = True
                ' Display locks the grid completely: no edits, no new rows, no deletions.
                With dtgData
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                ' dtpAskDate is enabled only in display and cancel modes; its month and year also
                ' drive the closed-period check near the end.
                dtpAskDate.Enabled = True
                btnSave.Enabled = False
                btnCancel.Enabled = False
                btnDelete.Enabled = False
                dtpDate.BackColor = mColorDisable
                txtID.BackColor = mColorDisable
                txtExplain.BackColor = mColorDisable
                txtModelNo.BackColor = mColorDisable
                txtLotNo.BackColor = mColorDisable
                txtCusID.BackColor = mColorDisable
                txtCusName.BackColor = mColorDisable
                txtCusTel.BackColor = mColorDisable
                txtCusAdd.BackColor = mColorDisable
                txtStaffID.BackColor = mColorDisable
                txtPlace.BackColor = mColorDisable
                txtStaffName.BackColor = mColorDisable
                txtUnitm.BackColor = mColorDisable
                txtNote.BackColor = mColorDisable

                'cbb
                txtNo.ReadOnly = True
                txtNo.BackColor = mColorDisable
                dtpTimea.ReadOnly = True
                dtpTimea.BackColor = mColorDisable
                dtpTimeb.ReadOnly = True
                dtpTimeb.BackColor = mColorDisable
                ' Display is the mirror of new/edit: navigation and search buttons are on, while
                ' btnSearch and btn_Check are off.
                btnSearch.Enabled = False
                btnAdd.Enabled = True
                btnCopy.Enabled = True
                btnPrint.Enabled = True
                btnKy.Enabled = True
                cboSearch.Enabled = True
                dtpStart.Enabled = True
                btnEdit.Enabled = True
                dtpEnd.Enabled = True
                btn_Search.Enabled = True
                btnRefresh.Enabled = True
                btn_Check.Enabled = False
                Button1.Enabled = True
                ' LoadDtgRate runs only in display mode, after all controls are locked.
                LoadDtgRate()

            ' txtPlace stays read-only with the disabled colour even here, and txtStaffName is not
            ' touched, so it keeps whatever the previous mode left.
            Case STATE_NEW.ToUpper
                dtpDate.ReadOnly = False
                txtID.ReadOnly = False
                txtExplain.ReadOnly = False
                txtModelNo.ReadOnly = False
                txtLotNo.ReadOnly = False
                txtCusID.ReadOnly = False
                txtCusName.ReadOnly = False
                txtCusTel.ReadOnly = False
                txtCusAdd.ReadOnly = False
                txtStaffID.ReadOnly = False
                txtPlace.ReadOnly = True
                ' AllowUserToDeleteRows is not set in this branch, so after display mode it stays
                ' False.
                With dtgData
                    .ReadOnly = False
                    .AllowUserToAddRows = True
                End With
                txtUnitm.ReadOnly = False
                txtNote.ReadOnly = False

                ' Turning the picker off while editing also freezes the month and year used by the
                ' closed-period lookup.
                dtpAskDate.Enabled = False
                btnSave.Enabled = True
                btnCancel.Enabled = True
                btnDelete.Enabled = True

                dtpDate.BackColor = mColorEnable
                txtID.BackColor = mColorEnable
                txtExplain.BackColor = mColorEnable
                txtModelNo.BackColor = mColorEnable
                txtLotNo.BackColor = mColorEnable
                txtCusID.BackColor = mColorEnable
                txtCusName.BackColor = mColorEnable
                txtCusTel.BackColor = mColorEnable
                txtCusAdd.BackColor = mColorEnable
                txtStaffID.BackColor = mColorEnable
                txtPlace.BackColor = mColorDisable
                txtUnitm.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable

                'cbb
                txtNo.ReadOnly = False
                txtNo.BackColor = mColorEnable
                dtpTimea.ReadOnly = False
                dtpTimea.BackColor = mColorEnable
                dtpTimeb.ReadOnly = False
                dtpTimeb.BackColor = mColorEnable
                ' Navigation is shut off while a record is open, leaving save, cancel, delete,
                ' btnSearch and btn_Check usable.
                btnSearch.Enabled = True
                btnAdd.Enabled = False
                btnCopy.Enabled = False
                btnPrint.Enabled = True
                btnKy.Enabled = True
                cboSearch.Enabled = False
                dtpStart.Enabled = False
                btnEdit.Enabled = False
                dtpEnd.Enabled = False
                btn_Search.Enabled = False
                btnRefresh.Enabled = False
                btn_Check.Enabled = True
                Button1.Enabled = False

            ' Applies the same control settings as the NEW branch, only in a different order.
            Case STATE_EDIT.ToUpper
                With dtgData
                    .ReadOnly = False
                    .AllowUserToAddRows = True
                End With
                dtpDate.ReadOnly = False
                txtID.ReadOnly = False
                txtExplain.ReadOnly = False
                txtModelNo.ReadOnly = False
                txtLotNo.ReadOnly = False
                txtCusID.ReadOnly = False
                txtCusName.ReadOnly = False
                txtCusTel.ReadOnly = False
                txtCusAdd.ReadOnly = False
                txtStaffID.ReadOnly = False
                txtPlace.ReadOnly = True
                txtUnitm.ReadOnly = False
                txtNote.ReadOnly = False

                dtpAskDate.Enabled = False
                btnSave.Enabled = True
                btnCancel.Enabled = True
                btnDelete.Enabled = True

                dtpDate.BackColor = mColorEnable
                txtID.BackColor = mColorEnable
                txtExplain.BackColor = mColorEnable
                txtModelNo.BackColor = mColorEnable
                txtLotNo.BackColor = mColorEnable
                txtCusID.BackColor = mColorEnable
                txtCusName.BackColor = mColorEnable
                txtCusTel.BackColor = mColorEnable
                txtCusAdd.BackColor = mColorEnable
                txtStaffID.BackColor = mColorEnable
                txtPlace.BackColor = mColorDisable
                txtUnitm.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable

                'cbb
                txtNo.ReadOnly = False
                txtNo.BackColor = mColorEnable
                dtpTimea.ReadOnly = False
                dtpTimea.BackColor = mColorEnable
                dtpTimeb.ReadOnly = False
                dtpTimeb.BackColor = mColorEnable
                btnSearch.Enabled = True
                btnAdd.Enabled = False
                btnCopy.Enabled = False
                btnPrint.Enabled = True
                btnKy.Enabled = True
                cboSearch.Enabled = False
                dtpStart.Enabled = False
                btnEdit.Enabled = False
                dtpEnd.Enabled = False
                btn_Search.Enabled = False
                btnRefresh.Enabled = False
                btn_Check.Enabled = True
                Button1.Enabled = False
            ' Header fields are locked as in display mode, but every navigation button is off,
            ' leaving only btnPrint and btnKy among the toolbar buttons.
            Case STATE_CANCEL.ToUpper
                dtpDate.ReadOnly = True
                txtID.ReadOnly = True
                txtExplain.ReadOnly = True
                txtModelNo.ReadOnly = True
                txtLotNo.ReadOnly = True
                txtCusName.ReadOnly = True
                txtCusID.ReadOnly = True
                txtCusAdd.ReadOnly = True
                txtCusTel.ReadOnly = True
                txtStaffID.ReadOnly = True
                txtPlace.ReadOnly = True
                txtStaffName.ReadOnly = True
                txtUnitm.ReadOnly = True
                txtNote.ReadOnly = True
                ' The grid stays editable at the control level so that the column loop below can
                ' leave exactly one column open.
                dtgData.ReadOnly = False
                ' Columns are matched by Name against colNote, so only the note column accepts
                ' edits and all others become read-only.
                For Each mColumn In dtgData.Columns
                    If mColumn.Name = colNote.Name Then
                        mColumn.ReadOnly = False
                    Else
                        mColumn.ReadOnly = True
                    End If
                Next
                dtpAskDate.Enabled = True
                btnSave.Enabled = False
                btnCancel.Enabled = False
                btnDelete.Enabled = False
                dtpDate.BackColor = mColorDisable
                txtID.BackColor = mColorDisable
                txtExplain.BackColor = mColorDisable
                txtModelNo.BackColor = mColorDisable
                txtLotNo.BackColor = mColorDisable
                txtCusID.BackColor = mColorDisable
                txtCusName.BackColor = mColorDisable
                txtCusTel.BackColor = mColorDisable
                txtCusAdd.BackColor = mColorDisable
                txtStaffID.BackColor = mColorDisable
                txtPlace.BackColor = mColorDisable
                txtStaffName.BackColor = mColorDisable
                txtUnitm.BackColor = mColorDisable
                txtNote.BackColor = mColorDisable


                'cbb
                txtNo.ReadOnly = True
                txtNo.BackColor = mColorDisable
                dtpTimea.ReadOnly = True
                dtpTimea.BackColor = mColorDisable
                dtpTimeb.ReadOnly = True
                dtpTimeb.BackColor = mColorDisable
                btnSearch.Enabled = False
                btnAdd.Enabled = False
                btnCopy.Enabled = False
                btnPrint.Enabled = True
                btnKy.Enabled = True
                cboSearch.Enabled = False
                dtpStart.Enabled = False
                btnEdit.Enabled = False
                dtpEnd.Enabled = False
                btn_Search.Enabled = False
                btnRefresh.Enabled = False
                btn_Check.Enabled = False
                Button1.Enabled = False
        End Select
        ' Runs after every branch and before the permission and period checks, which can still
        ' change some of the same buttons.
        mSetButtonContainerEnableChanged(pnlButtonContainer, mFunctionType)
        ' Button1 ends up depending only on the user's IsEditCode flag, not on mode. For example,
        ' cancel mode disables it, but a user with IsEditCode = True gets it enabled again here.
        If UserBus.GetItemByKey(mUserID).IsEditCode = True Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If

        ' A non-empty strHistory marks history viewing. Creation, printing, editing, search and
        ' the date pickers are disabled, btnKy is left on, and save/cancel keep their mode values.
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnCopy.Enabled = False
            btnPrint.Enabled = False
            btnKy.Enabled = True
            cboSearch.Enabled = False
            dtpStart.Enabled = False
            btnEdit.Enabled = False
            dtpEnd.Enabled = False
            btn_Search.Enabled = False
            btnRefresh.Enabled = False
            dtpAskDate.Enabled = False
        End If
        ' The closed-book record is keyed by the picker's month and year; a picker in month 3
        ' looks up (3, that year). The lock applies only when a record exists and its Status is
        ' True.
        If CloseBookBus.GetItemByKey(Me.dtpAskDate.Value.Month, Me.dtpAskDate.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(Me.dtpAskDate.Value.Month, Me.dtpAskDate.Value.Year).Status = True Then
                ' It disables add, copy, print, edit and Button1, which overrides the IsEditCode
                ' enable made above.
                Me.btnAdd.Enabled = False

                Me.btnCopy.Enabled = False

                Me.btnPrint.Enabled = False
                Me.btnEdit.Enabled = False
                Me.Button1.Enabled = False

            End If
        End If
        ' Price and amount columns are only ever hidden here, never shown again, so once hidden
        ' they stay hidden through later mode switches.
        Dim mUser As UserEntity = UserBus.GetItemByKey(mUserID)
        If mUser IsNot Nothing Then
            ' CBool converts the stored flag before the test.
            If CBool(mUser.isHidePrice) = True Then
                dtgData.Columns(colPrice.Name).Visible = False
                dtgData.Columns(colAmount.Name).Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a list holding the ExportEntity for strIDMaster, or an empty list when none is
    ''' found. On an exception it shows the error and returns an empty list, so callers always
    ''' receive a list object.
    ''' </summary>
    Private Function GetArrayForDropBox() As ArrayList
        Try
            Dim mArr As New ArrayList
            Dim mExp As ExportEntity = ExportBus.GetItemByKey(strIDMaster)
            If mExp IsNot Nothing Then
                mArr.Add(mExp)
            End If
            Return mArr
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function


    ''' <summary>
    ''' Fills txtCusID with only the customers returned for mUserID. Each entry keeps the ID as its
    ''' value and shows "ID + mSeparate + Name"; with ID "C01", name "An" and mSeparate " - ", the
    ''' text is "C01 - An".
    ''' </summary>
    Private Sub LoadCus()
        Try
            Dim mArr As ArrayList = CustomerBus.GetListArrByUserID(mUserID)

            Dim mAllCus As New ArrayList
            Dim mStaff As CustomerEntity
            Dim mUC As UserCtr.ObjectForListBox
            ' The typed loop variable casts each item. A non-CustomerEntity item, or a Nothing
            ' list, throws; the catch shows the error, and txtCusID is then left without a new
            ' source.
            For Each mStaff In mArr
                mUC = New UserCtr.ObjectForListBox(mStaff.ID, mStaff.ID & mSeparate & mStaff.Name)
                mAllCus.Add(mUC)
            Next

            ' The source is assigned only after the whole list is built, so a failure part-way
            ' never gives the box a partial list.
            txtCusID.SetArrSoucre = mAllCus
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as LoadCus, but uses the full employee list with no per-user filter, and fills
    ''' txtStaffID.
    ''' </summary>
    Private Sub LoadStaff()
        Try
            Dim mArr As ArrayList = EmployeeBus.GetListArr

            Dim mAllStaff As New ArrayList
            Dim mStaff As EmployeeEntity
            Dim mUC As UserCtr.ObjectForListBox
            For Each mStaff In mArr
                mUC = New UserCtr.ObjectForListBox(mStaff.ID, mStaff.ID & mSeparate & mStaff.Name)
                mAllStaff.Add(mUC)
            Next

            ' As in LoadCus, a failed cast or lookup jumps to the catch before this assignment, so
            ' txtStaffID keeps its previous source.
            txtStaffID.SetArrSoucre = mAllStaff
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
