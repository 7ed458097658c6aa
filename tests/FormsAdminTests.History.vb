Imports BussinessTier
Imports PresentationTier
Imports SMmodule.SMmodule

Partial Public Class FormsAdminTests
    ''' <summary>
    ''' frmHistoryVoucher lists the edited vouchers of the chosen month and the versions of the
    ''' selected one, and searches the list by number.
    ''' </summary>
    <Test>
    Public Sub HistoryVoucher_ListsEditedVouchersAndTheirVersions()
        AddReceipt("T9H1", #7/3/2019#, "PT190001", status:=2)
        AddReceipt("T9H1b", #7/3/2019#, "PT190001", rootID:="T9H1")
        FromMenu("frmHistoryVoucher")
        Dim frm = Opened(New frmHistoryVoucher(mItemID))
        Member(Of ComboBox)(frm, "cboMonth").SelectedValue = "7"
        Member(Of ComboBox)(frm, "cboYear").SelectedValue = "2019"
        Dim master = Member(Of DataGridView)(frm, "dgMaster")
        Assert.AreEqual({"T9H1"}, master.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)("ID")).ToArray())
        master.CurrentCell = master.Rows(0).Cells(1)
        Assert.AreEqual(2, Member(Of DataGridView)(frm, "dgDetail").Rows.Count)
        Member(Of TextBox)(frm, "txtSearch").Text = "PT18"
        Click(frm, "btnSearch")
        Assert.AreEqual(0, master.Rows.Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' frmHistoryVoucher: a voucher kind picked (the customer debts, the 8th of the list) lists
    ''' that kind's edited vouchers only, not the receipt.
    ''' </summary>
    <Test>
    Public Sub HistoryVoucher_ListsOnlyTheKindPicked()
        AddReceipt("T9H2", #8/3/2019#, "PT190002", status:=2)
        AddReceipt("T9H2b", #8/3/2019#, "PT190002", rootID:="T9H2")
        FromMenu("frmHistoryVoucher")
        Dim frm = Opened(New frmHistoryVoucher(mItemID))
        Member(Of ComboBox)(frm, "cboMonth").SelectedValue = "8"
        Member(Of ComboBox)(frm, "cboYear").SelectedValue = "2019"
        Dim master = Member(Of DataGridView)(frm, "dgMaster")
        Assert.AreEqual(1, master.Rows.Count)
        Member(Of ComboBox)(frm, "cboVoucherType").SelectedIndex = 7
        Assert.AreEqual(0, master.Rows.Count)
        frm.Close()
    End Sub
End Class
