Imports SMmodule.SMmodule
Imports UserCtr
Partial Public Class frmPaymentBank
    Inherits System.Windows.Forms.Form
#Region "Variable"
    Dim hhl As String
    Private hhm As Integer
    Private hhn As String
    Private hho As String
    Private hhp As String
    Private hhq As String
    Private hhr As String
    Private hhs As String
    Private hht As String
    Private hhu As String
    Private hhv As String
    Private hhw As String
    Private hhx As Boolean
    Private hhy As String
#End Region
#Region "Control"
    Private Sub hie(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selecting in the list has no effect unless hhl equals g.ax(736423642). This keeps a
        ' voucher being added or edited from being overwritten by LoadInfo.
        If Not hhl = g.ax(736423642) Then
            Return
        End If
        Dim selectedID As String
        Dim selectedItems As ListView.SelectedListViewItemCollection = Me.ListView1.SelectedItems
        Dim item As ListViewItem
        selectedID = String.Empty
        ' Only the first selected item is used. Its index is kept in hhm so a later save or cancel
        ' can update or remove that same row.
        For Each item In selectedItems
            ' Appending String.Empty turns a Nothing text into an empty string, so the comparison
            ' below never meets Nothing.
            selectedID = item.SubItems(0).Text & String.Empty
            hhm = item.Index
            Exit For
        Next
        If selectedID <> String.Empty Then
            strID = selectedID
            LoadInfo(selectedID)
        End If
    End Sub
    Private Sub hif(ByVal sender As Object, ByVal e As System.EventArgs)
        hhl = g.ax(736421666)
        hin(sender, e)
        hid(hhl)
        hie()
        If Me.RadioButton1.Checked Then
            Me.ComboBox1.Enabled = False
        End If
        Me.TextBox5.Focus()

        mSetCaptionForButton(Me.Button1, hhr, hhs)
        mSetIconButton(Me.Button1, 2)
        Button1.Enabled = True
        mSetCaptionForButton(Me.Button2, hhv, hhw)
        mSetIconButton(Me.Button2, 2)

        ' The voucher number is hhn, then hho plus a separator when hho is not empty, then the
        ' formatted voucher date with some characters removed, then the next sequence number for
        ' the listed month, year and store.
        Me.TextBox2.Text = hhn & IIf(hho = String.Empty, String.Empty, hho & g.ax(736421853)) & Me.TextBox5.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & BussinessTier.PaymentBankBus.GetNewNumberPaymentBank(month, year, mStoreID)
    End Sub
    Private Sub hig(ByVal sender As Object, ByVal e As System.EventArgs)
        If hhl = g.ax(736423642) Then
            If ListView1.Items.Count = 0 Then
                Return
            End If
            ' Editing is refused when the voucher's own date lies in a closed period.
            Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(TextBox5.Value.Date)
            If Not entCloseDate Is Nothing Then
                If entCloseDate.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                    Return
                End If
            End If
            If BussinessTier.Payment_impdtBus.IsExistPayment(Me.strID) Then
                mShowMessage(String.Empty, String.Empty, g.ax(736427902), mStrCaptionMessage)
            End If
            hhl = g.ax(736421660)
            hid(hhl)
            If Me.RadioButton1.Checked Then
                Me.ComboBox1.Enabled = False
            End If
            mSetCaptionForButton(Me.Button1, hhr, hhs)
            mSetIconButton(Me.Button1, 2)
            mSetCaptionForButton(Me.Button2, hhv, hhw)
            mSetIconButton(Me.Button2, 2)
            Me.TextBox6.Focus()
            If Me.RadioButton2.Checked Then
                Me.TextBox3.ReadOnly = True
            End If
        ElseIf (hhl = g.ax(736421666) Or hhl = g.ax(736421660)) AndAlso kxg() Then
            hig()
            hhl = g.ax(736423642)
            hid(hhl)
            mSetCaptionForButton(Me.Button1, hhp, hhq)
            mSetIconButton(Me.Button1, 1)
            mSetCaptionForButton(Me.Button2, hht, hhu)
            mSetIconButton(Me.Button2, 1)
            him()
        End If
    End Sub
    Private Sub hih(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When hhl equals g.ax(736423642) this button closes the form. Otherwise it drops the
        ' unsaved input and reloads strID from storage.
        If hhl.ToUpper = g.ax(736423642) Then
            Me.Close()
        Else
            hhl = g.ax(736423642)
            hie()
            hid(hhl)
            LoadInfo(strID)
            mSetCaptionForButton(Me.Button1, hhp, hhq)
            mSetIconButton(Me.Button1, 1)
            mSetCaptionForButton(Me.Button2, hht, hhu)
            mSetIconButton(Me.Button2, 1)
        End If
    End Sub
    Private Sub hii(ByVal sender As Object, ByVal e As System.EventArgs)
        If ListView1.Items.Count = 0 Then
            Return
        End If
        ' Cancelling is also refused for vouchers dated in a closed period.
        Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(TextBox5.Value.Date)
        If Not entCloseDate Is Nothing Then
            If entCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                Return
            End If
        End If
        If mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736420170) & TextBox2.Text & g.ax(736420345), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            hie()
            ' Cancelling only sets the status to 0; the voucher row stays in storage.
            BussinessTier.PaymentBankBus.UpdateStatus(Me.strID, 0)
            ' hhm is the index recorded on the last selection or insert. The bounds check keeps a
            ' stale index from throwing.
            If hhm < ListView1.Items.Count Then
                ListView1.Items.RemoveAt(hhm)
            End If
            If ListView1.Items.Count > 0 Then
                ListView1.Focus()
                ListView1.Items.Item(0).Selected = True
            End If
            ' The count label is refreshed after the removal so it matches the rows left.
            Me.Label6.Text = ListView1.Items.Count & g.ax(736421655)
        End If
    End Sub
    Private Sub hij(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Printing needs a voucher chosen; with an empty strID nothing happens.
        If strID <> String.Empty Then
            hif()
        End If
    End Sub
#End Region
#Region "Function"
    Private Sub hif()
        Dim reportKey As String = g.ax(736384088)
        Dim reportName As String
        reportName = g.ax(736384088)
        Dim pt As New PresentationTier.frmPrintGeneral(reportName, Me.strID, reportKey, Me.TextBox5.Value.Date)
        pt.MdiParent = Me.ParentForm
        mShowForm(pt)
    End Sub
    Private Function kxg() As Boolean
        ' A date with no close-date record is treated as open. Only an existing record with
        ' IsClosed set blocks the save.
        Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(TextBox5.Value.Date)
        If Not entCloseDate Is Nothing Then
            If entCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736420335), mStrCaptionMessage)
                Return False
            End If
        End If
        If Me.RadioButton5.Checked = True And Me.ComboBox1.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736419948), g.ax(736384377), mStrCaptionMessage)
            Me.ComboBox1.Focus()
            Return False
        End If
        ' The voucher date must be in the month and year shown by DateTimePicker1. The month and
        ' year fields come from that picker and drive both numbering and the duplicate check.
        If Not Me.TextBox5.Value.Month = Me.DateTimePicker1.Value.Month Or Not Me.TextBox5.Value.Year = Me.DateTimePicker1.Value.Year Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427363), mStrCaptionMessage)
            Me.TextBox5.Focus()
            Return False
        End If
        If Me.TextBox9.Text = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736420424), mStrCaptionMessage)
            Me.TextBox9.Focus()
            Return False
        End If
        ' The duplicate-number check runs only when adding. On a clash a new number is put in the
        ' box and saving goes on without stopping.
        If hhl = g.ax(736421666) AndAlso BussinessTier.PaymentBankBus.IsExistNumber(TextBox2.Text, month, year, mStoreID) Then
            mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) & TextBox2.Text & g.ax(736419910), mStrCaptionMessage)
            TextBox2.Text = hhn & IIf(hho = String.Empty, String.Empty, hho & g.ax(736421853)) & BussinessTier.PaymentBankBus.GetNewNumberPaymentBank(month, year, mStoreID)
        End If
        ' An empty amount is filled with a default before saving, so mGetNumBerSQL is never given
        ' an empty string.
        If Me.TextBox4.Text = String.Empty Then
            Me.TextBox4.Text = g.ax(736420043)
        End If

        Return True
    End Function
    Private Sub hig()
        Try
            If hhl.ToUpper = g.ax(736421666) Then
                Dim ent As New EntityTier.PaymentBankEntity
                With ent
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.TextBox4.Text)
                    .Date = Me.TextBox5.Value.Date
                    .Description = Me.TextBox6.Text
                    .Doccument = Me.TextBox7.Text
                    .Number = Me.TextBox2.Text
                    ' A new voucher is its own root. Every later edit copies this RootID, which
                    ' ties all versions of one voucher together.
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ObjectID = Me.TextBox3.Text
                    .ObjectName = Me.TextBox1.Text
                    .ObjectAddress = Me.TextBox8.Text
                    .StoreID = mStoreID
                    .BankID = Me.TextBox9.Text
                    .BankName = Me.TextBox10.Text
                    If Me.RadioButton1.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 1
                    ElseIf Me.RadioButton5.Checked Then
                        .IsExpense = True
                        ' SelectedValue may be Nothing; appending String.Empty stores an empty
                        ' ExpenseID in that case.
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 2
                    ElseIf Me.RadioButton3.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 3
                    ElseIf Me.RadioButton4.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 4
                    ElseIf Me.RadioButton2.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 5
                    ElseIf Me.RadioButton7.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 6
                    ElseIf Me.RadioButton6.Checked Then
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 7
                    End If
                End With
                BussinessTier.PaymentBankBus.AddNew(ent)

                ' The entity is read back after AddNew so the list row's last column takes addCol
                ' from the stored record.
                ent = BussinessTier.PaymentBankBus.GetItemByKey(ent.ID)
                Dim tam(7) As String

                strID = ent.ID
                tam(0) = strID
                tam(1) = Me.TextBox2.Text
                tam(2) = Me.TextBox5.Text
                tam(3) = Me.TextBox1.Text
                tam(4) = Me.TextBox6.Text
                tam(5) = Me.TextBox4.Text
                tam(6) = ent.addCol

                Dim lvi As New ListViewItem(tam)
                ' The new voucher is put at the top, which is why hhm is set to 0 just after.
                ListView1.Items.Insert(0, lvi)
                Me.hhm = 0
                Me.Label6.Text = ListView1.Items.Count & g.ax(736421655)
            ElseIf hhl.ToUpper = g.ax(736421660) Then
                Dim ent As EntityTier.PaymentBankEntity = BussinessTier.PaymentBankBus.GetItemByKey(Me.strID)
                With ent
                    .RootID = .RootID
                    ' Every edit gets a fresh ID, so strID and the list row's first column must
                    ' both be switched to it below, or later selection, cancel and print would use
                    ' the older version.
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.TextBox4.Text)
                    .Date = Me.TextBox5.Value.Date
                    .Description = Me.TextBox6.Text
                    .Doccument = Me.TextBox7.Text
                    .Number = Me.TextBox2.Text
                    .Status = 1
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ObjectID = Me.TextBox3.Text
                    .ObjectName = Me.TextBox1.Text
                    .ObjectAddress = Me.TextBox8.Text
                    .StoreID = mStoreID
                    .BankID = Me.TextBox9.Text
                    .BankName = Me.TextBox10.Text
                    If Me.RadioButton1.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 1
                    ElseIf Me.RadioButton5.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 2
                    ElseIf Me.RadioButton3.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 3
                    ElseIf Me.RadioButton4.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 4
                    ElseIf Me.RadioButton2.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 5
                    ElseIf Me.RadioButton7.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 6
                    ElseIf Me.RadioButton6.Checked Then
                        .ExpenseID = Me.ComboBox1.SelectedValue & String.Empty
                        .PaymentBankType = 7
                    End If
                End With
                ' All earlier rows sharing this RootID are set to status 2 before the edited copy
                ' is added. Doing it after AddNew would also mark the new copy, because it carries
                ' the same RootID.
                BussinessTier.PaymentBankBus.UpdateStatusByRootID(ent.RootID, 2)
                ' An edit never overwrites the stored row. It is saved as a new row with a new ID
                ' and the original RootID, so the earlier versions are kept.
                BussinessTier.PaymentBankBus.AddNew(ent)
                strID = ent.ID
                ' The list row is only refreshed when hhm still points inside the list; otherwise
                ' the saved edit shows up only after the list is reloaded.
                If hhm < ListView1.Items.Count Then
                    With ListView1.Items.Item(hhm)
                        .SubItems(0).Text = ent.ID
                        .SubItems(1).Text = Me.TextBox2.Text
                        .SubItems(2).Text = Me.TextBox5.Text
                        .SubItems(3).Text = Me.TextBox1.Text
                        .SubItems(4).Text = Me.TextBox6.Text
                        .SubItems(5).Text = Me.TextBox4.Text
                        .SubItems(6).Text = ent.addCol
                    End With
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub hie(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down move focus to the next control. SuppressKeyPress keeps the key from also
        ' reaching the current control.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub hik(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selectedValue As String
        ' Index 0 of ComboBox3 sends an empty store value to the list load.
        If Me.ComboBox3.SelectedIndex = 0 Then
            selectedValue = String.Empty
        Else
            selectedValue = Me.ComboBox3.SelectedValue & String.Empty
        End If
        hid(hhl)
        ' The first call keeps any strID already set. Every later change of the filter clears it,
        ' so no voucher from another month or store stays selected.
        If hhx = True Then
            strID = String.Empty
        Else
            hhx = True
        End If
        hie()
        Me.month = Me.DateTimePicker1.Value.Month
        Me.year = Me.DateTimePicker1.Value.Year
        hid(Me.DateTimePicker1.Value.Month, Me.DateTimePicker1.Value.Year, selectedValue)
    End Sub
    Private Sub hih()
        Try

            Dim ab As ArrayList
            Dim aso As ArrayList
            Dim tam As EntityTier.VendorEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.VendorBus.GetListArrByUserID(mUserID)
            Dim abNew As New ArrayList
            aso = New ArrayList
            For Each tam In ab
                ' The list shows the ID, hhy and the name, while the ID alone is the value kept.
                item = New ObjectForListBox(tam.ID, tam.ID & hhy & tam.Name)
                aso.Add(item)
            Next
            Me.TextBox3.ValueMember = g.ax(736420035)
            Me.TextBox3.DisplayMember = g.ax(736420021)
            Me.TextBox3.SetArrSoucre = aso
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub hii()
        Try

            Dim ab As ArrayList
            Dim aso As ArrayList
            Dim tam As EntityTier.EmployeeEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.EmployeeBus.GetListArr()
            Dim abNew As New ArrayList
            aso = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & hhy & tam.Name)
                aso.Add(item)
            Next
            Me.TextBox3.ValueMember = g.ax(736420035)
            Me.TextBox3.DisplayMember = g.ax(736420021)
            Me.TextBox3.SetArrSoucre = aso
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub hij()
        Try

            Dim ab As ArrayList
            Dim aso As ArrayList
            Dim tam As EntityTier.CustomerEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.CustomerBus.GetListArr()
            Dim abNew As New ArrayList
            aso = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & hhy & tam.Name)
                aso.Add(item)
            Next
            Me.TextBox3.ValueMember = g.ax(736420035)
            Me.TextBox3.DisplayMember = g.ax(736420021)
            Me.TextBox3.SetArrSoucre = aso
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub hik()
        Try

            Dim ab As ArrayList
            Dim aso As ArrayList
            Dim tam As EntityTier.BankEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.BankBus.GetListArr()
            Dim abNew As New ArrayList
            aso = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & hhy & tam.Name)
                aso.Add(item)
            Next
            Me.TextBox9.ValueMember = g.ax(736420035)
            Me.TextBox9.DisplayMember = g.ax(736420021)
            Me.TextBox9.SetArrSoucre = aso
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region
End Class
