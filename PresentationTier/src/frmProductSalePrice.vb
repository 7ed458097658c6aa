' Lets the user view and maintain sale prices per customer and date, with three price columns for
' each product. Choosing a customer fills the date list, and choosing a date loads the grid
' through ProductSalePriceBus. The field c_strIO holds the current mode: SetIO applies the control
' layout for it, and btnEdit and btnExit change meaning with it (edit or save, close or cancel).
' Saving writes every grid row back and then reloads the dates. Excel export fills a copy of a
' template through interop, and import bulk-copies a sheet into a temp table before
' ProductSalePriceBus.TempToProductSalePrice runs.
Imports System.Data.SqlClient
Imports EntityTier
Imports System.IO
Imports System.Windows.Forms
Imports SMmodule
Imports BussinessTier

Public Class frmProductSalePrice
    ''' <summary>
    ''' Current mode of the form. It starts with the browsing value, btnAdd_Click and btnEdit_Click
    ''' switch it to the add or edit value, and SetIO, btnEdit_Click and btnExit_Click compare it
    ''' after ToUpper.
    ''' </summary>
    Dim c_strIO As String = g.ax(736423642)
    Dim m_strID As String = String.Empty
    Dim m_intIndex As Integer
    ''' <summary>
    ''' Caption texts, handed in pairs to mSetCaptionForButton so that btnEdit and btnExit can show
    ''' different captions when the mode changes.
    ''' </summary>
    Dim c_strEdit As String = g.ax(736423617)
    Dim c_strSave As String = g.ax(736423600)
    Dim c_strCancel As String = g.ax(736423596)
    Dim c_strDel As String = g.ax(736423579)
    Dim c_strOk As String = g.ax(736423575)
    Dim c_strIO_Add As String = g.ax(736423556)
    Dim c_strIO_Edit As String = g.ax(736427594)
    Dim c_strIO_Cancel As String = g.ax(736422245)
    Dim c_strIO_Save As String = g.ax(736427577)
    ''' <summary>
    ''' LightYellow marks search controls locked during add or edit, and White marks them editable
    ''' in browse mode.
    ''' </summary>
    Dim cl_soLieuDc As Color = Color.LightYellow
    Dim cl_soLieuTt As Color = Color.White
    ''' <summary>
    ''' Items for cboSearch. LoadComboBox appends to this list without clearing it, which is why it
    ''' runs only once, from Load.
    ''' </summary>
    Dim arrCbo As New ArrayList()
    ''' <summary>
    ''' Lowered while cboSearch is being filled and raised again afterwards.
    ''' </summary>
    Dim m_blnCbo As Boolean = False
    Dim m_blnCbo2 As Boolean = False
    Dim m_dtbItems As New DataTable
    Dim m_strIO As String
    Dim m_itemID As String
    ''' <summary>
    ''' Guard flags that are False while LoadCboDate or LoadCboCustomer rebinds a combo, so the
    ''' SelectedIndexChanged handlers ignore events raised by the binding itself.
    ''' </summary>
    Dim m_cboCustomer As Boolean = False
    Dim m_cbo As Boolean = False


#Region "Form"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call mCloseOnEscape(Me)

    End Sub
    ''' <summary>
    ''' Stores the item ID that Load and SetIO pass to mSetRightForm.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        Call mCloseOnEscape(Me)
        m_itemID = _itemID
    End Sub
#End Region
#Region "Handles"
    ''' <summary>
    ''' The order matters: customers are bound with no selection, the grid gets an empty customer
    ''' and today's date, and then selecting the first customer fires
    ''' cboCustomer_SelectedIndexChanged with m_cbo already True, which fills the dates and selects
    ''' the first one, which in turn loads the grid.
    ''' </summary>
    Private Sub frmAdvancePayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call mSetRightForm(Me, m_itemID)
        Call mFillTitleControl(Me, mStrLang)
        Call SetIO(c_strIO)
        Call LoadComboBox()
        Call LoadCboCustomer()
        Call LoadDataGridView("", Now.Date())
        If Me.cboCustomer.Items.Count > 0 Then
            Me.cboCustomer.SelectedIndex = 0
        End If

        ' Puts the date picker exactly over the date combo, and SetIO shows one or the other
        ' depending on the mode.
        dtpDate.Location = cboDate.Location
    End Sub

    ''' <summary>
    ''' Applies the control layout for a mode value; a value matching no case leaves every control
    ''' unchanged. The add and edit branches are identical, and the mode value only matters to the
    ''' button handlers.
    ''' </summary>
    Private Sub SetIO(ByVal _strIO As String)
        Select Case _strIO.ToUpper()
            Case g.ax(736423642)
                cboSearch.Enabled = True
                cboSearch.BackColor = cl_soLieuTt
                cboDate.Enabled = True
                cboDate.BackColor = cl_soLieuTt

                txtSearch.ReadOnly = False
                txtSearch.BackColor = cl_soLieuTt

                dg.AllowUserToAddRows = False
                dg.AllowUserToDeleteRows = False
                dg.ReadOnly = True

                dtpDate.Visible = False
                cboDate.Visible = True

                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnExit.Enabled = True

                btnSearch.Enabled = True
                btnExportExcel.Enabled = True
                btnImportExcel.Enabled = True
                btnAddProduct2.Enabled = False

                ' Runs after the buttons have been enabled, so whatever it sets on the form takes
                ' precedence over the lines above it.
                Call mSetRightForm(Me, m_itemID)

            Case g.ax(736421666)
                txtSearch.ReadOnly = True
                txtSearch.BackColor = cl_soLieuDc
                cboDate.Enabled = False
                cboDate.BackColor = cl_soLieuDc
                cboSearch.Enabled = False
                cboSearch.BackColor = cl_soLieuDc

                dtpDate.Visible = True
                cboDate.Visible = False

                ' The grid becomes editable except for the ID, name and unit columns, so only the
                ' price columns can be typed into. AllowUserToAddRows stays False from browse
                ' mode, so there is no blank new-row line.
                With dg
                    .ReadOnly = False
                    .Columns(colProductID.Name).ReadOnly = True
                    .Columns(colProductName.Name).ReadOnly = True
                    .Columns(colUnit.Name).ReadOnly = True

                End With

                btnAdd.Enabled = False
                btnEdit.Enabled = True
                btnDelete.Enabled = False
                btnExit.Enabled = True

                btnSearch.Enabled = False
                btnExportExcel.Enabled = False
                btnImportExcel.Enabled = False
                btnAddProduct2.Enabled = True
            Case g.ax(736421660)
                txtSearch.ReadOnly = True
                txtSearch.BackColor = cl_soLieuDc
                cboDate.Enabled = False
                cboDate.BackColor = cl_soLieuDc
                cboSearch.Enabled = False
                cboSearch.BackColor = cl_soLieuDc

                dtpDate.Visible = True
                cboDate.Visible = False

                With dg
                    .ReadOnly = False
                    .Columns(colProductID.Name).ReadOnly = True
                    .Columns(colProductName.Name).ReadOnly = True
                    .Columns(colUnit.Name).ReadOnly = True
                End With

                btnAdd.Enabled = False
                btnEdit.Enabled = True
                btnDelete.Enabled = False
                btnExit.Enabled = True

                btnSearch.Enabled = False
                btnExportExcel.Enabled = False
                btnImportExcel.Enabled = False
                btnAddProduct2.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Builds two search options; cboSearch index 0 filters by product ID and index 1 by product
    ''' name in the search handler.
    ''' </summary>
    Private Sub LoadComboBox()
        Dim objItem1 As New ObjectForComboBox(g.ax(736422635), g.ax(736425316), g.ax(736425303))
        arrCbo.Add(objItem1)
        Dim objItem2 As New ObjectForComboBox(g.ax(736425283), g.ax(736425278), g.ax(736425250))
        arrCbo.Add(objItem2)
        m_blnCbo = False
        Call mLoadComboBox(Me.cboSearch, arrCbo, g.ax(736420035), g.ax(736425232), g.ax(736425229))
        m_blnCbo = True
    End Sub

    ''' <summary>
    ''' Binds the dates for a customer and then sets SelectedIndex to -1, so callers must select
    ''' index 0 themselves to trigger a grid load.
    ''' </summary>
    Private Sub LoadCboDate(ByVal _CustomerID As String)
        m_cboCustomer = False
        Dim tbl As DataTable = ProductSalePriceBus.GetListDateByCustomerID(_CustomerID)
        cboDate.DisplayMember = g.ax(736403190)
        cboDate.ValueMember = g.ax(736403190)
        cboDate.DataSource = tbl
        cboDate.SelectedIndex = -1
        m_cboCustomer = True
    End Sub

    ''' <summary>
    ''' Binds all customers with no selection while m_cbo is False, so
    ''' cboCustomer_SelectedIndexChanged skips reloading dates during the binding.
    ''' </summary>
    Private Sub LoadCboCustomer()
        m_cbo = False
        Dim tbl As DataTable = CustomerBus.GetListTable()
        cboCustomer.DisplayMember = g.ax(736427615)
        cboCustomer.ValueMember = g.ax(736422635)
        cboCustomer.DataSource = tbl
        cboCustomer.SelectedIndex = -1
        m_cbo = True
    End Sub
    Private Sub cboDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDate.SelectedIndexChanged
        ' Ignores events raised while either combo is being rebound.
        If m_cboCustomer = False Or m_cbo = False Then Exit Sub
        LoadDataGridView(cboCustomer.SelectedValue & String.Empty, cboDate.Text)
    End Sub
    ''' <summary>
    ''' Unbinds first, then binds the new table. With AutoGenerateColumns False, only the designer
    ''' columns such as colProductID and colSalePrice are shown.
    ''' </summary>
    Private Sub LoadDataGridView(ByVal _CustomerID As String, ByVal _date As Date)
        dg.DataSource = Nothing
        Dim tbl As DataTable = ProductSalePriceBus.ListTableByCustomerID_Date(_CustomerID, _date)
        dg.AutoGenerateColumns = False
        dg.DataSource = tbl
    End Sub
    ''' <summary>
    ''' Starts a new price list: the grid's table is emptied in memory only, and products are then
    ''' added through btnAddProduct2. If nothing is bound yet, an empty-customer load supplies a
    ''' table with the right columns, so the DirectCast below has a table to clear.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        c_strIO = g.ax(736421666)
        Call SetIO(c_strIO)
        If dg.DataSource Is Nothing Then Call LoadDataGridView("", Now.Date())
        DirectCast(dg.DataSource, DataTable).Clear()
        ' btnEdit and btnExit get the second caption pair and icon 2; btnEdit_Click and
        ' btnExit_Click restore icon 1 on the way back to browse mode.
        Call mSetCaptionForButton(btnEdit, c_strCancel, c_strDel)
        Call mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        Call mSetCaptionForButton(btnExit, c_strIO_Edit, c_strIO_Cancel)
        Call mSetIconButton(btnExit, 2)
        ' New prices default to today's date, which SaveData reads from dtpDate.
        dtpDate.Value = Date.Now.Date

    End Sub
    ''' <summary>
    ''' In browse mode this closes the form. In add or edit mode it drops unsaved grid changes by
    ''' returning to browse mode and reloading the selected customer and date from the database when
    ''' any date exists.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim _strCaption As String = c_strIO.ToUpper()
        Select Case _strCaption

            Case g.ax(736423642)
                Me.Close()

            Case g.ax(736421660), g.ax(736421666)
                c_strIO = g.ax(736423642)
                Call SetIO(c_strIO)
                If Me.cboDate.Items.Count > 0 Then
                    Call LoadDataGridView(cboCustomer.SelectedValue & String.Empty, cboDate.Text)
                End If

                Call mSetCaptionForButton(btnEdit, c_strEdit, c_strSave)
                Call mSetCaptionForButton(btnExit, c_strOk, c_strIO_Add)
                Call mSetIconButton(btnEdit, 1)
                Call mSetIconButton(btnExit, 1)
        End Select

    End Sub

    ''' <summary>
    ''' In browse mode this enters edit mode for the selected date. In add or edit mode it saves
    ''' every grid row, returns to browse mode and reloads the dates.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim _strCaption As String = c_strIO.ToUpper()
        Select Case _strCaption
            Case g.ax(736423642)
                ' Editing needs an existing date, because cboDate.Text is parsed with CDate just
                ' below.
                If Me.cboDate.SelectedIndex < 0 Then Exit Sub
                c_strIO = g.ax(736421660)
                Call SetIO(c_strIO)
                dg.Focus()
                ' The picker starts at the date being edited, so the saved rows keep that date
                ' unless the user changes it.
                dtpDate.Value = CDate(cboDate.Text)
                Call mSetCaptionForButton(btnEdit, c_strCancel, c_strDel)
                Call mSetIconButton(btnEdit, 2)
                Call mSetCaptionForButton(btnExit, c_strIO_Edit, c_strIO_Cancel)
                Call mSetIconButton(btnExit, 2)

            Case g.ax(736421660), g.ax(736421666)
                Call SaveData()
                c_strIO = g.ax(736423642)
                Call SetIO(c_strIO)
                ' Rebinding leaves no date selected, and setting index 0 then fires
                ' cboDate_SelectedIndexChanged with both guard flags True, reloading the grid for
                ' the first date in the list.
                LoadCboDate(cboCustomer.SelectedValue & String.Empty)
                If Me.cboDate.Items.Count > 0 Then
                    Me.cboDate.SelectedIndex = 0
                End If

                Call mSetCaptionForButton(btnEdit, c_strEdit, c_strSave)
                Call mSetCaptionForButton(btnExit, c_strOk, c_strIO_Add)
                Call mSetIconButton(btnEdit, 1)
                Call mSetIconButton(btnExit, 1)
        End Select
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Call ExcelToSQL()
    End Sub
    ''' <summary>
    ''' Exports the grid's customer and date to Excel despite its name: a template is copied to a
    ''' new temp file, filled in one range write and opened for the user. bSysInfoSet makes sure
    ''' mSetSystemInfo_V runs in the Catch only if mSetSystemInfo_E ran.
    ''' </summary>
    Private Sub ExcelToSQL()
        Dim excelApp As New Excel.ApplicationClass
        Dim excelWorkbook As Excel.Workbook = Nothing
        Dim bSysInfoSet As Boolean = False
        Try
#Region "Declare"

            Dim excelWorksheet As Excel.Worksheet
            Dim intRow As Integer
            Dim intCol As Integer
            Dim strNameSheet, strCellTarget As String
            Dim arrValue(,) As Object
            Dim myData As DataTable
            Dim FullFileName As String
#End Region
            ' Reuses the shared waiting form if it exists, and DoEvents lets it paint before the
            ' slow work starts.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            myData = ProductSalePriceBus.ListForExcel(cboCustomer.SelectedValue & String.Empty, CDate(cboDate.Text))
            Dim SourceName As String = mStrReportFolder & g.ax(736372496)

            ' Year, month, day, hour, minute and millisecond are appended without padding or
            ' separators to make a fresh file name in the temp folder.
            FullFileName = mTempFolder & g.ax(736372725) & _
            Date.Now.Year.ToString & _
            Date.Now.Month.ToString & _
            Date.Now.Day.ToString & _
            Date.Now.Hour.ToString & _
            Date.Now.Minute.ToString & _
            Date.Now.Millisecond.ToString & _
            g.ax(736403997)

            ' The template is never written to; only the copy is. If the template is missing,
            ' Excel is shut down before leaving.
            If System.IO.File.Exists(SourceName) = True Then
                System.IO.File.Copy(SourceName, FullFileName)
            Else
                mShowMessage(String.Empty, String.Empty, g.ax(736403976), mStrCaptionMessage)
                excelApp.Quit()
                mReleaseComObject(excelApp)
                Exit Sub
            End If
            Call mSetSystemInfo_E()
            bSysInfoSet = True
            excelWorkbook = excelApp.Workbooks.Open(FullFileName)   'open excel fine de ghi
            excelWorksheet = excelWorkbook.ActiveSheet
            strNameSheet = String.Empty
            ' The first bound is Rows.Count, which gives Rows.Count + 1 rows, while columns run
            ' from 0 to Columns.Count - 1.
            ReDim arrValue(myData.Rows.Count(), myData.Columns.Count() - 1)

            For intCol = 0 To myData.Columns.Count() - 1
                For intRow = 0 To myData.Rows.Count() - 1
                    arrValue(intRow, intCol) = myData.Rows(intRow).ItemArray(intCol)
                Next
            Next
            Dim strColEnd As String = String.Empty
            strColEnd = mExcelColName(myData.Columns.Count)
            ' The range end comes from the column count and the row count: for 3 rows and 6
            ' columns, the format receives mExcelColName(6) and 4.
            strCellTarget = String.Format(g.ax(736404175), strColEnd, myData.Rows.Count + 1)
            ' One Value2 assignment writes the whole block in a single interop call instead of one
            ' call per cell.
            excelWorksheet.Range(strCellTarget).Value2 = arrValue
            excelWorksheet = Nothing

            excelWorkbook.Save()
            excelWorkbook.Close(False)
            mReleaseComObject(excelWorkbook)
            excelWorkbook = Nothing

            excelApp.Quit()
            mReleaseComObject(excelApp)
            ' Collecting after the COM objects are released helps the Excel process exit before
            ' the file is opened again.
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            Application.DoEvents()
            ' Opens the filled copy with the application associated with its extension.
            System.Diagnostics.Process.Start(FullFileName)
            Call mSetSystemInfo_V()
        Catch ex As Exception
            If bSysInfoSet Then Call mSetSystemInfo_V()
            ' On failure the workbook is closed without saving, Excel is quit and released, and
            ' the error is shown.
            If excelWorkbook IsNot Nothing Then
                excelWorkbook.Close(False)
                mReleaseComObject(excelWorkbook)
            End If
            excelApp.Quit()
            mReleaseComObject(excelApp)
            mShowException(ex)
        Finally
            ' Runs on every path, including the early Exit Sub when the template is missing.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    Private Sub btnImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        Call LoadExcel()
    End Sub

    ''' <summary>
    ''' Imports prices from a chosen sheet: the temp table is emptied, the sheet is bulk-copied into
    ''' it, and ProductSalePriceBus.TempToProductSalePrice then moves the rows. Cancelling the
    ''' dialog leaves before the waiting form is shown, and every Exit Sub inside Try still passes
    ''' through Finally, which hides it.
    ''' </summary>
    Private Sub LoadExcel()
        Try
            Dim fd As New OpenFileDialog
            fd.Title = g.ax(736425838)
            fd.Filter = g.ax(736425814)
            fd.DefaultExt = g.ax(736425760)
            fd.FilterIndex = 1
            fd.FileName = String.Empty
            If fd.ShowDialog() = DialogResult.Cancel Then Exit Sub
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim strFileName As String = fd.FileName
            If strFileName = String.Empty Then Exit Sub
            If System.IO.File.Exists(strFileName) = False Then Exit Sub

            ' The temp table is cleared before the copy, so rows from an earlier import are not
            ' moved a second time.
            ProductSalePriceBus.DeleteProductSalePriceTemp()

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            strFileName = fd.FileName
            If strFileName = String.Empty Then Exit Sub
            If System.IO.File.Exists(strFileName) = False Then Exit Sub

            ' Only the first 4 sheet columns are mapped into the temp table.
            CopyTable(strFileName, g.ax(736372702), 4)
            ProductSalePriceBus.TempToProductSalePrice()

        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try

    End Sub
    ''' <summary>
    ''' Streams a sheet's rows into a SQL Server table. The connection string is chosen by the text
    ''' after the last occurrence of the separator value; if that separator is absent, LastIndexOf
    ''' returns -1 and Substring throws.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)
        ' Truy van lay du lieu
        Dim strQuery As String = g.ax(736410941)
        ' Neu la file Excel
        Dim strExcelConn As String
        If (filePath.Substring(filePath.LastIndexOf(g.ax(736422183))).ToLower() = g.ax(736410907)) Then
            strExcelConn = g.ax(736410903) + filePath + g.ax(736411100)
        Else
            strExcelConn = g.ax(736411045) + filePath + g.ax(736410729)
        End If
        ' Tao ra kha nang ket noi Excel
        Dim myOleConnection As New System.Data.OleDb.OleDbConnection(strExcelConn)

        Try
            ' Tao ra kha nang truyen cau truy van
            Dim myCommand As New System.Data.OleDb.OleDbCommand(strQuery, myOleConnection)
            ' Mo ket noi va lay du lieu
            myOleConnection.Open()
            ' The reader and SqlBulkCopy are disposed by Using, and the OLE DB connection by
            ' Finally, even when Open or WriteToServer throws.
            Using dr As System.Data.Common.DbDataReader = myCommand.ExecuteReader()

                Dim strConnString As String = DataAccessTier.BaseData.strConnect
                ' Khai bao kha nang copy du lieu
                Using bc As New System.Data.SqlClient.SqlBulkCopy(strConnString)
                    ' Tao cac mapping dua tren field
                    For i As Integer = 0 To fieldCount - 1
                        ' Maps by position: source column i goes to destination column i, so the
                        ' sheet's column order must match the table's, and extra sheet columns are
                        ' ignored.
                        bc.ColumnMappings.Add(i, i)
                    Next
                    ' Cho ban copy du lieu

                    bc.DestinationTableName = tableName
                    bc.WriteToServer(dr)

                End Using ' bc
            End Using
        Finally
            myOleConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the product picker modally, then appends one row per comma-separated ID it returns,
    ''' filled with ID, name and unit from ProductBus. The three other columns start as empty
    ''' strings, and the table is bound again.
    ''' </summary>
    Private Sub btnAddProduct2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProduct2.Click

        Dim frmChoice As New frmProductChoice(g.ax(736424928))
        Call mShowFromDialog(frmChoice)

        Dim dtb As DataTable = DirectCast(dg.DataSource, DataTable)
        Dim listIDs As String = CType(frmChoice, frmProductChoice).retProductID
        For Each itemID As String In listIDs.Split(","c)
            Dim row As DataRow = dtb.NewRow()
            Dim objItem As ProductEntity = ProductBus.GetItemByKey(itemID)
            row(g.ax(736425978)) = objItem.ID
            row(g.ax(736405044)) = objItem.Name
            row(g.ax(736425062)) = objItem.UnitID
            row(g.ax(736371729)) = String.Empty
            row(g.ax(736371940)) = String.Empty
            row(g.ax(736371881)) = String.Empty
            dtb.Rows.Add(row)
        Next

        dg.AutoGenerateColumns = False
        dg.DataSource = dtb
    End Sub
    ''' <summary>
    ''' Creates and saves one entity per grid row. The date comes from dtpDate rather than cboDate,
    ''' so changing the picker in edit mode saves the rows under the new date. Concatenating with
    ''' String.Empty turns Nothing into an empty string instead of throwing.
    ''' </summary>
    Private Sub SaveData()
        Dim objItem As ProductSalePriceEntity
        For Each dgr As DataGridViewRow In dg.Rows
            objItem = New ProductSalePriceEntity
            objItem.Date = dtpDate.Value.Date
            objItem.ProductID = dgr.Cells(colProductID.Name).Value & String.Empty
            objItem.CustomerID = cboCustomer.SelectedValue & String.Empty
            objItem.SalePrice = mGetNumBerSQL(dgr.Cells(colSalePrice.Name).Value)
            objItem.SalePrice2 = mGetNumBerSQL(dgr.Cells(colSalePrice2.Name).Value)
            objItem.SalePrice3 = mGetNumBerSQL(dgr.Cells(colSalePrice3.Name).Value)
            ProductSalePriceBus.Save(objItem)
        Next

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deletes every price for the selected customer and date after confirmation, then rebinds
        ' the dates and selects the first remaining one, which reloads the grid.
        If Me.cboDate.SelectedIndex < 0 Then Exit Sub
        If (mShowMessage(g.ax(736425201), g.ax(736420190), g.ax(736372665), mStrCaptionMessage)) = Windows.Forms.DialogResult.Yes Then
            ProductSalePriceBus.DeleteByCustomerID_Date(cboCustomer.SelectedValue & String.Empty, cboDate.Text)
            ' Clears the grid at once, so it stays empty if no dates remain and no selection
            ' change fires.
            DirectCast(dg.DataSource, DataTable).Clear()
            LoadCboDate(cboCustomer.SelectedValue & String.Empty)
            If Me.cboDate.Items.Count > 0 Then
                Me.cboDate.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads from the database and then filters in memory. An empty search box shows every row.
    ''' Otherwise Clone copies only the schema and ImportRow copies matching rows, with a
    ''' case-sensitive substring test on product ID (index 0) or name (index 1). Any other index
    ''' leaves the grid unchanged.
    ''' </summary>
    Private Sub LoadDataGridView_AdvancePayment_Search(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If Me.cboDate.Items.Count = 0 Then Exit Sub
        Dim tbl As DataTable = ProductSalePriceBus.ListTableByCustomerID_Date(cboCustomer.SelectedValue & String.Empty, cboDate.Text)
        If txtSearch.Text = String.Empty Then
            dg.AutoGenerateColumns = False
            dg.DataSource = tbl
        Else
            If Me.cboSearch.SelectedIndex = 0 Then
                'Ma sp
                Dim tblProductID As DataTable = tbl.Clone
                For Each rowItem As DataRow In tbl.Rows
                    If rowItem(g.ax(736425978)).ToString().Contains(txtSearch.Text) Then
                        tblProductID.ImportRow(rowItem)
                    End If
                Next
                dg.AutoGenerateColumns = False
                dg.DataSource = tblProductID

            ElseIf Me.cboSearch.SelectedIndex = 1 Then
                'Ten sp
                Dim tblProductName As DataTable = tbl.Clone
                For Each rowItem As DataRow In tbl.Rows
                    If rowItem(g.ax(736405044)).ToString().Contains(txtSearch.Text) Then
                        tblProductName.ImportRow(rowItem)
                    End If
                Next
                dg.AutoGenerateColumns = False
                dg.DataSource = tblProductName
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dates are reloaded only outside LoadCboCustomer's binding. After that, the first date is
    ''' selected, which loads the grid, or the grid is unbound when the customer has no dates.
    ''' </summary>
    Private Sub cboCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectedIndexChanged
        If m_cbo Then
            LoadCboDate(cboCustomer.SelectedValue & String.Empty)
        End If

        If Me.cboDate.Items.Count > 0 Then
            Me.cboDate.SelectedIndex = 0
        Else
            dg.DataSource = Nothing

        End If
    End Sub
#End Region
End Class
