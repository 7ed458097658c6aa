' Exports the application's business data to a chosen folder as one XML file per table, each
' carrying its schema. The user picks a folder with btnSaveFolder, which stores it in mLinkFolder;
' btnAccept checks that a folder exists and calls the folder overload of mFromDataToFile. That
' overload fetches each table from a business-tier class and passes it to the DataTable overload,
' which writes the file. radAll and radByTime decide whether transactional tables are exported
' whole or filtered by the date range, and chkGetOpenData adds the inventory and balance tables.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Public Class frmFromDataToFile
    ''' <summary>
    ''' Holds the folder picked in the dialog, or empty when none has been chosen; btnAccept refuses
    ''' to export while it is blank.
    ''' </summary>
    Private mLinkFolder As String = String.Empty
    ''' <summary>
    ''' Set by the folder overload of mFromDataToFile and read by btnAccept straight afterwards, so
    ''' the success message appears only when no exception was caught.
    ''' </summary>
    Private mExportFailed As Boolean = False
    Public Sub New()
        InitializeComponent()
        Call mCloseOnEscape(Me)
    End Sub
  
    Private Sub frmFromDataToFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mFillTitleControl(Me, mStrLang)
        ' Defaults the date range to the whole month of mDateWorking, built from its month and
        ' year, so a filtered export starts out covering the working month.
        datFromDate.Value = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
        datToDate.Value = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSaveFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFolder.Click
        ' Clearing first means a cancelled dialog leaves no folder selected, and txtPath is
        ' blanked to match, so Accept will then refuse.
        mLinkFolder = String.Empty
        If folderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mLinkFolder = folderBrowser.SelectedPath
        End If
        txtPath.Text = mLinkFolder
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Trimming makes a whitespace-only path count as no folder at all.
        If mLinkFolder.Trim() = String.Empty Then
            Call mShowMessage("Please select location of data", , "MsgLocationData", )
            btnAccept.Focus()
            Return
        End If

        Call mFromDataToFile(mLinkFolder)
        ' Returns silently on failure because the exception has already been shown to the user by
        ' mShowException.
        If mExportFailed Then Return
        Call mShowMessage("Export data successful", , "MsgExportDataSuccessful", )
    End Sub

    ''' <summary>
    ''' Only the newly checked button acts; the radio button losing its check does nothing. The
    ''' export reads radAll.Checked, not whether the date pickers are enabled.
    ''' </summary>
    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        If radAll.Checked Then
            datFromDate.Enabled = False
            datToDate.Enabled = False
        End If
    End Sub
    Private Sub radByTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radByTime.CheckedChanged
        If radByTime.Checked Then
            datFromDate.Enabled = True
            datToDate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and exports every table in a fixed order. The shared mFrmWaiting form
    ''' is created once and reused on later runs, then hidden in Finally.
    ''' </summary>
    Private Sub mFromDataToFile(ByVal linkFolder As String)
        mExportFailed = False
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Gives the waiting form a chance to paint before the long, blocking series of queries
            ' and file writes begins.
            Application.DoEvents()

            ' The dates are read once, so every filtered table uses the same range.
            Dim fromDate As DateTime = datFromDate.Value
            Dim toDate As DateTime = datToDate.Value
            Dim dt As DataTable

            dt = AuthoritiesBus.getListTable()
            ' Each file is named after its table, for example folder D:\Out with table Product
            ' gives D:\Out\Table_Product.xml, so an existing export in the same folder is replaced
            ' file by file.
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            dt = CategoriesBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            dt = ConfigBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            dt = ControlTextBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            dt = CustomerBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            dt = EmployeeBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            ' For transactional tables, radAll exports everything; otherwise ListInTimePeriod
            ' returns only rows between fromDate and toDate. Reference tables such as categories
            ' and products are always exported in full.
            If radAll.Checked = True Then
                dt = ExportBus.GetListTable()
            Else
                dt = ExportBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = ExportDetailBus.GetListTable()
            Else
                dt = ExportDetailBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = ExportTypeBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = ImportBus.GetListTable()
            Else
                dt = ImportBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            If radAll.Checked = True Then
                dt = ImportDetailBus.GetListTable()
            Else
                dt = ImportDetailBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = ImportTypeBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            ' Inventories, PayableBalance and ReceivableBalance are exported only when
            ' chkGetOpenData is checked, and then always in full regardless of the time option.
            If chkGetOpenData.Checked Then
                dt = InventoriesBus.GetListTable()
                mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            End If
            If chkGetOpenData.Checked Then
                dt = PayableBalanceBus.GetListTable()
                mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            End If
            If radAll.Checked = True Then
                dt = PaymentBus.GetListTable()
            Else
                dt = PaymentBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = ProductBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = ReceiptBus.GetListTable()
            Else
                dt = ReceiptBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If chkGetOpenData.Checked Then
                dt = ReceivableBalanceBus.GetListTable()
                mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")
            End If

            dt = StoreBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = UnitBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = UserBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = VendorBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = OrderBus.GetListTable()
            Else
                dt = OrderBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = OrderDetailBus.GetListTable()
            Else
                dt = OrderDetailBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")


            If radAll.Checked = True Then
                dt = SaleReturnBus.GetListTable()
            Else
                dt = SaleReturnBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = SaleReturnDetailBus.GetListTable()
            Else
                dt = SaleReturnDetailBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = ExportVendorBus.GetListTable()
            Else
                dt = ExportVendorBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = ExportVendorDetailBus.GetListTable()
            Else
                dt = ExportVendorDetailBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = AddDebitCustomerBus.GetListTable()
            Else
                dt = AddDebitCustomerBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            If radAll.Checked = True Then
                dt = AddDebitVendorBus.GetListTable()
            Else
                dt = AddDebitVendorBus.ListInTimePeriod(fromDate, toDate)
            End If
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            dt = ExpenseBus.GetListTable()
            mFromDataToFile(dt, linkFolder & "\Table_" & dt.TableName & ".xml")

            Application.DoEvents()
        Catch ex As Exception
            ' Any exception stops the run at that table. Files written before it remain in the
            ' folder, so a failed export can leave a partial set.
            mExportFailed = True
            Call mShowException(ex)
        Finally
            ' Hiding rather than closing keeps the shared waiting form alive for reuse; this runs
            ' on success and failure alike.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes one table to pathFile as Unicode XML. A Nothing table is skipped without creating a
    ''' file.
    ''' </summary>
    Private Sub mFromDataToFile(ByVal dt As DataTable, ByVal pathFile As String)
        If (dt Is Nothing) Then Return
        ' FileMode.Create overwrites any existing file at the same path, and an invalid path
        ' throws an exception that reaches the caller's Catch.
        Dim fs As New System.IO.FileStream(pathFile, System.IO.FileMode.Create)
        Dim writer As New System.Xml.XmlTextWriter(fs, System.Text.Encoding.Unicode)
        Try
            ' WriteSchema puts the table's schema in the file ahead of the rows, so the table can
            ' be read back with its column types and not just as plain text.
            dt.WriteXml(writer, System.Data.XmlWriteMode.WriteSchema)
        Finally
            ' Closing the XmlTextWriter also closes the FileStream beneath it, releasing the file
            ' even when WriteXml throws.
            writer.Close()
        End Try
    End Sub
End Class
