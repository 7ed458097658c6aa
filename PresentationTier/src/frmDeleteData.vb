' Lets the user back up and then delete data, either for a chosen date range or for everything.
' The folder picked through btnSaveFolder is kept in xmlStr. On Accept a yes/no prompt is shown,
' then _mCopyData writes each business table to its own XML file through _mCopyDataForTable if a
' folder was picked, and finally frmConfirmDeleteData is opened modally with the range. radAll and
' radByTime decide both the range handed on and whether dated tables are copied whole or filtered
' by the pickers. The waiting form mFrmWaiting is shared module state, shown during the copy and
' hidden afterwards.
Imports BussinessTier
Imports BussinessTier.UserBus
Imports BussinessTier.OrderBus
Imports BussinessTier.OrderDetailBus
Imports BussinessTier.ProductBus
Imports EntityTier.Produc
Imports BussinessTier.UnitBus
Imports BussinessTier.VendorBus
Imports EntityTier.Vendor
Imports BussinessTier.CategoriesBus
Imports EntityTier.Categories
Imports SMmodule.SMmodule
Imports BussinessTier.ConfigBus
Imports EntityTier.Configs
Imports BussinessTier.AuthoritiesBus
Imports EntityTier.Authorities
Imports BussinessTier.CustomerBus
Imports EntityTier.Customer
Imports BussinessTier.EmployeeBus
Imports EntityTier.Employee
Imports BussinessTier.ExportBus
Imports BussinessTier.ExportDetailBus
Imports BussinessTier.ExportTypeBus
Imports BussinessTier.ExportVendorBus
Imports BussinessTier.ExportVendorDetailBus
Imports BussinessTier.ImportBus
Imports BussinessTier.ImportDetailBus
Imports BussinessTier.ImportTypeBus
Imports EntityTier.ImportType
Imports BussinessTier.PaymentBus
Imports EntityTier.Payment
Imports BussinessTier.ReceiptBus
Imports EntityTier.Receipt
Imports BussinessTier.StoreBus
Imports EntityTier.Stores
Imports EntityTier.Expense
Imports BussinessTier.ExpenseBus
Imports System.IO
Imports System.Xml
Imports System.Text

Public Class frmDeleteData
    ''' <summary>
    ''' Folder chosen for the backup copy; an empty value means no XML copy is made before the
    ''' confirmation form opens.
    ''' </summary>
    Private xmlStr As String = String.Empty

    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

#Region "   Init"
    Private Sub frmDeleteData_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' The pickers default to the dates returned by mFirstDateMonth and mLastDateMonth for the
        ' month and year of mDateWorking.
        Me.datFromDate.Value = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
        Me.datToDate.Value = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
    End Sub
#End Region

    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        ' Only the button that becomes checked acts, so the CheckedChanged raised for the button
        ' being unchecked changes nothing here.
        If radAll.Checked Then
            datFromDate.Enabled = False
            datToDate.Enabled = False
        End If
    End Sub

    Private Sub radByTime_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles radByTime.CheckedChanged
        If radByTime.Checked Then
            datFromDate.Enabled = True
            datToDate.Enabled = True
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSaveFolder_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnSaveFolder.Click
        ' Cleared first so that cancelling the dialog also drops a folder chosen earlier, which
        ' turns the copy off.
        Me.xmlStr = String.Empty
        If Me.folderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.xmlStr = Me.folderBrowser.SelectedPath
        End If
        Me.txtPath.Text = Me.xmlStr
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Created only after a Yes answer; IIf returns Object and evaluates both branches, hence
        ' the CDate around each bound.
        Dim objConfirmDeleteData As frmConfirmDeleteData
        Try
            Dim strFolder As String = String.Empty
            Dim strMessageKey As String = mCONST_YESNO
            ' The prompt shows both picker texts even under radAll; any answer other than Yes
            ' leaves the data untouched and opens no form.
            If (mShowMessage(strFolder, strMessageKey, "Hủy dữ liệu từ ngày " + _
                Me.datFromDate.Text + " đến ngày " + _
                Me.datToDate.Text + ". Bạn có chắc chắn không ? ", _
                mStrCaptionMessage) = _
                Windows.Forms.DialogResult.Yes) Then
                ' The copy runs before the confirmation form so the files hold the rows that the
                ' delete may remove; _mCopyData catches and reports its own errors, so a failed
                ' copy does not stop the confirmation form from opening.
                If Me.xmlStr <> String.Empty Then _mCopyData(Me.xmlStr)
                '-- Confirm Delete Data
                objConfirmDeleteData = New frmConfirmDeleteData( _
                    CDate(IIf(radAll.Checked, Me.datFromDate.MinDate, Me.datFromDate.Value.Date)), _
                    CDate(IIf(radAll.Checked, Me.datToDate.MaxDate, Me.datToDate.Value.Date)))
                ' The delete itself is left to frmConfirmDeleteData, which is shown modally. With
                ' radAll the range is the pickers' whole range, as the copy takes whole tables;
                ' otherwise both bounds have the time of day removed by .Date.
                objConfirmDeleteData.ShowDialog()
            End If
        Catch ex As Exception
            ' Errors from the prompt or from the confirmation form are shown to the user rather
            ' than passed up to the caller.
            mShowException(ex)
        End Try
    End Sub

#Region "Copy data"
    '--Copy data
    Private Sub _mCopyData(ByVal strFolder As String)
        ' Tables are exported one after another; an exception ends the export at that table and
        ' keeps the files already written, and the Finally block hides the waiting form either
        ' way.
        Try
            Dim tblTemp As DataTable

            'Show wating form
            If mFrmWaiting Is Nothing Then
                ' mFrmWaiting is created once and reused by later calls.
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the long synchronous export keeps the UI
            ' thread busy.
            Application.DoEvents()

            ' Unlike the bounds passed to frmConfirmDeleteData, these keep the pickers' time of
            ' day.
            Dim dtpFirstDate As Date = Me.datFromDate.Value
            Dim dtpLastDate As Date = Me.datToDate.Value

            ' Each file is named from the table's TableName, so for folder D:\Backup and TableName
            ' Customer the path is D:\Backup\Customer.xml.
            tblTemp = AuthoritiesBus.getListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Categories
            tblTemp = CategoriesBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Config
            tblTemp = ConfigBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Controltext
            tblTemp = ControlTextBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Customer
            tblTemp = CustomerBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Employee
            tblTemp = EmployeeBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'export
            If radAll.Checked Then
                tblTemp = ExportBus.GetListTable()
            Else
                tblTemp = ExportBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Exportdetail
            If radAll.Checked Then
                tblTemp = ExportDetailBus.GetListTable()
            Else
                tblTemp = ExportDetailBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'exportType
            tblTemp = ExportTypeBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'import
            If radAll.Checked Then
                tblTemp = ImportBus.GetListTable()
            Else
                tblTemp = ImportBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'ImportDetail
            If radAll.Checked Then
                tblTemp = ImportDetailBus.GetListTable()
            Else
                tblTemp = ImportDetailBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'importtype
            tblTemp = ImportTypeBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Payment
            If radAll.Checked Then
                tblTemp = PaymentBus.GetListTable()
            Else
                tblTemp = PaymentBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'product
            tblTemp = ProductBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Receipt
            If radAll.Checked Then
                tblTemp = ReceiptBus.GetListTable()
            Else
                tblTemp = ReceiptBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'store
            tblTemp = StoreBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'unit
            tblTemp = UnitBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'User
            tblTemp = UserBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Vendor
            tblTemp = VendorBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Order
            If radAll.Checked Then
                tblTemp = OrderBus.GetListTable()
            Else
                tblTemp = OrderBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Orderdetail
            If radAll.Checked Then
                tblTemp = OrderDetailBus.GetListTable()
            Else
                tblTemp = OrderDetailBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'SaleReturn
            If radAll.Checked Then
                tblTemp = SaleReturnBus.GetListTable()
            Else
                tblTemp = SaleReturnBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'SaleReturnDetail
            If radAll.Checked Then
                tblTemp = SaleReturnDetailBus.GetListTable()
            Else
                tblTemp = SaleReturnDetailBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'ExportVendor
            If radAll.Checked Then
                tblTemp = ExportVendorBus.GetListTable()
            Else
                tblTemp = ExportVendorBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'ExportVendorDetail
            If radAll.Checked Then
                tblTemp = ExportVendorDetailBus.GetListTable()
            Else
                tblTemp = ExportVendorDetailBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'AddDebitCustomer
            If radAll.Checked Then
                tblTemp = AddDebitCustomerBus.GetListTable()
            Else
                tblTemp = AddDebitCustomerBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'AddDebitVendor
            If radAll.Checked Then
                tblTemp = AddDebitVendorBus.GetListTable()
            Else
                tblTemp = AddDebitVendorBus.ListInTimePeriod(dtpFirstDate, dtpLastDate)
            End If
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            'Expense
            tblTemp = ExpenseBus.GetListTable()
            _mCopyDataForTable(tblTemp, strFolder + "\" + tblTemp.TableName + ".xml")

            Dim xmlDoc As XmlDocument = Nothing

            Application.DoEvents()
        Catch ex As Exception
            mShowException(ex)
        Finally
            ' The form is hidden, not disposed, so the next copy can show the same instance again.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one DataTable to strPath as UTF-16 XML. A Nothing table writes no file, and an
    ''' existing file of the same name is truncated and replaced because of FileMode.Create.
    ''' </summary>
    Private Sub _mCopyDataForTable(ByVal tbl As System.Data.DataTable, _
        ByVal strPath As String)
        If tbl Is Nothing Then Exit Sub
        Using fStream As New FileStream(strPath, FileMode.Create)
            Using xWriter As New XmlTextWriter(fStream, Encoding.Unicode)
                ' WriteSchema puts an inline XSD before the rows, so column names and types are
                ' stored along with the data.
                tbl.WriteXml(xWriter, XmlWriteMode.WriteSchema)
                ' Closing the writer flushes it; the Using blocks still dispose the writer and the
                ' stream if WriteXml throws.
                xWriter.Close()
            End Using
        End Using
    End Sub
#End Region
End Class
