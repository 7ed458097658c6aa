' Moves product data between the application and Excel workbooks in both directions, and
' recalculates a price field when a quantity box changes. Export gets product rows for the chosen
' category and copies a template workbook to a temporary file. It then writes all rows through
' Excel automation in one range assignment and opens the file. Import asks for a workbook, clears
' the staging table and bulk-copies the sheet into it through OLE DB and SqlBulkCopy. It then asks
' the business tier to move staged rows into products and lists the codes it returns. The shared
' waiting form is shown during both transfers and hidden in their Finally blocks.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Imports System.IO
Imports System.Xml
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When this holds "DontChangeText", the quantity handler returns at once, so other code can
    ''' set text without a recalculation running.
    ''' </summary>
    Private mTextChangeMode As String

    Private Sub ExportProductsToExcel()
        Dim excelApp As New Excel.ApplicationClass
        Dim oWb As Excel.Workbook
        ' Records whether mSetSystemInfo_E ran, so the Catch block calls mSetSystemInfo_V only to
        ' pair with a call that actually happened.
        Dim bSysInfoSet As Boolean = False
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()
            Dim subGroupItemID As String
            ' Index 0 of the filter means no category, so Nothing is passed instead of a selected
            ' value.
            If cboCategoriesFilter.SelectedIndex = 0 Then
                subGroupItemID = Nothing
            Else
                subGroupItemID = cboCategoriesFilter.SelectedValue & String.Empty
            End If
            Dim dtProducts As DataTable = ProductBus.ListForExportExcel(subGroupItemID)
            Dim fileExcel As String = mStrReportFolder & "\Export\Products.xls"
            ' The name joins year, month, day, hour, minute and millisecond so each export writes
            ' its own copy and the template at fileExcel is never opened for writing.
            Dim strFileExcel As String = mTempFolder & "\Products" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString & ".xls"
            If File.Exists(fileExcel) Then
                File.Copy(fileExcel, strFileExcel)
            Else
                mShowMessage(String.Empty, String.Empty, "Không tìm thấy file : ", mStrCaptionMessage)
                ' Excel was already started when excelApp was declared, so it must be quit and
                ' released even on this early exit.
                excelApp.Quit()
                mReleaseComObject(excelApp)
                Exit Sub
            End If

            mSetSystemInfo_E()
            bSysInfoSet = True
            oWb = excelApp.Workbooks.Open(strFileExcel)
            Dim Wssama As Excel.Worksheet
            Wssama = oWb.ActiveSheet
            Dim strRange As String = String.Empty
            Dim stringRange As String
            Dim arrPictureStrs(,) As Object
            ' Example: 3 products with 5 columns give a 4 by 5 array, and the range below spans 4
            ' sheet rows from A1, so its last row receives the array's unfilled final row.
            ReDim arrPictureStrs(dtProducts.Rows.Count, dtProducts.Columns.Count - 1)
            For i As Integer = 0 To dtProducts.Columns.Count - 1
                For j As Integer = 0 To dtProducts.Rows.Count - 1
                    arrPictureStrs(j, i) = dtProducts.Rows(j).ItemArray(i)

                Next
            Next
            stringRange = String.Empty
            stringRange = mExcelColName(dtProducts.Columns.Count)

            Dim Str As String = String.Format("A1:{0}{1}", stringRange, dtProducts.Rows.Count + 1)
            ' One Value2 assignment writes the whole block in a single COM call rather than cell
            ' by cell.
            Wssama.Range(Str).Value2 = arrPictureStrs
            Wssama = Nothing
            oWb.Save()
            oWb.Close(False)
            mReleaseComObject(oWb)
            excelApp.Quit()
            mReleaseComObject(excelApp)
            ' Waiting for finalizers and collecting after the releases lets the COM references
            ' drop before the file is handed to the shell.
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            System.Windows.Forms.Application.DoEvents()
            System.Diagnostics.Process.Start(strFileExcel)
            mSetSystemInfo_V()
        Catch ex As Exception
            If bSysInfoSet Then mSetSystemInfo_V()
            ' Cleanup has its own Try with an empty Catch so a failure here cannot replace the
            ' original exception shown below.
            Try
                If oWb IsNot Nothing Then
                    oWb.Close(False)
                    mReleaseComObject(oWb)
                End If
                excelApp.Quit()
                mReleaseComObject(excelApp)
            Catch
            End Try
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
#Region "Tu dong doc va copy file import */"
    Private Sub toolBarTskMnuItmImportSPD_Click(ByVal e As Object, ByVal e1 As System.EventArgs) Handles btnImportExcel.Click
        ImportExcelSpecial()
        ' After the import, the category selection handler is rerun with the button's own sender
        ' and arguments.
        cboCategory_SelectedIndexChanged(e, e1)
    End Sub
    Private Sub ImportExcelSpecial()
        Try
            Dim objDialogOpen As New OpenFileDialog
            objDialogOpen.Title = "Chọn các danh sách điện thoại"
            objDialogOpen.Filter = "Excel file (*.xls)|*.xls"
            objDialogOpen.DefaultExt = ".xls"
            objDialogOpen.FilterIndex = 1
            objDialogOpen.FileName = String.Empty
            If objDialogOpen.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()
            Dim StrFileExcel As String = objDialogOpen.FileName
            If StrFileExcel = String.Empty Then Exit Sub
            If Not File.Exists(StrFileExcel) Then Exit Sub
            ' The staging table is emptied before the bulk copy, so only rows from the chosen file
            ' are staged.
            ProductBus.DeleteProductTemp()

            '---important----
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()
            StrFileExcel = objDialogOpen.FileName
            If StrFileExcel = String.Empty Then Exit Sub
            If Not File.Exists(StrFileExcel) Then Exit Sub

            ' Copies the first 10 sheet columns, by position, into SM_ProductTemp.
            CopyTable(StrFileExcel, "SM_ProductTemp", 10)

            Dim TablePro As DataTable
            ' Each returned row counts as a failed product, and its Code is added to the message,
            ' with Chr(13) separating lines.
            TablePro = ProductBus.ProductTempToProduct(mUserID)
            If TablePro.Rows.Count > 0 Then
                Dim strFail As String = Chr(13) & Chr(13) & "Mã sản phẩm sau bị lỗi : "
                For Each dr As DataRow In TablePro.Rows
                    strFail = strFail & dr("Code") & Chr(13)
                Next
                mShowMessage(String.Empty, String.Empty, strFail, mStrCaptionMessage)

            Else
                mShowMessage(String.Empty, String.Empty, "Copy dữ liệu thành công", mStrCaptionMessage)

            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Always reads the sheet named ProductTemp, whatever tableName is, with HDR=YES so the first
    ''' row is taken as headers. The provider is picked by extension: "Data.XLSX" lowercases to
    ''' "xlsx" and uses ACE 12.0, while every other extension uses Jet 4.0.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)
        Dim queryString As String = "Select * From [ProductTemp$]"
        Dim strConnection As String
        If filePath.Substring(filePath.LastIndexOf(".") + 1).ToLower = "xlsx" Then
            strConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"""
        Else
            strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=""Excel 8.0;HDR=YES"""
        End If
        Using connection As New OleDb.OleDbConnection(strConnection)
            Dim command As New OleDb.OleDbCommand(queryString, connection)
            connection.Open()
            Using dr As Data.Common.DbDataReader = command.ExecuteReader()
                Dim connectionString1 As String = BaseData.strConnect
                Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(connectionString1)
                    ' Ordinal mappings send source column i to destination column i, so the
                    ' sheet's column order must match the table's.
                    For i As Integer = 0 To fieldCount - 1
                        bulkCopy.ColumnMappings.Add(i, i)
                    Next
                    bulkCopy.DestinationTableName = tableName
                    ' Rows stream straight from the OLE DB reader to the server, without a
                    ' DataTable in between.
                    bulkCopy.WriteToServer(dr)
                End Using
            End Using
        End Using
    End Sub
#End Region
    Private Sub txtQuantity1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When mTextChangeMode holds this value, the handler does nothing.
        If mTextChangeMode = "DontChangeText" Then Exit Sub
        ' A nonzero txtSalePrice2 is cleared only when txtQuantityRate is also nonzero.
        If mGetNumberDouble(txtSalePrice2.Text) <> 0 And mGetNumberDouble(txtQuantityRate.Text) <> 0 Then
            txtSalePrice2.Text = String.Empty
        End If
        Dim pProduct As ProductEntity = ProductBus.GetItemByKey(txtID.Text)
        Dim pConvert As Double = 0
        If pProduct IsNot Nothing Then
            ' The factor comes from unit conversion between the product's two units as of today;
            ' if it is zero, txtProfitRate is used instead.
            pConvert = mGetConvertionQuantity(txtID.Text, Nothing, 1, pProduct.UnitID, pProduct.UnitID2, Now.Date.ToString("dd/MM/yyyy"))
        End If
        If pConvert = 0 Then
            pConvert = mGetNumberDouble(txtProfitRate.Text)
        End If
        If pConvert = 0 Then Exit Sub
        ' Example: quantity rate 3 and factor 12 give 36, formatted with mIntDigit_Price digits; a
        ' zero factor returns above and leaves txtSalePrice unchanged.
        Dim _value As Double = mGetNumberDouble(txtQuantityRate.Text) * pConvert
        txtSalePrice.Text = mFormatNumber(_value, mIntDigit_Price)

    End Sub


End Class
