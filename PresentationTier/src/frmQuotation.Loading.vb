' Drives the quotation form through loading, switching between browse and edit modes, showing one
' quotation with its detail rows, and clearing the form for a new entry. LoadInfo reads a
' quotation and its detail table, then finds the record in arrQuotation so that indexItem and
' mMovingButtonEnableChanged can set the Previous and Next buttons. mDisablePanel switches fields
' and buttons by mode, and afterwards lets the history flag and a closed-book record for the month
' chosen in dtpMonth switch buttons off again. arrQuotation must be filled before LoadInfo or the
' button refresh runs, and tblData must exist before mNewInfo clears it.
Imports EntityTier
Imports BussinessTier
Imports Microsoft.Office.Interop
Partial Public Class frmQuotation

    Private strQuotNo As String
    ''' <summary>
    ''' Set by LoadInfo to the ID of the quotation now shown.
    ''' </summary>
    Private strQuotID As String
    ''' <summary>
    ''' Position of the shown quotation in arrQuotation, which decides the Previous and Next
    ''' buttons.
    ''' </summary>
    Private indexItem As Integer
    ''' <summary>
    ''' Together with intMonth, selects the period for GetAllTotalMonthYear and the default dates in
    ''' mNewInfo.
    ''' </summary>
    Private intYear As Integer
    Private intMonth As Integer
    ''' <summary>
    ''' Set on load to the store's sign, but only when the QuotationSign config value is "1";
    ''' otherwise empty.
    ''' </summary>
    Private strStoreSign As String
    ''' <summary>
    ''' Quotation entities that LoadInfo searches by ID to find indexItem.
    ''' </summary>
    Private arrQuotation As ArrayList
    ''' <summary>
    ''' Placed between customer ID and name in the customer list built by LoadCustomerID.
    ''' </summary>
    Private strSeparator As String
    ''' <summary>
    ''' Detail rows bound to dgDetail by LoadInfo and cleared by mNewInfo.
    ''' </summary>
    Private tblData As DataTable
    ''' <summary>
    ''' Passed to mSetButtonContainerEnableChanged at the end of mDisablePanel, instead of that
    ''' method's own status argument.
    ''' </summary>
    Private strLastStatus As String
#Region "Events"

    Private Sub frmQuotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        If SMmodule.mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = StoreBus.GetItemByKey(SMmodule.mStoreID).Name

            ' Appending String.Empty turns a Nothing value into an empty string before it is
            ' compared with "1", so any other value, or none, leaves the sign empty.
            If ConfigBus.GetItemByKey("QuotationSign").Value & String.Empty = "1" Then
                strStoreSign = StoreBus.GetItemByKey(SMmodule.mStoreID).Sign & String.Empty
            Else
                strStoreSign = String.Empty
            End If
        End If
        LoadCustomerID()
        ' dtpMonth starts at the first day of the current month. mDisablePanel reads its
        ' month and year for the closed-book check.
        dtpMonth.Value = New DateTime(Now.Year, Now.Month, 1)
        ' The menu is attached to the form but starts hidden, and Opacity 0 keeps it unseen even
        ' when it is opened.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Sets field editability, colours and buttons for a mode: DELETE is read-only browsing, while
    ''' INSERT and EDIT are identical editing states. The history and closed-book checks run last,
    ''' so they override whatever the mode set.
    ''' </summary>
    Private Sub mDisablePanel(ByVal strStatus As String)
        ' Upper-casing makes the match case-insensitive. A status that matches no case skips the
        ' Select entirely, so only the trailing steps run.
        Dim strType As String = strStatus.ToUpper
        Select Case strType
            Case "DELETE"
                Me.txtAddress.ReadOnly = True
                Me.txtDeliveryTerm.ReadOnly = True
                Me.txtReceiver.ReadOnly = True
                Me.txtPaymentTerm.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtObjectName.ReadOnly = True
                Me.txtObjectID.ReadOnly = True
                Me.txtTel.ReadOnly = True
                Me.txtDat.ReadOnly = True
                Me.txtEndDate.ReadOnly = True
                Me.txtNote.ReadOnly = True
                Me.txtFax.ReadOnly = True
                Me.txtContactMobile.ReadOnly = (True)
                Me.txtContactEmail.ReadOnly = (True)
                Me.txtOffered.ReadOnly = (True)
                Me.txtOfferedMobile.ReadOnly = (True)
                Me.txtOfferedEmail.ReadOnly = (True)

                ' Only this mode changes the grid. INSERT and EDIT leave its ReadOnly and add or
                ' delete flags as they already were.
                With Me.dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                ' The month picker is enabled only while browsing. Both editing modes disable it,
                ' so the month cannot change while a record is being entered.
                dtpMonth.Enabled = True

                Me.txtAddress.BackColor = SMmodule.mColorDisable
                Me.txtDeliveryTerm.BackColor = SMmodule.mColorDisable
                Me.txtReceiver.BackColor = SMmodule.mColorDisable
                Me.txtPaymentTerm.BackColor = SMmodule.mColorDisable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtObjectID.BackColor = SMmodule.mColorDisable
                Me.txtObjectName.BackColor = SMmodule.mColorDisable
                Me.txtDat.BackColor = SMmodule.mColorDisable
                Me.txtTel.BackColor = SMmodule.mColorDisable
                Me.txtEndDate.BackColor = SMmodule.mColorDisable
                Me.txtNote.BackColor = SMmodule.mColorDisable
                Me.txtFax.BackColor = SMmodule.mColorDisable
                Me.txtContactEmail.ReadOnly = (True)
                Me.txtContactEmail.BackColor = SMmodule.mColorDisable

                Me.txtChat.ReadOnly = (True)
                Me.txtChat.BackColor = SMmodule.mColorDisable

                Me.txtTolerance.ReadOnly = (True)
                Me.txtTolerance.BackColor = SMmodule.mColorDisable

                Me.txtContactMobile.BackColor = SMmodule.mColorDisable
                Me.txtContactEmail.BackColor = SMmodule.mColorDisable
                Me.txtOffered.BackColor = SMmodule.mColorDisable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorDisable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorDisable


                Me.btnAdd.Enabled = True
                Me.btnPre.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnPre.Enabled = True
                Me.btnNext.Enabled = True
                Me.btnNext.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnEdit.Enabled = False

                ' Runs after the blanket enables above so that position wins. For example, at
                ' index 0 of three quotations, Previous goes back off.
                Me.mMovingButtonEnableChanged()

            Case "INSERT"
                Me.txtAddress.ReadOnly = False
                Me.txtDeliveryTerm.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtPaymentTerm.ReadOnly = False
                ' The number stays read-only and grey even when inserting, because it is filled
                ' from the stored quotation's sign and number.
                Me.txtNumber.ReadOnly = True
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False
                Me.txtTel.ReadOnly = False
                Me.txtEndDate.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.dtpMonth.Enabled = False

                Me.txtContactMobile.ReadOnly = (False)
                Me.txtContactEmail.ReadOnly = (False)
                Me.txtOffered.ReadOnly = (False)
                Me.txtOfferedMobile.ReadOnly = (False)
                Me.txtOfferedEmail.ReadOnly = (False)

                Me.txtAddress.BackColor = SMmodule.mColorEnable
                Me.txtDeliveryTerm.BackColor = SMmodule.mColorEnable
                Me.txtReceiver.BackColor = SMmodule.mColorEnable
                Me.txtPaymentTerm.BackColor = SMmodule.mColorEnable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtObjectID.BackColor = SMmodule.mColorEnable
                Me.txtObjectName.BackColor = SMmodule.mColorEnable
                Me.txtDat.BackColor = SMmodule.mColorEnable
                Me.txtTel.BackColor = SMmodule.mColorEnable
                Me.txtEndDate.BackColor = SMmodule.mColorEnable
                Me.txtNote.BackColor = SMmodule.mColorEnable
                Me.txtFax.BackColor = SMmodule.mColorEnable

                Me.txtContactEmail.ReadOnly = (False)
                Me.txtContactEmail.BackColor = SMmodule.mColorEnable

                Me.txtChat.ReadOnly = (False)
                Me.txtChat.BackColor = SMmodule.mColorEnable

                Me.txtTolerance.ReadOnly = (False)
                Me.txtTolerance.BackColor = SMmodule.mColorEnable

                Me.txtContactMobile.BackColor = SMmodule.mColorEnable
                Me.txtContactEmail.BackColor = SMmodule.mColorEnable
                Me.txtOffered.BackColor = SMmodule.mColorEnable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorEnable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorEnable


                ' In both editing modes only Exit and Edit stay on. Navigation is not refreshed,
                ' so Previous and Next stay off until a DELETE-mode call.
                Me.btnAdd.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnExit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnDelete.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnEdit.Enabled = True

            Case "EDIT"
                Me.txtAddress.ReadOnly = False
                Me.txtDeliveryTerm.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtPaymentTerm.ReadOnly = False
                Me.txtNumber.ReadOnly = True
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False
                Me.txtTel.ReadOnly = False
                Me.txtEndDate.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.dtpMonth.Enabled = False

                Me.txtContactMobile.ReadOnly = (False)
                Me.txtContactEmail.ReadOnly = (False)
                Me.txtOffered.ReadOnly = (False)
                Me.txtOfferedMobile.ReadOnly = (False)
                Me.txtOfferedEmail.ReadOnly = (False)


                Me.txtAddress.BackColor = SMmodule.mColorEnable
                Me.txtDeliveryTerm.BackColor = SMmodule.mColorEnable
                Me.txtReceiver.BackColor = SMmodule.mColorEnable
                Me.txtPaymentTerm.BackColor = SMmodule.mColorEnable
                Me.txtNumber.BackColor = SMmodule.mColorDisable
                Me.txtObjectID.BackColor = SMmodule.mColorEnable
                Me.txtObjectName.BackColor = SMmodule.mColorEnable
                Me.txtDat.BackColor = SMmodule.mColorEnable
                Me.txtTel.BackColor = SMmodule.mColorEnable
                Me.txtEndDate.BackColor = SMmodule.mColorEnable
                Me.txtNote.BackColor = SMmodule.mColorEnable
                Me.txtFax.BackColor = SMmodule.mColorEnable

                Me.txtContactEmail.ReadOnly = (False)
                Me.txtContactEmail.BackColor = SMmodule.mColorEnable

                Me.txtChat.ReadOnly = (False)
                Me.txtChat.BackColor = SMmodule.mColorEnable

                Me.txtTolerance.ReadOnly = (False)
                Me.txtTolerance.BackColor = SMmodule.mColorEnable


                Me.txtContactMobile.BackColor = SMmodule.mColorEnable
                Me.txtContactEmail.BackColor = SMmodule.mColorEnable
                Me.txtOffered.BackColor = SMmodule.mColorEnable
                Me.txtOfferedMobile.BackColor = SMmodule.mColorEnable
                Me.txtOfferedEmail.BackColor = SMmodule.mColorEnable


                Me.btnAdd.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnExit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnDelete.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnEdit.Enabled = True
        End Select
        ' Uses the field strLastStatus, which this method does not update, not the strStatus
        ' argument.
        SMmodule.mSetButtonContainerEnableChanged(Me.panDetail, strLastStatus)

        ' Runs after the mode block, so in history mode these buttons end up off whatever the mode
        ' set. Exit ends up enabled because the second assignment wins, and Edit is not touched.
        If Me.strHistory <> String.Empty Then
            Me.btnAdd.Enabled = False
            Me.btnPre.Enabled = False
            Me.btnExit.Enabled = False
            Me.btnExit.Enabled = True
            Me.btnDelete.Enabled = False
            Me.btnSearch.Enabled = False
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Me.btnNext.Enabled = False
            Me.btnPrint.Enabled = False
            Me.dtpMonth.Enabled = False
        End If

        ' Checked last, so it overrides both blocks above. If the month in dtpMonth has a
        ' close-book record whose Status is True, Add, Previous and Exit are switched off even
        ' while browsing. Without a record, nothing changes.
        If BussinessTier.CloseBookBus.GetItemByKey(Me.dtpMonth.Value.Month, Me.dtpMonth.Value.Year) IsNot Nothing Then
            If BussinessTier.CloseBookBus.GetItemByKey(Me.dtpMonth.Value.Month, Me.dtpMonth.Value.Year).Status Then
                Me.btnAdd.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnExit.Enabled = False
                Me.btnPre.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region "Factory Methods"

    ''' <summary>
    ''' Returns the quotations for intMonth and intYear. On any error it shows the exception and
    ''' returns an empty list, so callers always get a list and never see the exception.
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


    ''' <summary>
    ''' Fills the customer ID box's source list. Each entry keeps the bare ID as its value and shows
    ''' ID, separator and name. Errors are shown, and the previous source list is left in place.
    ''' </summary>
    Private Sub LoadCustomerID()
        Try
            Dim arr As ArrayList = BussinessTier.CustomerBus.GetListArr()
            Dim arrCusID As ArrayList = New ArrayList
            Dim _objCusShow As UserCtr.ObjectForListBox
            Dim arrCustomerIDShow As New ArrayList
            For Each cusOjb As CustomerEntity In arr
                ' For example, customer C01 named Alpha, with a separator of " - ", is shown as
                ' "C01 - Alpha" but still carries C01 as its value.
                _objCusShow = New UserCtr.ObjectForListBox(cusOjb.ID, cusOjb.ID & strSeparator & cusOjb.Name)
                arrCustomerIDShow.Add(_objCusShow)
            Next
            txtObjectID.SetArrSoucre = arrCustomerIDShow
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the quotation with the given ID: header fields first, then its position for
    ''' navigation, then its detail rows and totals. Any exception is shown, not raised.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)

        Try
            Dim entity As QuotationEntity = BussinessTier.QuotationBus.GetItemByKey(ID)
            ' An unknown ID returns without clearing anything, so the form keeps showing the
            ' previous record.
            If entity Is Nothing Then Exit Sub
            With entity
                Me.txtDeliveryTerm.Text = .DeliveryTerm
                Me.txtReceiver.Text = .Contact
                Me.txtPaymentTerm.Text = .paymentTerm
                ' The shown number joins the quotation's sign and number with TagDash, while
                ' mStrQuotationNumber keeps only the number.
                Me.txtNumber.Text = .Sign & TagDash & .Number
                Me.txtObjectID.Text = .CustomerID
                Me.txtObjectName.Text = .CustomerName
                Me.txtAddress.Text = .CustomerAddress
                Me.txtTel.Text = .Tel
                Me.txtNote.Text = .Note
                Me.txtFax.Text = .Fax
                ' Both dates are written in SMmodule's date format, so any code that parses these
                ' boxes must use the same format.
                Me.txtDat.Text = .Date.ToString(SMmodule.mCstrDateFormat)
                Me.txtEndDate.Text = .EndDate.ToString(SMmodule.mCstrDateFormat)
                Me.txtContactEmail.Text = .Email
                Me.txtTolerance.Text = .Tolerance
                Me.txtChat.Text = .Chat
                Me.txtContactMobile.Text = .contactMobile
                Me.txtOffered.Text = .offered
                Me.txtOfferedEmail.Text = .offeredEmail
                Me.txtOfferedMobile.Text = .offeredMobile

                ' Holds the bare number, while txtNumber shows it with the sign in front.
                Me.mStrQuotationNumber = .Number
                Me.strQuotID = .ID
                ' The store label changes only when the quotation has a store. Otherwise it keeps
                ' its current text, such as the name set on load.
                If .StoreID <> String.Empty Then
                    Me.lblStoreName_value.Text = BussinessTier.StoreBus.GetItemByKey(.StoreID).Name
                End If

            End With
            ' If the ID is not in arrQuotation, indexItem keeps its old value and the buttons are
            ' not refreshed. If arrQuotation is Nothing, the loop throws and the Catch below shows
            ' the error before the detail rows load.
            For Each item As QuotationEntity In arrQuotation
                If item.ID = ID Then
                    indexItem = arrQuotation.IndexOf(item)
                    mMovingButtonEnableChanged()
                    Exit For
                End If
            Next

            tblData = BussinessTier.QuotationDetailBus.ListByQuotationID(ID)
            ' Without a detail table, the grid keeps its previous data source and totals are not
            ' recalculated.
            If tblData Is Nothing Then Exit Sub
            ' With generated columns off, only the grid's own columns appear, so table fields show
            ' only through those columns' bindings.
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = tblData
            Me.dgDetail.Refresh()

            ' Totals are computed after binding, so they follow the rows now in the grid.
            CalculateTotal()
            mCalculateProfit()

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
    ''' <summary>
    ''' Sets Previous, Next and related buttons from the size of arrQuotation and indexItem.
    ''' arrQuotation must already be set, because this method has no error handling.
    ''' </summary>
    Private Sub mMovingButtonEnableChanged()
        ' In history mode only Previous and Next are turned off here. The other buttons are left to
        ' mDisablePanel.
        If Me.strHistory <> String.Empty Then
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
        Else
            ' An empty list leaves nothing to move to, print or delete, so Exit and Search are
            ' switched off as well.
            If arrQuotation.Count = 0 Then
                btnNext.Enabled = False
                btnNext.Enabled = False
                btnExit.Enabled = False
                btnPre.Enabled = False
                btnPre.Enabled = False
                btnDelete.Enabled = False
                btnPrint.Enabled = False
                btnSearch.Enabled = False
            ElseIf arrQuotation.Count = 1 Then
                ' With a single quotation there is nowhere to move, but it can still be deleted or
                ' printed.
                btnPre.Enabled = False
                btnNext.Enabled = False
                btnDelete.Enabled = True
                btnPrint.Enabled = True
            ElseIf arrQuotation.Count > 1 Then
                ' At index 0, Previous is turned off and Next on. At the last index it is the reverse,
                ' so the list order decides which direction these buttons move.
                If indexItem = 0 Then
                    ' At the first of several quotations, Delete and Print are not touched and
                    ' keep whatever state they had before.
                    btnPre.Enabled = False
                    btnNext.Enabled = True
                ElseIf indexItem = arrQuotation.Count - 1 Then
                    ' For example, with three quotations and indexItem 2, Previous is on and Next
                    ' is off.
                    btnPre.Enabled = True
                    btnNext.Enabled = False
                    btnDelete.Enabled = True
                    btnPrint.Enabled = True
                Else
                    btnPre.Enabled = True
                    btnNext.Enabled = True
                    btnDelete.Enabled = True
                    btnPrint.Enabled = True
                End If
            End If
        End If

    End Sub

#End Region

#Region "Utility Methods"

    ''' <summary>
    ''' Clears the form for a new quotation and defaults its dates from intMonth and intYear. The
    ''' contact mobile and offered-by boxes are not cleared here.
    ''' </summary>
    Private Sub mNewInfo()
        Me.txtAddress.Text = String.Empty
        Me.txtDeliveryTerm.Text = String.Empty
        Me.txtReceiver.Text = String.Empty
        Me.txtPaymentTerm.Text = String.Empty
        Me.txtNumber.Text = String.Empty
        Me.txtObjectName.Text = String.Empty
        Me.txtObjectID.Text = String.Empty
        Me.txtTel.Text = String.Empty
        ' The document date comes from SMmodule's default for the chosen month and year.
        Me.txtDat.Text = SMmodule.mStrDefaultDateByMonthYear(intMonth, intYear)
        Me.dateCreated.Text = String.Empty
        ' Today's day is capped at the chosen month's length so the DateTime is valid. For
        ' example, on the 31st with a 30-day month, the day becomes 30, and adding 5 days gives
        ' the 5th of the next month.
        Dim intDay As Integer = Math.Min(Now.Day, DateTime.DaysInMonth(intYear, intMonth))
        Me.txtEndDate.Text = New DateTime(intYear, intMonth, intDay).AddDays(5).ToString(SMmodule.mCstrDateFormat)
        Me.txtNote.Text = String.Empty
        Me.txtFax.Text = String.Empty
        Me.txtContactEmail.Text = String.Empty
        Me.txtChat.Text = String.Empty
        Me.txtTolerance.Text = String.Empty

        ' tblData must already exist, as after LoadInfo. Because the grid is bound to this table,
        ' clearing its rows also empties the grid.
        Me.tblData.Rows.Clear()
    End Sub

#End Region

End Class
