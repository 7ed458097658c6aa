Imports EntityTier
Imports BussinessTier
Imports Microsoft.Office.Interop
Partial Public Class frmQuotation

    Private strQuotNo As String
    Private strQuotID As String
    ''' <summary>
    ''' Position of the shown quotation in arrQuotation, used to decide which move buttons are
    ''' enabled.
    ''' </summary>
    Private indexItem As Integer
    Private intYear As Integer
    Private intMonth As Integer
    ''' <summary>
    ''' Empty unless the configuration value QuotationSign is "1".
    ''' </summary>
    Private strStoreSign As String
    Private arrQuotation As ArrayList
    Private strSeparator As String
    Private tblData As DataTable
    Private strLastStatus As String
#Region "Events"

    Private Sub frmQuotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        ' With no store selected, the store name is not filled and strStoreSign is left
        ' unassigned.
        If SMmodule.mStoreID <> String.Empty Then
            Me.txtStoreName.Text = StoreBus.GetItemByKey(SMmodule.mStoreID).Name

            ' Appending String.Empty turns a Nothing value into an empty string, so only a stored
            ' "1" puts the store sign into strStoreSign.
            If ConfigBus.GetItemByKey("QuotationSign").Value & String.Empty = "1" Then
                strStoreSign = StoreBus.GetItemByKey(SMmodule.mStoreID).Sign & String.Empty
            Else
                strStoreSign = String.Empty
            End If
        End If
        LoadCustomerID()
        ' dateParameter starts at the first day of the current month. mDisablePanel reads its
        ' month and year for the closed-book check.
        dateParameter.Value = New DateTime(Now.Year, Now.Month, 1)
        mnuGrid.Visible = False
        Me.ContextMenuStrip = mnuGrid
        mnuGrid.Opacity = 0
    End Sub

    Private Sub mDisablePanel(ByVal strStatus As String)
        ' The status is upper-cased, so the match ignores case. Any other value changes no fields
        ' but still applies the history and closed-month rules below.
        Dim strType As String = strStatus.ToUpper
        Select Case strType
            ' This case is the read-only view state: fields are locked, navigation is enabled and
            ' Save is off.
            Case "DELETE"
                Me.txtCustomerAddress.ReadOnly = True
                Me.txtDeliveryTern.ReadOnly = True
                Me.txtContact.ReadOnly = True
                Me.txtPaymentTern.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtCustomerName.ReadOnly = True
                Me.txtCustomerID.ReadOnly = True
                Me.txtTel.ReadOnly = True
                Me.dateDate.ReadOnly = True
                Me.dateEndDate.ReadOnly = True
                Me.txtNote.ReadOnly = True
                Me.txtFax.ReadOnly = True
                Me.txtContactMobile.ReadOnly = (True)
                Me.txtEmail.ReadOnly = (True)
                Me.txtOffered.ReadOnly = (True)
                Me.txtOfferedMobile.ReadOnly = (True)
                Me.txtOfferedEmail.ReadOnly = (True)

                With Me.dataGrid
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                dateParameter.Enabled = True

                Me.txtCustomerAddress.BackColor = SMmodule.mColorDisable
                Me.txtDeliveryTern.BackColor = SMmodule.mColorDisable
                Me.txtContact.BackColor = SMmodule.mColorDisable
                Me.txtPaymentTern.BackColor = SMmodule.mColorDisable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtCustomerID.BackColor = SMmodule.mColorDisable
                Me.txtCustomerName.BackColor = SMmodule.mColorDisable
                Me.dateDate.BackColor = SMmodule.mColorDisable
                Me.txtTel.BackColor = SMmodule.mColorDisable
                Me.dateEndDate.BackColor = SMmodule.mColorDisable
                Me.txtNote.BackColor = SMmodule.mColorDisable
                Me.txtFax.BackColor = SMmodule.mColorDisable
                Me.txtEmail.ReadOnly = (True)
                Me.txtEmail.BackColor = SMmodule.mColorDisable

                Me.txtSkype.ReadOnly = (True)
                Me.txtSkype.BackColor = SMmodule.mColorDisable

                Me.txtTolerance.ReadOnly = (True)
                Me.txtTolerance.BackColor = SMmodule.mColorDisable

                Me.txtContactMobile.BackColor = SMmodule.mColorDisable
                Me.txtEmail.BackColor = SMmodule.mColorDisable
                Me.txtOffered.BackColor = SMmodule.mColorDisable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorDisable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorDisable


                Me.cmdNew.Enabled = True
                Me.cmdFirst.Enabled = True
                Me.cmdCancel.Enabled = True
                Me.cmdClose.Enabled = True
                Me.cmdDelete.Enabled = True
                Me.cmdSearch.Enabled = True
                Me.cmdPrevious.Enabled = True
                Me.cmdLast.Enabled = True
                Me.cmdNext.Enabled = True
                Me.cmdPrintPreview.Enabled = True
                Me.cmdSave.Enabled = False

                ' Called after enabling every button so the list position can turn Next, Last,
                ' Delete and Print back off where needed.
                Me.mMovingButtonEnableChanged()

            Case "INSERT"
                Me.txtCustomerAddress.ReadOnly = False
                Me.txtDeliveryTern.ReadOnly = False
                Me.txtContact.ReadOnly = False
                Me.txtPaymentTern.ReadOnly = False
                ' The quotation number stays read-only in insert and edit modes; it is shown as
                ' sign plus number and not typed in.
                Me.txtNumber.ReadOnly = True
                Me.txtCustomerID.ReadOnly = False
                Me.txtCustomerName.ReadOnly = False
                Me.dateDate.ReadOnly = False
                Me.txtTel.ReadOnly = False
                Me.dateEndDate.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtFax.ReadOnly = False
                ' The month picker is locked while a quotation is being inserted or edited, so the
                ' month cannot change under unsaved data.
                Me.dateParameter.Enabled = False

                Me.txtContactMobile.ReadOnly = (False)
                Me.txtEmail.ReadOnly = (False)
                Me.txtOffered.ReadOnly = (False)
                Me.txtOfferedMobile.ReadOnly = (False)
                Me.txtOfferedEmail.ReadOnly = (False)

                Me.txtCustomerAddress.BackColor = SMmodule.mColorEnable
                Me.txtDeliveryTern.BackColor = SMmodule.mColorEnable
                Me.txtContact.BackColor = SMmodule.mColorEnable
                Me.txtPaymentTern.BackColor = SMmodule.mColorEnable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtCustomerID.BackColor = SMmodule.mColorEnable
                Me.txtCustomerName.BackColor = SMmodule.mColorEnable
                Me.dateDate.BackColor = SMmodule.mColorEnable
                Me.txtTel.BackColor = SMmodule.mColorEnable
                Me.dateEndDate.BackColor = SMmodule.mColorEnable
                Me.txtNote.BackColor = SMmodule.mColorEnable
                Me.txtFax.BackColor = SMmodule.mColorEnable

                Me.txtEmail.ReadOnly = (False)
                Me.txtEmail.BackColor = SMmodule.mColorEnable

                Me.txtSkype.ReadOnly = (False)
                Me.txtSkype.BackColor = SMmodule.mColorEnable

                Me.txtTolerance.ReadOnly = (False)
                Me.txtTolerance.BackColor = SMmodule.mColorEnable

                Me.txtContactMobile.BackColor = SMmodule.mColorEnable
                Me.txtEmail.BackColor = SMmodule.mColorEnable
                Me.txtOffered.BackColor = SMmodule.mColorEnable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorEnable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorEnable


                Me.cmdNew.Enabled = False
                Me.cmdFirst.Enabled = False
                Me.cmdCancel.Enabled = True
                Me.cmdClose.Enabled = True
                Me.cmdDelete.Enabled = False
                Me.cmdSearch.Enabled = False
                Me.cmdPrevious.Enabled = False
                Me.cmdLast.Enabled = False
                Me.cmdNext.Enabled = False
                Me.cmdPrintPreview.Enabled = False
                Me.cmdSave.Enabled = True

            Case "EDIT"
                Me.txtCustomerAddress.ReadOnly = False
                Me.txtDeliveryTern.ReadOnly = False
                Me.txtContact.ReadOnly = False
                Me.txtPaymentTern.ReadOnly = False
                Me.txtNumber.ReadOnly = True
                Me.txtCustomerID.ReadOnly = False
                Me.txtCustomerName.ReadOnly = False
                Me.dateDate.ReadOnly = False
                Me.dateEndDate.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.dateParameter.Enabled = False

                Me.txtContactMobile.ReadOnly = (False)
                Me.txtEmail.ReadOnly = (False)
                Me.txtOffered.ReadOnly = (False)
                Me.txtOfferedMobile.ReadOnly = (False)
                Me.txtOfferedEmail.ReadOnly = (False)


                Me.txtCustomerAddress.BackColor = SMmodule.mColorEnable
                Me.txtDeliveryTern.BackColor = SMmodule.mColorEnable
                Me.txtContact.BackColor = SMmodule.mColorEnable
                Me.txtPaymentTern.BackColor = SMmodule.mColorEnable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtCustomerID.BackColor = SMmodule.mColorEnable
                Me.txtCustomerName.BackColor = SMmodule.mColorEnable
                Me.dateDate.BackColor = SMmodule.mColorEnable
                Me.txtTel.BackColor = SMmodule.mColorEnable
                Me.dateEndDate.BackColor = SMmodule.mColorEnable
                Me.txtNote.BackColor = SMmodule.mColorEnable
                Me.txtFax.BackColor = SMmodule.mColorEnable

                Me.txtEmail.ReadOnly = (False)
                Me.txtEmail.BackColor = SMmodule.mColorEnable

                Me.txtSkype.ReadOnly = (False)
                Me.txtSkype.BackColor = SMmodule.mColorEnable

                Me.txtTolerance.ReadOnly = (False)
                Me.txtTolerance.BackColor = SMmodule.mColorEnable


                Me.txtContactMobile.BackColor = SMmodule.mColorEnable
                Me.txtEmail.BackColor = SMmodule.mColorEnable
                Me.txtOffered.BackColor = SMmodule.mColorEnable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorEnable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorEnable


                Me.cmdNew.Enabled = False
                Me.cmdFirst.Enabled = False
                Me.cmdCancel.Enabled = True
                Me.cmdClose.Enabled = True
                Me.cmdDelete.Enabled = False
                Me.cmdSearch.Enabled = False
                Me.cmdPrevious.Enabled = False
                Me.cmdLast.Enabled = False
                Me.cmdNext.Enabled = False
                Me.cmdPrintPreview.Enabled = False
                Me.cmdSave.Enabled = True
        End Select
        SMmodule.mSetButtonContainerEnableChanged(Me.pnButtonContainer, strLastStatus)

        ' A non-empty strHistory locks navigation and editing buttons whatever the mode. It must
        ' stay after the Select so it wins over the mode settings.
        If Me.strHistory <> String.Empty Then
            Me.cmdNew.Enabled = False
            Me.cmdFirst.Enabled = False
            Me.cmdCancel.Enabled = False
            Me.cmdClose.Enabled = True
            Me.cmdDelete.Enabled = False
            Me.cmdSearch.Enabled = False
            Me.cmdPrevious.Enabled = False
            Me.cmdLast.Enabled = False
            Me.cmdNext.Enabled = False
            Me.cmdPrintPreview.Enabled = False
            Me.dateParameter.Enabled = False
        End If

        ' This check runs last so a closed month overrides both the mode settings and the history
        ' lock. When no record exists for the selected month, the buttons stay as set above.
        If BussinessTier.CloseBookBus.GetItemByKey(Me.dateParameter.Value.Month, Me.dateParameter.Value.Year) IsNot Nothing Then
            If BussinessTier.CloseBookBus.GetItemByKey(Me.dateParameter.Value.Month, Me.dateParameter.Value.Year).Status Then
                Me.cmdNew.Enabled = False
                Me.cmdFirst.Enabled = False
                Me.cmdCancel.Enabled = False
                Me.cmdPrevious.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region "Factory Methods"

    ''' <summary>
    ''' On any failure, the error is shown and an empty list is returned, so callers never receive
    ''' Nothing from here.
    ''' </summary>
    Private Function GetAllTotalMonthYear() As ArrayList
        Try
            Dim arrResult As ArrayList = BussinessTier.QuotationBus.ListByMonthYear(intMonth, intYear)
            GetAllTotalMonthYear = arrResult
        Catch ex As Exception
            SMmodule.mShowException(ex)
            GetAllTotalMonthYear = New ArrayList
        End Try
    End Function


    Private Sub LoadCustomerID()
        Try
            Dim arr As ArrayList = BussinessTier.CustomerBus.GetListArr()
            Dim arrCusID As ArrayList = New ArrayList
            Dim _objCusShow As UserCtr.ObjectForListBox
            Dim arrCustomerIDShow As New ArrayList
            For Each cusOjb As CustomerEntity In arr
                ' Each entry is keyed by customer ID and shows the ID and the name with
                ' strSeparator between them.
                _objCusShow = New UserCtr.ObjectForListBox(cusOjb.ID, cusOjb.ID & strSeparator & cusOjb.Name)
                arrCustomerIDShow.Add(_objCusShow)
            Next
            txtCustomerID.SetArrSoucre = arrCustomerIDShow
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the header, finds the quotation's position in arrQuotation for navigation, then binds
    ''' its detail lines and recalculates totals.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)

        Try
            Dim entity As QuotationEntity = BussinessTier.QuotationBus.GetItemByKey(ID)
            ' When no quotation matches ID, the method returns and the fields keep whatever they
            ' showed before.
            If entity Is Nothing Then Exit Sub
            With entity
                Me.txtDeliveryTern.Text = .DeliveryTerm
                Me.txtContact.Text = .Contact
                Me.txtPaymentTern.Text = .paymentTerm
                ' The shown number joins the quotation's sign and number with TagDash, while
                ' strQuotNo keeps only the number.
                Me.txtNumber.Text = .Sign & TagDash & .Number
                Me.txtCustomerID.Text = .CustomerID
                Me.txtCustomerName.Text = .CustomerName
                Me.txtCustomerAddress.Text = .CustomerAddress
                Me.txtTel.Text = .Tel
                Me.txtNote.Text = .Note
                Me.txtFax.Text = .Fax
                Me.dateDate.Text = .Date.ToString(SMmodule.mCstrDateFormat)
                Me.dateEndDate.Text = .EndDate.ToString(SMmodule.mCstrDateFormat)
                Me.txtEmail.Text = .Email
                Me.txtTolerance.Text = .Tolerance
                Me.txtSkype.Text = .Chat
                Me.txtContactMobile.Text = .contactMobile
                Me.txtOffered.Text = .offered
                Me.txtOfferedEmail.Text = .offeredEmail
                Me.txtOfferedMobile.Text = .offeredMobile

                Me.strQuotNo = .Number
                Me.strQuotID = .ID
                If .StoreID <> String.Empty Then
                    Me.txtStoreName.Text = BussinessTier.StoreBus.GetItemByKey(.StoreID).Name
                End If

            End With
            ' indexItem changes only when ID is in arrQuotation. Otherwise the previous index and
            ' button states remain. arrQuotation must not be Nothing here, or the Catch shows the
            ' error and the detail grid is not reloaded.
            For Each item As QuotationEntity In arrQuotation
                If item.ID = ID Then
                    indexItem = arrQuotation.IndexOf(item)
                    mMovingButtonEnableChanged()
                    Exit For
                End If
            Next

            tblData = BussinessTier.QuotationDetailBus.ListByQuotationID(ID)
            ' When no detail table comes back, the grid keeps its old rows and the totals are not
            ' recalculated.
            If tblData Is Nothing Then Exit Sub
            ' Columns are not generated, so only the grid's designed columns show the table's
            ' data.
            Me.dataGrid.AutoGenerateColumns = False
            Me.dataGrid.DataSource = tblData
            Me.dataGrid.Refresh()

            mSumTotalAmount()
            mCalculatePercentageMultiNumber()

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    Private Sub mCalculateProfit()

        Try

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    Private Sub mMovingButtonEnableChanged()
        ' In history mode only Next and Last are turned off here. The other buttons are left to
        ' mDisablePanel.
        If Me.strHistory <> String.Empty Then
            Me.cmdNext.Enabled = False
            Me.cmdLast.Enabled = False
        Else
            ' With no quotations for the month, every navigation, delete, print and search button
            ' is turned off.
            If arrQuotation.Count = 0 Then
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdCancel.Enabled = False
                cmdFirst.Enabled = False
                cmdPrevious.Enabled = False
                cmdDelete.Enabled = False
                cmdPrintPreview.Enabled = False
                cmdSearch.Enabled = False
            ElseIf arrQuotation.Count = 1 Then
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdDelete.Enabled = True
                cmdPrintPreview.Enabled = True
            ElseIf arrQuotation.Count > 1 Then
                ' At index 0, Next is turned off and Last on. At the last index it is the reverse,
                ' so the list order decides which direction these buttons move.
                If indexItem = 0 Then
                    cmdNext.Enabled = False
                    cmdLast.Enabled = True
                ElseIf indexItem = arrQuotation.Count - 1 Then
                    cmdNext.Enabled = True
                    cmdLast.Enabled = False
                    cmdDelete.Enabled = True
                    cmdPrintPreview.Enabled = True
                Else
                    cmdNext.Enabled = True
                    cmdLast.Enabled = True
                    cmdDelete.Enabled = True
                    cmdPrintPreview.Enabled = True
                End If
            End If
        End If

    End Sub

#End Region

#Region "Utility Methods"

    Private Sub mNewInfo()
        Me.txtCustomerAddress.Text = String.Empty
        Me.txtDeliveryTern.Text = String.Empty
        Me.txtContact.Text = String.Empty
        Me.txtPaymentTern.Text = String.Empty
        Me.txtNumber.Text = String.Empty
        Me.txtCustomerName.Text = String.Empty
        Me.txtCustomerID.Text = String.Empty
        Me.txtTel.Text = String.Empty
        ' The quotation date defaults from the selected month and year, not from today.
        Me.dateDate.Text = SMmodule.mStrDefaultDateByMonthYear(intMonth, intYear)
        Me.dateCreated.Text = String.Empty
        ' Math.Min keeps today's day inside the selected month, so DateTime never throws. Example:
        ' on the 31st with April selected, the day becomes 30 and the end date is April 30 plus 5
        ' days, May 5. intMonth must be 1 to 12 and intYear a valid year.
        Dim intDay As Integer = Math.Min(Now.Day, DateTime.DaysInMonth(intYear, intMonth))
        Me.dateEndDate.Text = New DateTime(intYear, intMonth, intDay).AddDays(5).ToString(SMmodule.mCstrDateFormat)
        Me.txtNote.Text = String.Empty
        Me.txtFax.Text = String.Empty
        Me.txtEmail.Text = String.Empty
        Me.txtSkype.Text = String.Empty
        Me.txtTolerance.Text = String.Empty

        ' tblData must already hold a table, which only happens after LoadInfo found detail rows.
        ' Clearing the rows of the bound table also empties the grid.
        Me.tblData.Rows.Clear()
    End Sub

#End Region

End Class
