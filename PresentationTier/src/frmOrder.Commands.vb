' The partial form class runs an order voucher screen through a three-valued action state held in
' mStrAction. In the resting state the user browses the orders in mArrList by position
' mIntPosition; in the add and edit states the detail grid bound to mDtbData is unlocked. Add and
' Copy request the next counter from OrderBus and build the order number. Edit first checks the
' date's close status, the order's store and export use, and in the add or edit state it validates
' with mCheckInput and saves with mInsertDetail. Each change of mStrAction in this file is
' followed by ChangeAction and by new Add and Copy captions and icons, so these calls must stay
' together.
Imports System.Windows.Forms
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports DataAccessTier
Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' gfk through gfr are passed in pairs to mSetCaptionForButton. In the resting state gfk/gfl
    ''' caption Add and gfo/gfp caption Copy. In the add and edit states gfm/gfn caption Add and
    ''' gfq/gfr caption Copy.
    ''' </summary>
    Dim gfk As String
    Dim gfl As String
    Dim gfm As String
    Dim gfn As String
    Dim gfo As String
    Dim gfp As String
    Dim gfq As String
    Dim gfr As String
    ''' <summary>
    ''' First segment of every order number built in btnAdd_Click and btnCopy_Click.
    ''' </summary>
    Dim mNumberPrefix As String
    ''' <summary>
    ''' It is emptied when the config entry does not match, which drops the sign segment and its
    ''' separator from new numbers.
    ''' </summary>
    Dim mStoreSign As String    '-Used for add new invoice
    ''' <summary>
    ''' ClearVoucher writes this into txtDat, and new numbers take their date part from txtDat, so
    ''' after Add it also sets the date in the number.
    ''' </summary>
    Dim mDefaultDate As Date
    ''' <summary>
    ''' Resets the header fields, total label, grid rows and flags. It leaves mStrAction,
    ''' mIntPosition and the employee fields untouched, so callers must set the state themselves.
    ''' </summary>
    Private Sub ClearVoucher()
        txtAddress.Text = String.Empty
        txtDocument.Text = String.Empty
        txtReceiver.Text = String.Empty
        txtNumberInvoice.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtDueTo.Text = String.Empty
        txtDateDueTo.Text = String.Empty
        chkIsDelivery.Checked = False
        ' Resets the invoice date to mDefaultDate, and the exchange date follows it.
        txtDat.Text = mDefaultDate
        txtDeliveryDate.Text = txtDat.Text

        lblSumAmount_value.Text = g.ax(736420043)
        txtContent.Text = String.Empty

        ' Clearing mDtbData empties the grid bound to it.
        mDtbData.Rows.Clear()
        chkIsCancel.Checked = False
    End Sub
    ''' <summary>
    ''' Enters the add state, clears the voucher, fills store and employee from mStoreID and
    ''' mUserID, then builds a new number. Any exception is shown and the form may be left half
    ''' switched.
    ''' </summary>
    Public Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            'Define pre status
            mStrAction = g.ax(736421666)
            'Set invoice default
            ClearVoucher()
            ' When mStoreID is empty, lblStoreName_value and mStoreSign keep their earlier values.
            If mStoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
                ' Appending String.Empty turns a Nothing value into an empty string before the
                ' comparison.
                If ConfigBus.GetItemByKey(g.ax(736421691)).Value & String.Empty = g.ax(736422086) Then
                    mStoreSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty  '-Used for add new invoice
                Else
                    mStoreSign = String.Empty  '-Used for add new invoice
                End If
            End If
            mDtbData.Rows.Clear()
            '------------------------------------
            dgDetail.ReadOnly = False
            dgDetail.AllowUserToAddRows = False
            dgDetail.Columns(colProductID.Name).ReadOnly = False
            dgDetail.Columns(colQuantity.Name).ReadOnly = False
            dgDetail.Columns(colProductName.Name).ReadOnly = True
            dgDetail.Columns(colNote.Name).ReadOnly = True

            ' The signed-in user becomes the order's employee. If no employee matches, the
            ' employee boxes keep their earlier text.
            Dim employee As EmployeeEntity = EmployeeBus.GetItemByKey(mUserID)
            If (employee IsNot Nothing) Then
                txtEmployeeID.Text = employee.ID
                txtEmployeeName.Text = employee.Name
            End If
            'Defind status for input control...
            ChangeAction(mStrAction)

            mSetCaptionForButton(Me.btnAdd, gfm, gfn)
            mSetIconButton(Me.btnAdd, 2)
            Me.btnAdd.Enabled = True
            '----------------------------			
            mSetCaptionForButton(Me.btnCopy, gfq, gfr)
            mSetIconButton(Me.btnCopy, 2)
            '----------------------------------------------------
            mStrOldNumber = OrderBus.GetNewNumberOrder(month, year, mStoreID)
            ' The store-sign segment and its separator are added only when mStoreSign is non-empty. The
            ' date part comes from txtDat, but the counter mStrOldNumber is requested for the form's
            ' month and year fields.
            txtNumber.Text = mNumberPrefix & g.ax(736421853) & IIf(mStoreSign = String.Empty, String.Empty, mStoreSign & g.ax(736421853)) & CDate(txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mStrOldNumber
            dgDetail.Refresh()
            txtDat.Focus()
            '----------------------------------------------------------------------------------------
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The button has two roles by state. In the resting state it runs the guards and switches to
    ''' edit. In add or edit it validates and saves, which is how a new order from Add or Copy is
    ''' stored.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try


            Select Case mStrAction.ToUpper
                Case g.ax(736423642)
                    ' No close-date record means the date is open. A closed date stops the edit
                    ' before the state changes.
                    Dim closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))
                    If closeDate IsNot Nothing Then
                        If closeDate.IsClosed = True Then
                            mShowMessage(String.Empty, String.Empty, g.ax(736421817) & closeDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If
                    ' The store check is skipped when no order is loaded, or when the first five
                    ' characters of the lowercased user ID match a fixed value. Otherwise an order
                    ' from another store is refused, but an order whose StoreID is empty passes.
                    If strIDMaster <> String.Empty And Strings.Left(mUserID.ToLower, 5) <> g.ax(736408253) Then
                        If OrderBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID And OrderBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty Then
                            mShowMessage(String.Empty, String.Empty, g.ax(736421458), mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If
                    ' Here export use only shows a message and editing continues. Delete stops on
                    ' the same check.
                    If OrderBus.IsInExport(strIDMaster) = True Then
                        mShowMessage(String.Empty, String.Empty, g.ax(736380188), mStrCaptionMessage)
                    End If
                    dgDetail.ReadOnly = False
                    dgDetail.AllowUserToAddRows = False
                    dgDetail.Columns(colProductID.Name).ReadOnly = False
                    dgDetail.Columns(colQuantity.Name).ReadOnly = False
                    dgDetail.Columns(colProductName.Name).ReadOnly = True
                    dgDetail.Columns(colNote.Name).ReadOnly = True

                    ' One blank row is appended only when the grid already has rows, giving a line
                    ' for new entry.
                    If mDtbData.Rows.Count > 0 Then mDtbData.Rows.Add(mDtbData.NewRow)
                    'Gan trang thai form khai bao..

                    mStrAction = g.ax(736421660)
                    ChangeAction(mStrAction)
                    '-gan lai trang thai cho cac button
                    mSetCaptionForButton(Me.btnAdd, gfm, gfn)
                    mSetIconButton(Me.btnAdd, 2)
                    mSetCaptionForButton(Me.btnCopy, gfq, gfr)
                    mSetIconButton(Me.btnCopy, 2)
                    '------------------------------------------------------
                    AddEntryRow()
                    '----------------------------------------------------
                    txtDocument.Focus()

                ' The same save path serves both a new order and an edited one.
                Case g.ax(736421660), g.ax(736421666)

                    Try
                        ' The waiting form is created once and reused. DoEvents lets it paint
                        ' before the save blocks the UI thread.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        Application.DoEvents()
                        ' If mCheckInput returns False, nothing is saved and the form stays in its add or
                        ' edit state. The Finally block still hides the waiting form.
                        If mCheckInput() = False Then Exit Sub
                        ' The state returns to resting only if mInsertDetail returns normally. An
                        ' exception leaves the form in its add or edit state, and Finally still
                        ' hides the waiting form.
                        mInsertDetail()
                        '-Gan lai trang thai cua form
                        mStrAction = g.ax(736423642)
                        ChangeAction(mStrAction)
                        '--Set enabled and text to button..
                        mSetCaptionForButton(Me.btnAdd, gfk, gfl)
                        mSetIconButton(Me.btnAdd, 1)
                        mSetCaptionForButton(Me.btnCopy, gfo, gfp)
                        mSetIconButton(Me.btnCopy, 1)
                        '------------------------------------
                        mcheckButtonInport()
                        Application.DoEvents()
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If mFrmWaiting IsNot Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try

            End Select
        Catch ex As Exception : mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Guards run in order: closed date, then the order's store (with no user exception, unlike
    ''' Edit), then export use, which blocks outright. Only after all pass is confirmation asked.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click


        Try
            Dim closeDate As CloseDateEntity
            closeDate = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))
            If closeDate IsNot Nothing Then
                If closeDate.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & closeDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If strIDMaster <> String.Empty Then
                If OrderBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID And OrderBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421595), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If OrderBus.IsInExport(strIDMaster) = True Then
                mShowMessage(String.Empty, String.Empty, g.ax(736380365), mStrCaptionMessage)
                Exit Sub
            End If
            ' Only a Yes answer changes anything. The prompt ends with the displayed order number.
            If mShowMessage(g.ax(736425201), g.ax(736420190), g.ax(736379956) & txtNumber.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                ' Cancelling sets the order's status to 0, and the order is then removed from the
                ' browse list mArrList.
                OrderBus.UpdateStatus(strIDMaster, 0)
                ' mIntPosition must still index the cancelled order here. Afterwards it steps back
                ' one. Deleting position 3 of 5 shows position 2. Deleting position 0 of 3 keeps
                ' 0, which now holds the former position 1.
                mArrList.RemoveAt(mIntPosition)
                '---Set con tro hien tai.!
                If mArrList.Count > 0 Then
                    If mIntPosition > 0 Then
                        mIntPosition = mIntPosition - 1
                    Else
                        mIntPosition = 0
                    End If
                Else
                    ' An empty list is marked by mIntPosition = -1 and cleared fields, and no order is
                    ' loaded.
                    mIntPosition = -1
                    ClearVoucher()

                End If
                If mIntPosition >= 0 Then
                    LoadInfo(CType(mArrList(mIntPosition), OrderEntity).ID)
                End If
                '------------------------------------------
                mcheckButtonInport()
            End If

        Catch ex As Exception : mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' In the resting state Exit closes the form. In add or edit it discards the input without
    ''' saving, clears the voucher and reloads the current order. If mIntPosition is -1, the fields
    ''' stay empty.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case mStrAction.ToUpper
            Case g.ax(736423642)
                Me.Close()
            Case g.ax(736421660), g.ax(736421666)
                mStrAction = g.ax(736423642)
                ChangeAction(mStrAction)
                mSetCaptionForButton(Me.btnAdd, gfk, gfl)
                mSetIconButton(Me.btnAdd, 1)
                mSetCaptionForButton(Me.btnCopy, gfo, gfp)
                mSetIconButton(Me.btnCopy, 1)
                ClearVoucher()
                If mIntPosition >= 0 Then
                    LoadInfo(CType(mArrList(mIntPosition), OrderEntity).ID)
                End If
                mcheckButtonInport()
        End Select
    End Sub
    ''' <summary>
    ''' Stops at position 0. mcheckButtonInport runs even when the position does not move.
    ''' </summary>
    Private Sub btnPre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPre.Click ' Back

        If mIntPosition > 0 Then
            mIntPosition = mIntPosition - 1
            LoadInfo(CType(mArrList(mIntPosition), OrderEntity).ID)
        End If
        mcheckButtonInport()
    End Sub
    ''' <summary>
    ''' Stops at the last index of mArrList.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click ' Next
        ' With an empty list, mIntPosition = -1 and Count - 1 = -1, so Next does nothing.
        If mIntPosition < mArrList.Count - 1 Then
            mIntPosition = mIntPosition + 1
            LoadInfo(CType(mArrList(mIntPosition), OrderEntity).ID)
        End If
        mcheckButtonInport()
    End Sub
    ''' <summary>
    ''' Copy keeps the displayed header and grid rows and enters the add state with a fresh number.
    ''' Unlike Add and Edit, it runs without a Try block.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click


        Dim closeDate As CloseDateEntity
        ' The close-date check uses the date of the order being copied, before the user can change
        ' it.
        closeDate = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))
        If closeDate IsNot Nothing Then
            If closeDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & closeDate.Date.ToString(g.ax(736422815)) & g.ax(736420335), mStrCaptionMessage)
                Exit Sub
            End If
        End If
        mStrAction = g.ax(736421666)
        dgDetail.ReadOnly = False
        dgDetail.AllowUserToAddRows = False
        dgDetail.Columns(colProductID.Name).ReadOnly = False
        dgDetail.Columns(colQuantity.Name).ReadOnly = False
        ' Unlike Add and Edit, Copy leaves the product name column editable and does not set the
        ' note column.
        dgDetail.Columns(colProductName.Name).ReadOnly = False
        If mDtbData.Rows.Count > 0 Then mDtbData.Rows.Add(mDtbData.NewRow)
        'Gan lai trang thai cua form
        ChangeAction(mStrAction)
        '-gan lai trang thai cho cac button
        mSetCaptionForButton(Me.btnAdd, gfm, gfn)
        mSetIconButton(Me.btnAdd, 2)
        Me.btnAdd.Enabled = True
        mSetCaptionForButton(Me.btnCopy, gfq, gfr)
        mSetIconButton(Me.btnCopy, 2)
        mStrOldNumber = OrderBus.GetNewNumberOrder(month, year, mStoreID)
        ' Same number layout as in Add, but mStoreSign keeps whatever value the last Add set.
        txtNumber.Text = mNumberPrefix & g.ax(736421853) & IIf(mStoreSign = String.Empty, String.Empty, mStoreSign & g.ax(736421853)) & CDate(txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mStrOldNumber
        txtDat.Focus()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintOrder()
    End Sub
    ''' <summary>
    ''' The report is opened for the loaded order strIDMaster and the txtDat date. It is shown as a
    ''' child of this form's MDI parent.
    ''' </summary>
    Private Sub PrintOrder()
        Dim reportName As String
        Dim printForm As frmPrintGeneral
        reportName = g.ax(736400809)
        printForm = New frmPrintGeneral(reportName, Me.strIDMaster, reportName, CType(txtDat.Text, Date))
        printForm.MdiParent = Me.ParentForm
        mShowForm(printForm)
    End Sub
    ''' <summary>
    ''' Not bound by Handles in this file. After the modal dialog closes, it reloads the customer
    ''' from whatever ID txtObjectID then holds.
    ''' </summary>
    Private Sub ShowCustomerList(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim menu As MenuEntity = MenuBus.GetItemByCommand(g.ax(736419993))
            Dim customerList As New frmCustomerList(menu.itemID)
            mShowFromDialog(customerList)
            ShowCustomer(txtObjectID.Text)
            txtObjectID.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' For a found customer, the receiver is filled only when empty, so a typed receiver is kept.
    ''' For an unknown ID the three fields are unlocked and coloured for manual entry, but their old
    ''' text is not cleared.
    ''' </summary>
    Private Sub ShowCustomer(ByVal strID As String)
        Dim customer As CustomerEntity = CustomerBus.GetItemByKey(strID)
        If customer IsNot Nothing Then
            txtObjectName.Text = customer.Name
            txtAddress.Text = customer.Address
            txtTaxCode.Text = customer.TaxCode
            If txtReceiver.Text = String.Empty Then
                txtReceiver.Text = customer.Name
            End If
        Else
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
        End If
    End Sub
    ''' <summary>
    ''' The exclusion runs one way here: checking delivery clears cancel, but no handler in this
    ''' file clears delivery when cancel is checked.
    ''' </summary>
    Private Sub chkIsDelivery_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsDelivery.CheckedChanged
        If chkIsDelivery.Checked = True Then
            chkIsCancel.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Selects the first two characters of txtDat. It is not bound by Handles in this file.
    ''' </summary>
    Private Sub SelectDatePart(ByVal sender As Object, ByVal e As System.EventArgs)
        txtDat.Select(0, 2)
    End Sub
    ''' <summary>
    ''' Enter and Down move forward and Up moves back. SuppressKeyPress stops the key from reaching
    ''' the box.
    ''' </summary>
    Private Sub txtDat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDat.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

    End Sub
    Private Sub Unused_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


    End Sub
    ''' <summary>
    ''' Enter or Down move focus into the grid without suppressing the key, so the key still reaches
    ''' the source control.
    ''' </summary>
    Private Sub GoToGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

    End Sub
    ''' <summary>
    ''' Down and Up navigate only while blnShowList is False, so arrows still work inside an open
    ''' list. F4 and F5 are ignored in the resting state. F4 opens the employee list, then reuses
    ''' the Leave handler to refresh the name.
    ''' </summary>
    Private Sub txtEmployeeID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmployeeID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtEmployeeID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtEmployeeID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mStrAction = g.ax(736423642) Then Exit Sub
            Dim menu As MenuEntity = MenuBus.GetItemByCommand(g.ax(736427120))
            Dim employeeList As New frmEmployeeList(menu.itemID)
            mShowFromDialog(employeeList)
            txtEmployeeID_Leave(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            If mStrAction = g.ax(736423642) Then Exit Sub
            txtEmployeeID_Leave(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Returns early while the list is showing or in the resting state, so the name changes only
    ''' during add and edit. An empty ID clears the name.
    ''' </summary>
    Private Sub txtEmployeeID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployeeID.Leave
        Try
            If txtEmployeeID.blnShowList = True Then Exit Sub 'Kiem tra form hien thi co mo khong...
            If mStrAction = g.ax(736423642) Then Exit Sub
            If txtEmployeeID.Text.Trim = String.Empty Then
                If mStrAction <> g.ax(736423642) Then
                    txtEmployeeName.Text = String.Empty
                End If
                Exit Sub
            End If
            ' If no employee matches, the name is cleared.
            Dim creator As BaseEntity = EmployeeBus.GetItemByKey(txtEmployeeID.Text)
            txtEmployeeName.Text = If(creator Is Nothing, String.Empty, creator.Name)
        Catch ex As Exception : mShowException(ex)
        End Try
    End Sub
End Class
