Imports System.IO
Imports System.Reflection
Imports EntityTier
Imports DataAccessTier
Imports SMcommon

<TestFixture>
Public Class LowerTierTests

    ' The entities whose column names come from the holders in EntityTier's ColumnNames.vb.
    Private Shared ReadOnly EntitiesReadByHolders As Type() = {
        GetType(StoreEntity), GetType(UnitEntity), GetType(UserEntity), GetType(User_StoreEntity),
        GetType(VendorEntity), GetType(Vendor_StoreEntity), GetType(CustomerEntity), GetType(EmployeeEntity),
        GetType(ExpenseEntity), GetType(BankEntity), GetType(BranchEntity), GetType(CategoriesEntity),
        GetType(CloseBookEntity), GetType(OrderEntity), GetType(OrderDetailEntity), GetType(OrderVendorEntity),
        GetType(PaymentBankEntity), GetType(Payment_impdtEntity), GetType(ReceivableBalanceEntity),
        GetType(InnerExportDetailEntity), GetType(ExportTypeEntity), GetType(ExportVendorDetailEntity),
        GetType(IncomeVoucherEntity)}

    ''' <summary>
    ''' A row whose columns are the entity's property names (what the procedures return) builds the
    ''' entity as the Bus classes do, and every text column lands in the property of its own name.
    ''' </summary>
    <Test>
    Public Sub Entity_FromRowWithPropertyNamedColumns_FillsEachPropertyFromItsColumn()
        For Each t In EntitiesReadByHolders
            Dim table As New DataTable
            Dim props = t.GetProperties().Where(Function(p) p.GetIndexParameters().Length = 0).ToList()
            For Each p In props
                ' UserEntity.isHidePrice shows its Boolean column as text.
                Dim type = If(p.Name.StartsWith("is", StringComparison.OrdinalIgnoreCase), GetType(Boolean), If(p.PropertyType Is GetType(Object), GetType(Decimal), p.PropertyType))
                If Not table.Columns.Contains(p.Name) Then table.Columns.Add(p.Name, type)
            Next
            Dim row = table.NewRow()
            For Each c As DataColumn In table.Columns
                row(c) = If(c.DataType Is GetType(String), c.ColumnName, If(c.DataType Is GetType(Boolean), CObj(True), If(c.DataType Is GetType(Date), CObj(#2024-03-05#), CObj(7))))
            Next
            table.Rows.Add(row)
            Dim entity = Activator.CreateInstance(t, table.Rows(0))
            For Each p In props.Where(Function(x) table.Columns(x.Name).DataType Is GetType(String))
                Dim value = CStr(p.GetValue(entity))
                If value IsNot Nothing Then Assert.AreEqual(p.Name.ToLower, value.ToLower, t.Name & "." & p.Name)
            Next
        Next
    End Sub

    ''' <summary>
    ''' BaseData reads the four lines InstallDB writes (server, database, user, password, each
    ''' EncryptMD5 with the shared key) from conn.txt beside the program.
    ''' </summary>
    <Test>
    Public Sub GetConnectString_ReadsConnTxtEncryptedWithTheSharedKey()
        Dim path = Application.StartupPath & "\conn.txt"
        Dim old As String = If(File.Exists(path), File.ReadAllText(path), Nothing)
        Dim u As New Utility()
        Dim savedConnect = BaseData.strConnect
        Try
            File.WriteAllLines(path, {"127.0.0.1,1433", "solrifen", "usr", "pw"}.Select(Function(s) CStr(u.EncryptMD5(s, "YOUR_ENCRYPTION_KEY"))))
            BaseData.strConnect = String.Empty
            Assert.AreEqual("server=127.0.0.1,1433;database=solrifen;uid=usr;pwd=pw", BaseData.getConnectString())
        Finally
            BaseData.strConnect = savedConnect
            If old Is Nothing Then File.Delete(path) Else File.WriteAllText(path, old)
        End Try
    End Sub

End Class
