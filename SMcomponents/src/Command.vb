' Routes menu and toolbar actions to child windows inside MainForm, which acts as the MDI
' container. InitializeMainWindow fills the menu and tool strips for cUser and cLang, switches the
' shared language value and prepares the shared waiting form. Almost every other public method
' builds one form, most of them passing the shared mItemID, and hands it to fShowForm. fShowForm
' either brings an already open child of the same name to the front or styles the new form and
' shows it inside MainForm. fShowForm and frmReLogin both read MainForm.MdiChildren, so MainForm
' has to be assigned before either is called.
Imports DataAccessTier
Imports SMmodule.SMmodule
Imports PresentationTier
Imports SMmodule
Imports StringResources
Public Class Command
    ''' <summary>
    ''' Both strips are created here, but callers can replace them because they are public;
    ''' InitializeMainWindow skips the matching loader when a strip has been set to Nothing.
    ''' </summary>
    Public objMenuStrip As New MenuStrip()
    Public objToolStrip As New ToolStrip()
    ''' <summary>
    ''' cUser and cLang are passed to the menu and toolbar loaders in InitializeMainWindow;
    ''' frmReLogin rewrites cLang but passes mUserID instead of cUser.
    ''' </summary>
    Public cUser As String
    Public cLang As String
    ''' <summary>
    ''' The container for every form opened through fShowForm, and the source of the children that
    ''' frmReLogin closes.
    ''' </summary>
    Public MainForm As Form

    ''' <summary>
    ''' Ends the application at once with no confirmation, unlike exitApplication.
    ''' </summary>
    Public Sub Quit()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each call switches the shared mStrLang, so calling it a second time turns the language back
    ''' again.
    ''' </summary>
    Public Sub InitializeMainWindow()
        If objMenuStrip IsNot Nothing Then
            Dim oDynMenu As New DynamicMenu.DynMenu
            ' LoadMenuStrip receives the tool strip as well as the menu strip, and the toolbar
            ' loader below then works on the same tool strip.
            oDynMenu.LoadMenuStrip(objMenuStrip, objToolStrip, cUser, cLang)
        End If

        If objToolStrip IsNot Nothing Then
            Dim oToolBar As New ToolBar
            oToolBar.LoadToolStripItem(objToolStrip, cUser, cLang)
        End If

        ' Language switch: an empty value becomes C15 with the _EN default info; C16 becomes C15
        ' with _EN; C15 becomes C16 with _VN. Any other value leaves both mStrLang and
        ' mStrDefaultInfo as they are.
        If mStrLang = String.Empty Then
            mStrLang = C15
            mStrDefaultInfo = mStrDefaultInfo_EN
        ElseIf mStrLang = C16 Then
            mStrLang = C15
            mStrDefaultInfo = mStrDefaultInfo_EN
        ElseIf mStrLang = C15 Then
            mStrLang = C16
            mStrDefaultInfo = mStrDefaultInfo_VN
        End If
        ' The waiting form is created only once and reused afterwards. In both branches, Show
        ' followed by Hide leaves it created but not visible.
        If mFrmWaiting Is Nothing Then mFrmWaiting = New PresentationTier.frmWaiting : mFrmWaiting.Show() : mFrmWaiting.Hide() Else mFrmWaiting.Show() : mFrmWaiting.Hide()
    End Sub
    ''' <summary>
    ''' Opens frm as a child of MainForm, but keeps only one child per form Name. The comparison
    ''' ignores letter case, so "frmAbout" and "FRMABOUT" count as the same window.
    ''' </summary>
    Private Sub fShowForm(ByVal frm As Form)
        For Each child As Form In MainForm.MdiChildren
            ' On a match, the existing child is activated and the newly built frm is disposed
            ' without ever being shown. For example, a second managerUser call while
            ' frmManagerUser is open just brings the first window to the front.
            If child.Name.ToUpper = frm.Name.ToUpper Then
                child.Activate()
                frm.Dispose()
                Exit Sub
            End If
        Next

        ' The shared icon is applied only when one has been set; otherwise the form keeps its own
        ' icon.
        If mIconMain IsNot Nothing Then frm.Icon = mIconMain
        ' Every opened form gets the same shared title for the current language, replacing its own
        ' Text. If mStrLang is neither C16 nor C15, the designed title stays.
        If mStrLang = C16 Then
            frm.Text = mStrTitleFormVN
        ElseIf mStrLang = C15 Then
            frm.Text = mStrTitleFormEN
        End If
        ' MdiParent is set before Show so that the form opens inside MainForm and not as a
        ' separate top-level window.
        frm.MdiParent = MainForm
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.BackColor = Color.White
        ' The shared background image is tiled on a white background for every child opened here.
        frm.BackgroundImage = mbgImage
        frm.BackgroundImageLayout = ImageLayout.Tile
        frm.Show()

    End Sub
    Public Sub systemmenu()
        Dim frm As New frmManagerMenu
        fShowForm(frm)
    End Sub
    Public Sub managerUser()
        Dim frm As New frmManagerUser
        fShowForm(frm)
    End Sub
    Public Sub frmConfig()
        Dim frm As New frmConfig
        fShowForm(frm)
    End Sub
    Public Sub frmConnectionInfo()
        Dim frm As New frmConnectionInfo
        fShowForm(frm)
    End Sub
    Public Sub frmBalanceToNextYear()
        Dim frm As New frmBalanceToNextYear
        fShowForm(frm)
    End Sub
    Public Sub frmBalanceToNextMonth()
        Dim frm As New frmBalanceToNextMonth
        fShowForm(frm)
    End Sub
    Public Sub frmChangePassWord()
        Dim frm As New frmChangePassWord
        fShowForm(frm)
    End Sub
    Public Sub frmFromDataToFile()
        Dim frm As New frmFromDataToFile
        fShowForm(frm)
    End Sub
    Public Sub frmFromFileToData()
        Dim frm As New frmFromFileToData
        fShowForm(frm)
    End Sub
    Public Sub frmRegisterSoftWare()
        Dim frm As New frmRegisterSoftWare
        fShowForm(frm) : frm.Close()
    End Sub
    Public Sub frmAbout()
        Dim frm As New frmAbout
        fShowForm(frm)
    End Sub
    Public Sub exitApplication()
        ' Only a Yes answer exits; any other result returns and leaves the application running.
        If mShowMessage(CommonMessage.mExitApplications, mCONST_YESNO, CommonMessage.mExitApplication, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then Application.Exit()
    End Sub
    Public Sub frmHistoryVoucher()
        ' mItemID is read when the method is called, so each new form gets whatever shared value
        ' is current at that moment.
        Dim frm As New frmHistoryVoucher(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmRecoverVoucherDeleted()
        Dim frm As New frmRecoverVoucherDeleted(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceipt()
        Dim frm As New frmReceipt(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmPayment()
        Dim frm As New frmPayment(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAddCash()
        Dim frm As New frmAddCash(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAddCashInBank()
        Dim frm As New frmAddCashInBank(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAddDebitVendor()
        Dim frm As New frmAddDebitVendor(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAddDebitCustomer()
        Dim frm As New frmAddDebitCustomer(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAddDebitEmployee()
        Dim frm As New frmAddDebitEmployee(mItemID)
        fShowForm(frm)
    End Sub
    ''' <summary>
    ''' Import, Export, Export2 and Order all build frmSearchVoucher and differ only in the first
    ''' two arguments. Because fShowForm matches on Name, each kind other than Import is given its
    ''' own Name so that one kind is not activated in place of another.
    ''' </summary>
    Public Sub frmImport()
        ' The month and year come from mDateWorking at call time. An Import window that is already
        ' open is activated as it is and keeps the period it was opened with.
        Dim frm As New frmSearchVoucher(C92, 1, mDateWorking.Month, mDateWorking.Year)
        fShowForm(frm)
    End Sub
    Public Sub frmExport()
        ' Export and Export2 share CommandStrings.Export and differ only in the second argument,
        ' which is 1 here and 3 in Export2.
        Dim frm As New frmSearchVoucher(CommandStrings.Export, 1, mDateWorking.Month, mDateWorking.Year)
        frm.Name = frm.Name & "_Export"
        fShowForm(frm)
    End Sub
    Public Sub frmExport2()
        Dim frm As New frmSearchVoucher(CommandStrings.Export, 3, mDateWorking.Month, mDateWorking.Year)
        frm.Name = frm.Name & "_Export2"
        fShowForm(frm)
    End Sub
    Public Sub frmExportTransfer()
        Dim frm As New frmExportTransfer(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmSaleReturn()
        Dim frm As New frmSaleReturn(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmExportVendor()
        Dim frm As New frmExportVendor(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInventories()
        Dim frm As New frmInventories(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmPayableBalance()
        Dim frm As New frmPayableBalance(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceivableBalance()
        Dim frm As New frmReceivableBalance(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmOrder()
        ' Order passes C93 with 0 as its second argument.
        Dim frm As New frmSearchVoucher(C93, 0, mDateWorking.Month, mDateWorking.Year)
        frm.Name = frm.Name & "_Order"
        fShowForm(frm)
    End Sub
    Public Sub frmQuotation()
        Dim frm As New frmQuotation(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceiptBank()
        Dim frm As New frmReceiptBank(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmPaymentBank()
        Dim frm As New frmPaymentBank(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmImExportDirect()
        Dim frm As New frmImExportDirect(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmOrderVendor()
        Dim frm As New frmOrderVendor(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInnerExport()
        Dim frm As New frmInnerExport(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInnerExport2()
        Dim frm As New frmInnerExport2(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeVoucher()
        Dim frm As New frmIncomeVoucher(mItemID)
        fShowForm(frm)
    End Sub

    Public Sub help()
        ' C94 is appended directly to StartupPath with no separator added, so it has to carry its
        ' own leading path separator. Process.Start then opens the resulting path.
        System.Diagnostics.Process.Start(Application.StartupPath & C94)
    End Sub
    Public Sub deleteAllData()
        ' The deletion form is built only after a Yes answer; any other answer creates nothing.
        If mShowMessage(CommonMessage.mDeleteAllData, mCONST_YESNO, CommonMessage.mDeleteAllData_1, CommonMessage.mDeleteAllData_3) = Windows.Forms.DialogResult.Yes Then
            Dim frm As New frmDeleteAllData
            fShowForm(frm)
        End If
    End Sub
    Public Sub frmDeleteData()
        Dim frm As New frmDeleteData
        fShowForm(frm)
    End Sub
    Public Sub frmAdjustInventory()
        Dim frm As New frmAdjustInventory(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCleanData()
        Dim frm As New frmCleanData(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmSortVoucherNumber()
        Dim frm As New frmSortVoucherNumber(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmLogo()
        Dim frm As New frmLogo(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCloseBook()
        Dim frm As New frmCloseBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmUpdateAvgPrice()
        Dim frm As New frmUpdateAvgPrice(mItemID)
        fShowForm(frm)
    End Sub
    ''' <summary>
    ''' Shows the re-login dialog modally, and after a successful login rebuilds the menus for the
    ''' newly logged-in user.
    ''' </summary>
    Public Sub frmReLogin()

        Dim frm As New frmReLogin
        frm.ShowDialog()
        ' cLang is remapped from mStrLang (C16 to C23, C15 to C24) before isOK is checked, so the
        ' change happens even when the login is cancelled.
        If mStrLang = C16 Then
            cLang = C23
        ElseIf mStrLang = C15 Then
            cLang = C24
        End If
        If frm.isOK Then
            ' MdiChildren returns a fresh array, so closing children inside this loop does not
            ' change the collection being walked.
            For Each c As Form In MainForm.MdiChildren
                c.Close()
            Next
            Dim oDynMenu As New DynamicMenu.DynMenu
            ' The rebuild uses mUserID, which the dialog is relied on to have set, rather than
            ' cUser, so cUser still holds the earlier user afterwards.
            oDynMenu.LoadMenuStrip(objMenuStrip, objToolStrip, mUserID, cLang)

            If objToolStrip IsNot Nothing Then
                Dim oToolBar As New ToolBar
                oToolBar.LoadToolStripItem(objToolStrip, mUserID, cLang)
            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here on
        ' every path.
        frm.Dispose()
    End Sub
    Public Sub frmAreaList()
        Dim frm As New frmAreaList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmExpenseList()
        Dim frm As New frmExpenseList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmUnitList()
        Dim frm As New frmUnitList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmBranchList()
        Dim frm As New frmBranchList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCategoriesList()
        Dim frm As New frmCategoriesList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmStoreList()
        Dim frm As New frmStoreList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCustomerList()
        Dim frm As New frmCustomerList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmVendorList()
        Dim frm As New frmVendorList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmEmployeeList()
        Dim frm As New frmEmployeeList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmProductList()
        Dim frm As New frmProductList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmBankList()
        Dim frm As New frmBankList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmProcessingType()
        Dim frm As New frmProcessingType(mItemID)
        fShowForm(frm)
    End Sub

    Public Sub frmCloseDateList()
        Dim frm As New frmCloseDateList(mItemID)
        fShowForm(frm)
    End Sub

    Public Sub frmSalePriceByCategories()
        Dim frm As New frmSalePriceByCategories(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmProductSalePrice()
        Dim frm As New frmProductSalePrice(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeList()
        Dim frm As New frmIncomeList(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmContractorList()
        Dim frm As New frmContractorList(mItemID)
        fShowForm(frm)
    End Sub
#Region "Report"
    ''' <summary>
    ''' Report windows follow the same pattern as the openers above: each is built with the current
    ''' mItemID and passed through fShowForm, so at most one window per report Name is open at a
    ''' time.
    ''' </summary>
    Public Sub frmInventorySummary()
        Dim frm As New frmInventorySummary(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInventoryDetail()
        Dim frm As New frmInventoryDetail(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmPayableDetailBook()
        Dim frm As New frmPayableDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceivableDetailBook()
        Dim frm As New frmReceivableDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceivableSummaryBook()
        Dim frm As New frmReceivableSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmPayableSummaryBook()
        Dim frm As New frmPayableSummaryBook(mItemID)
        fShowForm(frm)
    End Sub

    Public Sub frmSaleSummaryBook()
        Dim frm As New frmSaleSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmSaleDetailBook()
        Dim frm As New frmSaleDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmJournalBook()
        Dim frm As New frmJournalBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmJournalBook2()
        Dim frm As New frmJournalBook2(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeStatement()
        Dim frm As New frmIncomeStatement(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeStatement_Date()
        Dim frm As New frmIncomeStatement_Date(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmOldDebt_Customer()
        Dim frm As New frmOldDebt_Customer(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmOldDebt_Vendor()
        Dim frm As New frmOldDebt_Vendor(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmRemindDelivery()
        Dim frm As New frmRemindDelivery(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmRemindImport()
        Dim frm As New frmRemindImport(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmProductSaleSlow()
        Dim frm As New frmProductSaleSlow(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmLookupSale()
        Dim frm As New frmLookupSale(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCashBook()
        Dim frm As New frmCashBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmCashInBank()
        Dim frm As New frmCashInBank(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmImportDetailBook()
        Dim frm As New frmImportDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmImportSummaryBook()
        Dim frm As New frmImportSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmReceivableCustomerRetailBook()
        Dim frm As New frmReceivableCustomerRetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmQueryInventory()
        Dim frm As New frmQueryInventory(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmApportionCostDetailBook()
        Dim frm As New frmApportionCostDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmApportionCostDetailBook_Product()
        Dim frm As New frmApportionCostDetailBook_Product(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmApportionCostSummaryBook()
        Dim frm As New frmApportionCostSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmExpenseDetail()
        Dim frm As New frmExpenseDetail(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmExpenseSummaryBook()
        Dim frm As New frmExpenseSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAdvanceSummaryBook()
        Dim frm As New frmAdvanceSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmAdvanceDetailBook()
        Dim frm As New frmAdvanceDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeVoucherSummary()
        Dim frm As New frmIncomeVoucherSummary(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmIncomeVoucherDetail()
        Dim frm As New frmIncomeVoucherDetail(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInnerSaleDetailBook()
        Dim frm As New frmInnerSaleDetailBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmInnerSaleSummaryBook()
        Dim frm As New frmInnerSaleSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmContractorSaleSummaryBook()
        Dim frm As New frmContractorSaleSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    Public Sub frmContractorPaidSummaryBook()
        Dim frm As New frmContractorPaidSummaryBook(mItemID)
        fShowForm(frm)
    End Sub
    ''' <summary>
    ''' Like every opener here, calling this again while the window is open only activates the
    ''' existing one; the new instance, built with the current mItemID, is disposed and never shown.
    ''' </summary>
    Public Sub frmContractorPaidDetailBook()
        Dim frm As New frmContractorPaidDetailBook(mItemID)
        fShowForm(frm)
    End Sub
#End Region
End Class
