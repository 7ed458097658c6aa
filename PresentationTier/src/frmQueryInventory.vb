' Shows a stock inventory table for one date, optionally limited to a store, a category or a
' product ID, and can print it through a Crystal Reports document. On load, the category, product
' and store lists are filled, and then the first query runs. The intLoadCategory and intLoad flags
' stay False while the combo boxes are being filled, so the selection-change events raised during
' loading do nothing. Each query refreshes the closing inventories for the chosen month first. It
' then binds either the full result table or a filtered copy to the grid. Printing reuses whatever
' table the grid currently shows.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmQueryInventory
    Dim SeparateString As String = g.ax(736423642)
    Dim strNameOfArray As String = String.Empty
    Dim inttotalColumns As Integer
    Dim strShortNumber As String = g.ax(736423617)
    Dim strLongNumber As String = g.ax(736423600)
    Dim strShortNumberDec As String = g.ax(736423596)
    Dim strLongNumberDec As String = g.ax(736423579)
    Dim strInt As String = g.ax(736423575)
    Dim strLongInt As String = g.ax(736423556)
    Dim strCurrency_VN As String = g.ax(736422256)
    Dim strCurrency_AU As String = g.ax(736422245)
    Dim intQuantity_AU As Integer = 0
    ''' <summary>
    ''' Separator placed between product ID and product name in the product suggestion entries, as
    ''' in ID &amp; separator &amp; name.
    ''' </summary>
    Dim strProductName_AU As String = g.ax(736410597)
    Dim BackColorItem As Color = Color.WhiteSmoke
    Dim BackColorItemWhite As Color = Color.White
    Dim arr As New ArrayList
    Dim bolCloseInventory As Boolean = False
    Dim _itemID As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call. 

    End Sub
    Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Me. selects the field, because the parameter has the same name.
        Me._itemID = _itemID
        ' Add any initialization after the InitializeComponent() call. 

    End Sub

    ''' <summary>
    ''' Set to True only at the end of LoadCategories and LoadStore. Until then, the category
    ''' handler and btnView_Click ignore the events raised by filling the combo boxes.
    ''' </summary>
    Dim intLoadCategory As Boolean = False
    Dim intLoad As Boolean = False
    ''' <summary>
    ''' dt holds the whole query result. dtShow is a schema-only clone that receives just the rows
    ''' matching a filter.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtShow As New DataTable
    Dim storeDefault As String = String.Empty

    ''' <summary>
    ''' LoadStore runs last because it sets intLoad. The explicit btnView_Click call below is
    ''' therefore the first query that actually runs.
    ''' </summary>
    Private Sub frmQueryInventory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCategories()
        LoadProduct()
        LoadStore()

        Dim item As EntityTier.UserEntity = UserBus.GetItemByKey(mUserID)
        If Not item Is Nothing Then
            ' Users flagged to hide prices lose both sale-price columns in the grid.
            If item.isHidePrice Then
                dgDetail.Columns("colSalePrice1").Visible = False
                dgDetail.Columns("colSalePrice2").Visible = False
            End If
        End If

        btnView_Click(sender, e)
    End Sub

    Private Sub LoadCategories()
        Dim ArrList As ArrayList = CategoriesBus.GetListArr
        Dim voidItem As New CategoriesEntity
        voidItem.ID = g.ax(736420043)
        voidItem.Name = g.ax(736404356)
        voidItem.Name2 = g.ax(736404067)
        ' The placeholder at index 0 stands for no filter. Both btnView_Click and the category
        ' handler test SelectedIndex = 0 for it.
        ArrList.Insert(0, voidItem)
        mLoadComboBox(cboCategory, ArrList, g.ax(736422635), g.ax(736427615), g.ax(736404051))
        ' Going from -1 to 0 makes sure index 0 is selected. The change event it raises is ignored
        ' because intLoadCategory is still False.
        cboCategory.SelectedIndex = -1
        cboCategory.SelectedIndex = 0
        intLoadCategory = True
    End Sub

    Private Sub cboCategory_SelectedIndexChanged()

    End Sub

    Private Sub LoadStore()
        Dim ArrList As ArrayList = StoreBus.ListByUserID(mUserID)
        Dim voidItem As New StoreEntity
        voidItem.ID = g.ax(736420043)
        voidItem.Name = g.ax(736404356)
        voidItem.Name2 = g.ax(736404067)
        ArrList.Insert(0, voidItem)
        mLoadComboBox(cboStore, ArrList, g.ax(736422635), g.ax(736427615), g.ax(736404051))
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0

        ' Because of the placeholder, Count is at least 1 here. Setting SelectedValue to the
        ' current store raises cboStore_SelectedIndexChanged, but btnView_Click exits since
        ' intLoad is not yet True.
        If cboStore.Items.Count > 0 Then
            If mStoreID <> String.Empty Then
                cboStore.SelectedValue = mStoreID
            End If
        End If

        intLoad = True
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            If Not intLoad Then
                Exit Sub
            End If
            ' The shared waiting form is reused if it exists. DoEvents lets it paint before the
            ' blocking database calls.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Show()
            Else
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            Dim storeID As String = String.Empty
            ' The placeholder store becomes an empty storeID, meaning the query is not limited to
            ' one store.
            If cboStore.SelectedIndex = 0 Then
                storeID = String.Empty
            Else
                storeID = cboStore.SelectedValue & String.Empty
            End If

            ' This runs before each query so the chosen month's closing inventories are current
            ' when the report table is built.
            GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            ' The same date is passed as both bounds, so the result covers a single day.
            dt = ReportBus.TableRpt_QueryInventory(datToDate.Value.Date, datToDate.Value.Date, storeID)
            dtShow = dt.Clone

            'Search by ProductID
            If txtProductID.Text <> String.Empty Then
                Dim _rows() As DataRow = dt.Select(g.ax(736370891) & txtProductID.Text.Replace("'", "''") & g.ax(736414343))
                For Each _row As DataRow In _rows
                    dtShow.ImportRow(_row)
                Next
                dgDetail.AutoGenerateColumns = False
                dgDetail.DataSource = dtShow
                Exit Sub
            End If

            'Search by CategoryID
            If cboCategory.SelectedIndex > 0 Then
                Dim _rows() As DataRow = dt.Select(g.ax(736370875) & cboCategory.SelectedValue & g.ax(736414343))
                For Each _row As DataRow In _rows
                    dtShow.ImportRow(_row)
                Next
                dgDetail.AutoGenerateColumns = False
                dgDetail.DataSource = dtShow
                Exit Sub
            End If
            ' With no filter, the grid binds the full table, not dtShow.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = dt
        Catch ex As Exception
            mShowException(ex)
        Finally
            ' Finally also runs on the Exit Sub paths above, so the waiting form is hidden in
            ' every case.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' After loading, a category change clears the product box and rebuilds its suggestions. Index
    ''' 0 restores all products; any other index limits suggestions to that category. The query is
    ''' then rerun.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        If intLoadCategory Then
            Dim arrProduct As ArrayList
            Dim item2 As UserCtr.ObjectForListBox
            txtProductID.Text = String.Empty
            If cboCategory.SelectedIndex = 0 Then
                cboCategory_SelectedIndexChanged()
                LoadProduct()
            Else
                arrProduct = ProductBus.ListByCategoryID(cboCategory.SelectedValue & String.Empty)
                Dim arrSoucre As New ArrayList
                Dim arr As New ArrayList
                For Each item As ProductEntity In arrProduct
                    ' Each suggestion keeps the product ID as its value. For example, ID "P01" is
                    ' shown as "P01" followed by the separator and the product's name.
                    item2 = New UserCtr.ObjectForListBox(item.ID, item.ID & strProductName_AU & item.Name)
                    arr.Add(item2)
                Next
                txtProductID.SetArrSoucre = arr
            End If

            btnView_Click(sender, e)
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        btnView_Click(sender, e)
    End Sub

    Private Sub LoadProduct()
        Try
            Dim Arr As ArrayList = ProductBus.GetListArr
            Dim arrSoucre As New ArrayList
            Dim arrProduct As New ArrayList
            For Each item As ProductEntity In Arr
                Dim item2 As New UserCtr.ObjectForListBox(item.ID, item.ID & strProductName_AU & item.Name)
                arrProduct.Add(item2)
            Next
            txtProductID.SetArrSoucre = arrProduct
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the product box reruns the query with the typed ID.
    ''' </summary>
    Private Sub txtProductID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProductID.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnView_Click(sender, e)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mPrint()
    End Sub

    ''' <summary>
    ''' Builds a DataSet with the company info table and a copy of the grid's current DataSource (dt
    ''' or dtShow), so the printout matches the displayed filter.
    ''' </summary>
    Private Sub mPrint()
        Dim myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmReporter As frmReportViewer = Nothing
        Try
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Show()
            Else
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ' The same refresh as in btnView_Click runs here, for the month of the selected date.
            GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            '-Khai bao bien-'
            Dim reportName As String = String.Empty
            myReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frmReporter = New frmReportViewer
            Dim dsReportResource As New DataSet

            dsReportResource.Tables.Add(mInitTable_CompanyInfo(datToDate.Value, datToDate.Value).Copy)

            Dim dtReport As New DataTable
            dtReport = dgDetail.DataSource

            dsReportResource.Tables.Add(dtReport.Copy)

            reportName = "QueryInventory.rpt"
            ' The same report file name is loaded from one of two subfolders, chosen by
            ' mIsHideImportPrice.
            If mIsHideImportPrice Then
                myReportDocument.Load(mStrReportFolder & g.ax(736393390) & reportName)
            Else
                myReportDocument.Load(mStrReportFolder & g.ax(736424788) & reportName)
            End If

            myReportDocument.SetDataSource(dsReportResource)
            frmReporter.CrystalReportViewer1.ReportSource = myReportDocument
            mShowReportViewer(myReportDocument, g.ax(736424780), frmReporter)

        Catch ex As Exception
            ' On failure, the waiting form is hidden and the viewer and report document are closed
            ' and disposed here. On success, both are handed to mShowReportViewer.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
            If frmReporter IsNot Nothing Then frmReporter.Dispose()
            If myReportDocument IsNot Nothing Then myReportDocument.Close() : myReportDocument.Dispose()
            mShowException(ex)
        End Try
    End Sub

End Class
