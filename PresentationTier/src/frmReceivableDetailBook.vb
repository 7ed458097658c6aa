' Collects a date range, an optional store and a customer, then produces the receivable detail
' book either as a Crystal report or, for the form option, as a frmReceivableDetailBook_View
' window opened inside the parent form. Closing writes the chosen dates into the module-level
' report dates and Load reads them back, so the range carries over between openings. Load fills
' the store list first, then the customer list for the selected store. Two Boolean guards keep the
' combo change handlers quiet while the lists are rebuilt, so programmatic selections neither
' reload customers nor overwrite retCustomerID. Printing refreshes the receivable close flag for
' the to-date's month and year, rebuilds the store filter and fetches the report data.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmReceivableDetailBook
    ''' <summary>
    ''' Menu item passed to mSetRightForm on load; it stays empty when the parameterless constructor
    ''' is used.
    ''' </summary>
    Private _menuItemID As String = String.Empty
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        Me._menuItemID = _menuItemID
    End Sub
    ''' <summary>
    ''' Customer filter sent to the report; set by the customer choice dialogs or cboObject, and
    ''' cleared when the store changes.
    ''' </summary>
    Private retCustomerID As String

    Private Sub frmProductPrice_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmProductPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, Me._menuItemID)
        Call mFillTitleControl(Me, mStrLang)

        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
        ' The store list is filled with its guard off, so the customer list is loaded explicitly
        ' on the next line rather than through the store change handler.
        Call cboStore_SelectIndexChange()

        'Show customer
        Call btnSome_Click()
    End Sub

#Region "Control handle ------------------------------------------------------------------------------------"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call btnPrint_Click()
    End Sub

    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frm As New frmCustomerChoice(mStrLang)
        Call mShowFromDialog(frm)
        Me.retCustomerID = frm.retCustomerID
    End Sub

#End Region
    Private Sub btnPrint_Click()
        Dim objReceiveableDetailBook As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            ' mFrmWaiting is shared and only hidden in Finally, so it is created once and reused
            ' by later prints.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the report queries block the UI thread.
            Application.DoEvents()

            'Update bang he thong cot 'CloseReceivable"
            Call GlobalBus.UpdateCloseReceivable(Me.datToDate.Value.Month, Me.datToDate.Value.Year)


            Dim strPrintChoice As String
            strPrintChoice = GetPrintChoice()

            objReceiveableDetailBook = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frm = New frmReportViewer

            Dim myDataSet As New DataSet

            Dim strReportName As String = String.Empty
            Dim strStoreID As String = String.Empty

            ' load id cua store nguoi dung duoc phep xem vao strStoreID
            If Me.cboStore.SelectedValue & String.Empty = String.Empty Then
                ' Appending String.Empty turns a Nothing SelectedValue into "", so both no
                ' selection and the blank first entry mean every store the user may view.
                For Each objStoreEntity As StoreEntity In BussinessTier.StoreBus.ListByUserID(mUserID)
                    strStoreID = strStoreID & objStoreEntity.ID & ", "
                Next

                If strStoreID.Length > 1 Then strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
            Else
                strStoreID = Me.cboStore.SelectedValue & String.Empty
            End If

            ' Copy gives the DataSet its own tables, since a DataTable that already belongs to
            ' another DataSet cannot be added.
            myDataSet.Tables.Add(mInitTable_CompanyInfo(Me.datFromDate.Value, Me.datToDate.Value).Copy)
            myDataSet.Tables.Add(ReportBus.TableRpt_ReceivableDetailBook_Some(Me.datFromDate.Value.Date, Me.datToDate.Value.Date, Me.retCustomerID, mUserID, strStoreID).Copy)

            'Xac dinh report
            strReportName = "ReceivableDetailBook_Some.rpt"
            If Me.radExcel.Checked Then
                strReportName = ""
            End If

            ' The form option bypasses Crystal: it fetches the table again, shows it inside the
            ' parent form, and disposes the report document and viewer that will not be used.
            If strPrintChoice.ToLower = "ac" Then
                Dim tblReceivable As New DataTable
                tblReceivable = ReportBus.TableRpt_ReceivableDetailBook_Some(Me.datFromDate.Value.Date, Me.datToDate.Value.Date, Me.retCustomerID, mUserID, strStoreID)

                Dim frm99 As New frmReceivableDetailBook_View(tblReceivable, Me.datFromDate.Value.Date, Me.datToDate.Value.Date, String.Empty, String.Empty, retCustomerID, strStoreID)
                mShowMDI(frm99, Me.ParentForm)
                objReceiveableDetailBook.Dispose()
                frm.Dispose()
                Return
            End If

            'Duong dan file report
            objReceiveableDetailBook.Load(mStrReportFolder & "" & strReportName)

            ' The report reads the company info and receivable tables from myDataSet, so the .rpt
            ' must expect both.
            objReceiveableDetailBook.SetDataSource(myDataSet)
            frm.CrystalReportViewer1.ReportSource = objReceiveableDetailBook
            mShowReportViewer(objReceiveableDetailBook, strPrintChoice, frm)
        Catch ex As Exception
            ' On failure the viewer and report document are released here because
            ' mShowReportViewer never received them.
            If frm IsNot Nothing Then frm.Dispose()
            If objReceiveableDetailBook IsNot Nothing Then objReceiveableDetailBook.Close() : objReceiveableDetailBook.Dispose()
            mShowException(ex)
        Finally
            ' Hidden rather than disposed so the shared waiting form can be shown again on the
            ' next print.
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' Maps the checked output option to the choice string used by btnPrint_Click; returns "" when
    ''' no option is checked.
    ''' </summary>
    Private Function GetPrintChoice() As String
        Dim strChoice As String = String.Empty
        If Me.radScreen.Checked Then
            strChoice = "screen"
        ElseIf Me.radPrinter.Checked Then
            strChoice = "printer"
        ElseIf Me.radExcel.Checked Then
            strChoice = "excel"
        ElseIf Me.radWord.Checked Then
            strChoice = "word"
        ElseIf Me.radAcrobat.Checked Then
            strChoice = "acrobat"
        ElseIf Me.radForm.Checked Then
            strChoice = "ac"
        End If
        Return strChoice
    End Function

#Region "Control Hanle"
    ''' <summary>
    ''' These stay False while the combos are refilled, so their SelectedIndexChanged handlers
    ''' ignore changes made by code.
    ''' </summary>
    Private allowCustomerIndexChanged As Boolean = False
    Private allowStoreIndexChanged As Boolean = False
    Private Sub cboStore_SelectIndexChange()
        allowStoreIndexChanged = False

        Dim myArr As ArrayList
        myArr = BussinessTier.StoreBus.ListByUserID(mUserID)
        ' With no stores the combo stays unbound and allowStoreIndexChanged stays False, so later
        ' store changes never reload customers.
        If myArr.Count = 0 Then
            Return
        End If
        Dim objStoreEntity As New StoreEntity
        objStoreEntity.ID = String.Empty
        objStoreEntity.Name = ""
        ' The blank entry with an empty ID stands for all of the user's stores and is the one
        ' selected below.
        myArr.Insert(0, objStoreEntity)
        Me.cboStore.DataSource = myArr
        Me.cboStore.DisplayMember = "Name"
        Me.cboStore.ValueMember = "ID"
        Me.cboStore.SelectedIndex = 0

        allowStoreIndexChanged = True
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        ' Only user picks count; during refills the guard is False and retCustomerID keeps its
        ' value.
        If Me.allowCustomerIndexChanged Then
            Me.retCustomerID = Me.cboObject.SelectedValue & String.Empty
        End If
    End Sub

    Private Sub btnSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSome.Click
        ' The dialog is limited to the selected store; an empty value is passed when no store is
        ' chosen.
        Dim frm As New frmCustomerChoice("", Me.cboStore.SelectedValue & String.Empty)
        Call mShowFromDialog(frm)
        Me.retCustomerID = frm.retCustomerID
    End Sub

    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        ' Reloads customers for the new store and drops the previously chosen customer, who may
        ' not belong to it.
        If Me.allowStoreIndexChanged Then
            Call btnSome_Click()
            Me.retCustomerID = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds cboObject from the customers of the selected store, or of all the user's stores
    ''' when none is selected.
    ''' </summary>
    Private Sub btnSome_Click()
        Me.allowCustomerIndexChanged = False
        Dim strStoreID As String = String.Empty

        ' load id cua store nguoi dung duoc phep xem vao strStoreID
        If Me.cboStore.SelectedValue & String.Empty = String.Empty Then
            For Each objStoreEntity As StoreEntity In BussinessTier.StoreBus.ListByUserID(mUserID)
                strStoreID = strStoreID & objStoreEntity.ID & ","
            Next

            ' Drops the trailing comma; for stores S1 and S2 the loop gives "S1,S2," and this
            ' yields "S1,S2".
            If strStoreID.Length > 1 Then strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
        Else
            strStoreID = Me.cboStore.SelectedValue & String.Empty
        End If

        ' load customer 
        Dim myArrCustomer As New ArrayList
        myArrCustomer = BussinessTier.CustomerBus.ListByStoreID(strStoreID)

        Dim objCustomerEntity As CustomerEntity
        Dim objObjectForComboBox As ObjectForComboBox
        Dim myArr As New ArrayList

        For Each objCustomerEntity In myArrCustomer
            objObjectForComboBox = New ObjectForComboBox
            objObjectForComboBox.ValueMember = objCustomerEntity.ID

            ' Each entry shows as "ID - Name" in both languages, for example "C01 - Alpha".
            objObjectForComboBox.TextVN = objCustomerEntity.ID & " - " & objCustomerEntity.Name
            objObjectForComboBox.TextEN = objCustomerEntity.ID & " - " & objCustomerEntity.Name
            myArr.Add(objObjectForComboBox)
        Next

        objObjectForComboBox = New ObjectForComboBox
        objObjectForComboBox.ValueMember = String.Empty
        objObjectForComboBox.TextVN = String.Empty
        objObjectForComboBox.TextEN = String.Empty
        ' The blank first entry with an empty value lets the customer filter be cleared.
        myArr.Insert(0, objObjectForComboBox)

        mLoadComboBox(Me.cboObject, myArr, "ValueMember", "TextVN", "TextEN")
        ' Nothing is selected after a refill, and the guard is re-enabled only afterwards so the
        ' next user pick sets retCustomerID.
        Me.cboObject.SelectedIndex = -1
        Me.allowCustomerIndexChanged = True
    End Sub

#End Region
End Class
