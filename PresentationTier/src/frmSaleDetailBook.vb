' Builds the sale detail book report for a chosen date range, broken down by customer and product,
' customer, employee, store, product or overall. Load and FormClosing share the date range with
' other code through SMmodule, so the last range used comes back the next time the form opens.
' radSome_Click opens a choice dialog for the checked breakdown and stores the picked IDs in
' fields. _mPrint reads those fields later, so a Some selection has to be made before Print is
' pressed, and it stays in place for later prints. _mPrint puts company info and one report table
' into a DataSet, loads the matching Crystal Reports file and passes it to the viewer together
' with the output target from _mShowSetting.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmSaleDetailBook
    ''' <summary>
    ''' The customer, employee and product ID fields start empty and change only in radSome_Click,
    ''' so a Some report run before any choice passes empty IDs.
    ''' </summary>
    Private mCustomerID As String = String.Empty
    Private mEmployeeID As String = String.Empty
    Private mProductID As String = String.Empty
    ''' <summary>
    ''' Rebuilt on every print as a comma-joined list of the logged-in user's stores, so it never
    ''' keeps a value from one print to the next.
    ''' </summary>
    Private mStoreID As String = String.Empty
    Private mSupplierID As String = String.Empty
    ''' <summary>
    ''' Kept apart from mStoreID because almost every branch of _mPrint overwrites mStoreID, which
    ''' would wipe out the stores picked in the store choice dialog.
    ''' </summary>
    Private mSomeStoreID As String = String.Empty
    ''' <summary>
    ''' Used only for the rights check in Load; the parameterless constructor leaves it Nothing.
    ''' </summary>
    Private mMenuItemID As String

    Public sub New()
        'This call is required by  the Windows  Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        mMenuItemID = _menuItemID
    End Sub

    ''' <summary>
    ''' Saves the picked range back to SMmodule so the Load handler can restore it the next time
    ''' this form opens.
    ''' </summary>
    Private Sub frmSaleDetailBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub

    ''' <summary>
    ''' Rights are applied for the menu item this form was opened from, and captions are filled for
    ''' the current language, before the saved date range is put back into the pickers.
    ''' </summary>
    Private Sub frmSaleDetailBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'this statement is add language
        SMmodule.mSetRightForm(Me, mMenuItemID)
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport
    End Sub

#Region " Print "
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        _mPrint()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The branches check the breakdown radios in a fixed order, and the first checked one decides
    ''' both the data table and the report file name. Inside most branches, radAll picks the
    ''' unfiltered query and any other state picks the _Some query filtered by the IDs from
    ''' radSome_Click.
    ''' </summary>
    Private Sub _mPrint()
        Dim _reportID As String
        Dim _myReport As ReportDocument = Nothing
        Dim _myFrm As frmReportViewer = Nothing

        Try
            ' The waiting form lives in SMmodule and is reused across reports, so it is created
            ' only the first time and shown again after that.
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting()
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the long blocking work that follows.
            Application.DoEvents()

            '05.01.2013 Update Closeinventories laster
            BussinessTier.GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            _reportID = String.Empty
            ' The output target is read before the data is built and is passed to the viewer at
            ' the end.
            Dim _exportFileName As String = _mShowSetting()
            _myReport = New ReportDocument
            _myFrm = New frmReportViewer

            'Create a dataset object and add DataTable to it.
            Dim _myDS As New DataSet
            ' A DataTable can belong to only one DataSet, so each table is copied before it is
            ' added here.
            _myDS.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)

            If radCustomer_product.Checked Then
                mStoreID = String.Empty
                ' Joins the IDs of the user's stores with a trailing comma, then trims the last
                ' comma. For example, stores S1 and S2 give "S1,S2," and then "S1,S2". With no
                ' stores the string stays empty. The same block is repeated in each branch that
                ' filters by the user's stores.
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If

                If radAll.Checked Then
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Customer_Product(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Customer_Product.rpt"
                Else
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Customer_Product_Some(datFromDate.Value, datToDate.Value, mCustomerID, mProductID, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Customer_Product.rpt"
                End If
            ElseIf radCustomer.Checked Then
                mStoreID = String.Empty
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If

                If radAll.Checked Then
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Customer(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Customer.rpt"
                Else
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Customer_Some(datFromDate.Value, datToDate.Value, mCustomerID, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Customer.rpt"
                End If
            ElseIf radAll_.Checked Then
                mStoreID = String.Empty
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_All(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                _reportID = "rpt_SaleDetailBook_All.rpt"
            ElseIf radEmployee.Checked Then
                mStoreID = String.Empty
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                If radAll.Checked Then
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Employee(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Employee.rpt"
                Else
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Employee_Some(datFromDate.Value, datToDate.Value, mEmployeeID, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Employee.rpt"
                End If
            ElseIf radStore.Checked Then
                ' With radAll, the store report covers every store the user may see, built the
                ' same way as in the other branches.
                If radAll.Checked Then
                    mStoreID = String.Empty
                    For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                        mStoreID &= entity.ID & ","
                    Next
                    If mStoreID.Length > 1 Then
                        mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                    End If
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Store(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Store.rpt"
                Else
                    ' Unlike the other breakdowns, this branch does not rebuild the store list. It
                    ' passes the stores picked in radSome_Click.
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Store(datFromDate.Value, datToDate.Value, mSomeStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Store.rpt"
                End If

            ElseIf radProduct.Checked Then
                mStoreID = String.Empty
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If

                If radAll.Checked Then
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Product(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Product.rpt"
                Else
                    _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_Product_Some(datFromDate.Value, datToDate.Value, mProductID, mStoreID).Copy)
                    _reportID = "rpt_SaleDetailBook_Product.rpt"
                End If
            ElseIf radByAll.Checked Then
                mStoreID = String.Empty
                For Each entity As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID) ' userID is logined
                    mStoreID &= entity.ID & ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                _myDS.Tables.Add(BussinessTier.ReportBus.TableRpt_SaleDetailBook_All(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                _reportID = "rpt_SaleDetailBook_All.rpt"
            End If

            ' The same file name exists under two subfolders, and the flag for hiding import
            ' prices picks the rptEx copy. The folder string is joined directly to the subfolder
            ' name.
            If SMmodule.mIsHideImportPrice Then
                _myReport.Load(SMmodule.mStrReportFolder & "rptEx\" & _reportID)
            Else
                _myReport.Load(SMmodule.mStrReportFolder & "rptCenter\" & _reportID)
            End If

            ' The report gets the whole DataSet, so the company info table and the report table
            ' are both available to it.
            _myReport.SetDataSource(_myDS)

            _myFrm.CrystalReportViewer1.ReportSource = _myReport
            ' The viewer form is handed over with its report source already set, together with the
            ' export key from _mShowSetting.
            SMmodule.mShowReportViewer(_myReport, _exportFileName, _myFrm)
        Catch ex As Exception
            ' On failure, the waiting form is hidden and the report and viewer created so far are
            ' closed and disposed before the error is shown. The Nothing checks cover failures
            ' that happen before they were created.
            If Not (SMmodule.mFrmWaiting Is Nothing) Then
                SMmodule.mFrmWaiting.Hide()
            End If
            If _myReport IsNot Nothing Then
                _myReport.Close()
                _myReport.Dispose()
            End If
            If _myFrm IsNot Nothing Then
                _myFrm.Dispose()
            End If
            SMmodule.mShowException(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Maps the output radios to the key that mShowReportViewer receives. If none of them is
    ''' checked, an empty string is returned.
    ''' </summary>
    Private Function _mShowSetting() As String
        Dim _result As String = String.Empty
        If radScreen.Checked Then
            _result = "screen"
        ElseIf radPrinter.Checked Then
            _result = "printer"
        ElseIf radExcel.Checked Then
            _result = "excel"
        ElseIf radWord.Checked Then
            _result = "word"
        ElseIf radAcrobat.Checked Then
            _result = "pdf"
        End If
        Return _result
    End Function
#End Region

#Region " Choice "
    ''' <summary>
    ''' Runs on every click, even when radSome is already checked, so clicking it again reopens the
    ''' dialog and replaces the earlier choice. Only the dialog for the checked breakdown opens, and
    ''' only its fields are updated. The other ID fields keep their old values.
    ''' </summary>
    Private Sub radSome_Click(sender As Object, e As EventArgs) Handles radSome.Click
        If radCustomer_product.Checked Then
            ' The customer and product dialog gets the date part of the current range, so changing
            ' the dates later does not refresh a choice already made.
            Dim frmChoice As frmCustomer_ProductChoice = _
                New frmCustomer_ProductChoice("", Me.datFromDate.Value.Date, Me.datToDate.Value.Date)
            SMmodule.mShowFromDialog(frmChoice)
            mCustomerID = frmChoice.retCustomerID
            mProductID = frmChoice.retProductID
        ElseIf radCustomer.Checked Then
            Dim frmChoice As frmCustomerChoice = _
                New frmCustomerChoice("msg_Choice")
            SMmodule.mShowFromDialog(frmChoice)
            mCustomerID = frmChoice.retCustomerID
        ElseIf radAll_.Checked Then
            Dim frmChoice As frmProductChoice = _
                New frmProductChoice("")
            SMmodule.mShowFromDialog(frmChoice)
            mProductID = frmChoice.retProductID
        ElseIf radEmployee.Checked Then
            Dim frmChoice As frmEmployeeChoice = _
                New frmEmployeeChoice("msg_Choice")
            SMmodule.mShowFromDialog(frmChoice)
            mEmployeeID = frmChoice.retEmployeeID
        ElseIf radStore.Checked Then
            Dim frmChoice As frmStoreChoice = _
                New frmStoreChoice("msg_Choice")
            SMmodule.mShowFromDialog(frmChoice)
            ' Stored in mSomeStoreID rather than mStoreID, so the store branch in _mPrint can use
            ' it without the user's store list overwriting it.
            mSomeStoreID = frmChoice.retStoreID
        ElseIf radProduct.Checked Then
            Dim frmChoice As frmProductChoice = _
                New frmProductChoice("")
            SMmodule.mShowFromDialog(frmChoice)
            mProductID = frmChoice.retProductID
        End If
    End Sub
#End Region

End Class
