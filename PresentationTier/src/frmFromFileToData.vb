' Restores backed-up data by reading every XML file in a user-chosen folder and saving its rows
' through the business-tier Save methods. The folder button stores the chosen path in mFolder. The
' accept button then calls mFromFileToData and shows a success message only if that call left
' mRestoreFailed false. Each file's name picks the table: the file is parsed into a DataSet, each
' row of its first table becomes the matching entity, and the entity is passed to that table's
' Save. A shared waiting form stays visible while the import runs and is hidden afterwards.
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Public Class frmFromFileToData

    ''' <summary>
    ''' Holds the folder chosen through the folder dialog, or an empty string when none is chosen.
    ''' It is read by both the accept check and the import loop.
    ''' </summary>
    Private mFolder As String = String.Empty
    ''' <summary>
    ''' Set to True only by the Catch in mFromFileToData and cleared at its start, so after each
    ''' call it reflects that call alone.
    ''' </summary>
    Private mRestoreFailed As Boolean = False

#Region " Contructor & Destructor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent, once the form and its controls have been built.
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Event of control"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Guards against an empty folder, runs the restore, and reports success. Failures are reported
    ''' inside mFromFileToData.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click

        ' Trim catches a path made only of spaces as well as the empty string left after a
        ' cancelled dialog.
        If mFolder.Trim = String.Empty Then
            mShowMessage(EnumResMessage.CHONTHUMUCBACKUPDULIEU, String.Empty, EnumTitleMessageBox.WARNING, String.Empty)
            btnAccept.Focus()
            Exit Sub
        End If

        mFromFileToData(mFolder)
        ' mFromFileToData catches and reports its own errors, so success is only shown when it
        ' did not stop on an exception.
        If Not mRestoreFailed Then
            mShowMessage(EnumResMessage.CHUYENDULIEUTUFILETHANHCONG, String.Empty, EnumTitleMessageBox.INFORMATION, String.Empty)
        End If
    End Sub


    ''' <summary>
    ''' The path is cleared before the dialog opens, so Cancel leaves no folder selected rather than
    ''' keeping the previous one. The text box is refreshed in both cases.
    ''' </summary>
    Private Sub btnFolderData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderData.Click
        mFolder = String.Empty
        If folderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mFolder = folderBrowser.SelectedPath
        End If
        txtPath.Text = mFolder
    End Sub
#End Region

#Region "Fill Data"
    ''' <summary>
    ''' Imports each top-level file of mFolder whose extension matches EnumType.XML, one table per
    ''' file. Any exception stops the whole run, and rows saved before the failure are not undone
    ''' here.
    ''' </summary>
    Private Sub mFromFileToData(ByVal folderName As String)
        mRestoreFailed = False
        Try
            ' mFrmWaiting is shared state; it is created on first use and only hidden afterwards,
            ' so later calls show the same instance again.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If

            ' Lets the waiting form paint before the long, blocking import loop starts on the UI
            ' thread.
            Application.DoEvents()


            Dim fileToRead As New IO.DirectoryInfo(mFolder)
            Dim fileInxml As IO.FileInfo
            ' GetFiles without arguments lists only the folder's own files, not subfolders. Its
            ' order is not guaranteed, so tables may be saved in any order, for example detail
            ' rows before their header rows.
            Dim fileList As IO.FileInfo() = fileToRead.GetFiles
            Dim dDataTable As New DataTable
            Dim strTableName As String = String.Empty
            For Each fileInxml In fileList
                ' Lowercasing the extension lets upper- or mixed-case file extensions match,
                ' provided EnumType.XML is lowercase.
                If fileInxml.Extension.ToLower = EnumType.XML Then
                    ' Replace removes every occurrence of the extension text from the lowercased
                    ' name, not just the trailing one. What remains is matched against the
                    ' EnumTableName cases below.
                    strTableName = fileInxml.Name.ToLower.Replace(EnumType.XML, String.Empty)
                    Dim ds As New DataSet()
                    Dim xmlSettings As New Xml.XmlReaderSettings()
                    ' With DTDs prohibited, a file containing a DOCTYPE makes the reader throw.
                    ' The outer Catch then ends the whole restore, not just that file.
                    xmlSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
                    ' With no resolver, the reader does not fetch any external resource the XML
                    ' refers to.
                    xmlSettings.XmlResolver = Nothing
                    ' The Using block closes the file once ReadXml has finished, before any rows
                    ' are saved.
                    Using xmlReader As Xml.XmlReader = Xml.XmlReader.Create(mFolder & BACKSLASH & fileInxml.Name, xmlSettings)
                        ' ReadXml infers a schema from the content. A file with several element
                        ' groups can yield several tables, but only the first is used below.
                        ds.ReadXml(xmlReader)
                    End Using
                    ' A file that yields no table gets an empty DataTable, so its case loop saves
                    ' nothing instead of failing on Tables(0).
                    If ds.Tables.Count > 0 Then
                        dDataTable = ds.Tables(0)
                    Else
                        dDataTable = New DataTable
                    End If

                    ' Names listed with Continue For are skipped on purpose. A name matching no
                    ' case also saves nothing, because Select Case has no Case Else.
                    Select Case strTableName.ToLower
                        Case EnumTableName.baoHongHang
                            Continue For
                        Case EnumTableName.bookEntry
                            Continue For
                        Case EnumTableName.categories
                            ' Each case follows the same pattern: build the entity from the
                            ' DataRow, then call that table's Save. An exception from either step
                            ' aborts all remaining rows and files.
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New CategoriesEntity(dRow)
                                CategoriesBus.Save(mEntity)
                            Next

                        Case EnumTableName.config
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ConfigEntity(dRow)
                                ConfigBus.Save(mEntity)
                            Next

                        Case EnumTableName.controlText
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ControlTextEntity(dRow)
                                ControlTextBus.Save(mEntity)
                            Next

                        Case EnumTableName.customer
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New CustomerEntity(dRow)
                                CustomerBus.Save(mEntity)
                            Next

                        Case EnumTableName.employee
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New EmployeeEntity(dRow)
                                EmployeeBus.Save(mEntity)
                            Next


                        Case EnumTableName.export
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExportEntity(dRow)
                                ExportBus.Save(mEntity)
                            Next

                        Case EnumTableName.exportDetail
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExportDetailEntity(dRow)
                                ExportDetailBus.Save(mEntity)
                            Next

                        Case EnumTableName.exportType
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExportTypeEntity(dRow)
                                ExportTypeBus.Save(mEntity)
                            Next

                        ' These names are skipped along with the other Continue For cases, so
                        ' their backup files are ignored.
                        Case EnumTableName.hoaDonTaiChinh
                            Continue For
                        Case EnumTableName.import
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ImportEntity(dRow)
                                ImportBus.Save(mEntity)
                            Next

                        Case EnumTableName.importDetail
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ImportDetailEntity(dRow)
                                ImportDetailBus.Save(mEntity)
                            Next

                        Case EnumTableName.importType
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ImportTypeEntity(dRow)
                                ImportTypeBus.Save(mEntity)
                            Next

                        Case EnumTableName.inventories
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New InventoriesEntity(dRow)
                                InventoriesBus.Save(mEntity)
                            Next

                        Case EnumTableName.payableBalance
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New PayableBalanceEntity(dRow)
                                PayableBalanceBus.Save(mEntity)
                            Next


                        Case EnumTableName.payment
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New PaymentEntity(dRow)
                                PaymentBus.Save(mEntity)
                            Next

                        ' Skipped; a pictures backup file is never restored by this loop.
                        Case EnumTableName.pictures
                            Continue For

                        Case EnumTableName.product
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ProductEntity(dRow)
                                ProductBus.Save(mEntity)
                            Next

                        ' Skipped; productDetail rows are not restored from file.
                        Case EnumTableName.productDetail
                            Continue For

                        Case EnumTableName.receipt
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ReceiptEntity(dRow)
                                ReceiptBus.Save(mEntity)
                            Next

                        Case EnumTableName.receivableBalance
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ReceivableBalanceEntity(dRow)
                                ReceivableBalanceBus.Save(mEntity)
                            Next

                        Case EnumTableName.store
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New StoreEntity(dRow)
                                StoreBus.Save(mEntity)
                            Next

                        ' Skipped like the other Continue For cases.
                        Case EnumTableName.themTienNo
                            Continue For

                        Case EnumTableName.unit
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New UnitEntity(dRow)
                                UnitBus.Save(mEntity)
                            Next

                        Case EnumTableName.user
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New UserEntity(dRow)
                                UserBus.Save(mEntity)
                            Next


                        Case EnumTableName.vendor
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New VendorEntity(dRow)
                                VendorBus.Save(mEntity)
                            Next

                        ' Order, addDebit, saleReturn, exportVendor and expense tables follow the
                        ' same row-to-entity-to-Save pattern as the earlier cases.
                        Case EnumTableName.order
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New OrderEntity(dRow)
                                OrderBus.Save(mEntity)
                            Next

                        Case EnumTableName.orderDetail
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New OrderDetailEntity(dRow)
                                OrderDetailBus.Save(mEntity)
                            Next

                        Case EnumTableName.addDebitCustomer
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New AddDebitCustomerEntity(dRow)
                                AddDebitCustomerBus.Save(mEntity)
                            Next

                        Case EnumTableName.addDebitVendor
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New AddDebitVendorEntity(dRow)
                                AddDebitVendorBus.Save(mEntity)
                            Next

                        Case EnumTableName.saleReturn
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New SaleReturnEntity(dRow)
                                SaleReturnBus.Save(mEntity)
                            Next

                        Case EnumTableName.saleReturnDetail
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New SaleReturnDetailEntity(dRow)
                                SaleReturnDetailBus.Save(mEntity)
                            Next

                        Case EnumTableName.exportVendor
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExportVendorEntity(dRow)
                                ExportVendorBus.Save(mEntity)
                            Next

                        Case EnumTableName.exportVendorDetail
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExportVendorDetailEntity(dRow)
                                ExportVendorDetailBus.Save(mEntity)
                            Next

                        Case EnumTableName.expense
                            For Each dRow As DataRow In dDataTable.Rows
                                Dim mEntity As New ExpenseEntity(dRow)
                                ExpenseBus.Save(mEntity)
                            Next
                    End Select
                End If
            Next
            ' Processes pending window messages once the loop ends, before the waiting form is
            ' hidden.
            Application.DoEvents()

        Catch ex As Exception
            ' Raising the flag here makes btnAccept_Click skip the success message after the
            ' exception has been shown.
            mRestoreFailed = True
            mShowException(ex)
        Finally
            ' This runs on success and on failure, so the waiting form never stays visible. It is
            ' hidden rather than disposed so the next run can reuse it.
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub


#End Region

#Region "Change Language"
    ''' <summary>
    ''' Fills the form's control texts for the language held in mStrLang each time the form loads.
    ''' </summary>
    Private Sub frmFromFileToData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
    End Sub
#End Region


End Class
