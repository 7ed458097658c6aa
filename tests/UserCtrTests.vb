Imports System.Globalization
Imports System.Threading

' Rules of the UserCtr stand-in that the voucher forms rest on.
<TestFixture>
Public Class UserCtrTests

    Private Class TypedListTextBox
        Inherits UserCtr.ListTextBox
        Public Sub Press(ByVal text As String, ByVal ParamArray keys As Keys())
            For Each ch As Char In text
                OnKeyPress(New KeyPressEventArgs(ch))
                SelectedText = ch
            Next
            For Each k As Keys In keys
                OnKeyDown(New KeyEventArgs(k))
            Next
        End Sub
    End Class

    <Test>
    Public Sub ListTextBox_EnterPutsTheChosenItemsValueInText()
        Using frm As New Form
            Dim txt As New TypedListTextBox With {.ValueMember = "ID", .DisplayMember = "Name"}
            txt.SetArrSoucre = New ArrayList From {New UserCtr.ObjectForListBox("KH01", "KH01 - An"),
                                                   New UserCtr.ObjectForListBox("KH02", "KH02 - Binh"),
                                                   New UserCtr.ObjectForListBox("KH03", "KH03 - Binh Tan")}
            frm.Controls.Add(txt)
            frm.Show()
            txt.Focus()
            txt.Press("binh", Keys.Down)
            Assert.IsTrue(txt.blnShowList)
            txt.Press("", Keys.Enter)
            Assert.AreEqual("KH03", txt.Text)
            Assert.IsFalse(txt.blnShowList)
        End Using
    End Sub

    <Test>
    Public Sub NumberCol_RoundsWhatIsTypedToDigitalPlaces()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Try
            Using frm As New Form
                Dim dg As New UserCtr.DataGridView With {.AllowUserToAddRows = False}
                dg.Columns.Add(New UserCtr.NumberCol_Amount With {.Name = "colAmount", .Digital = 2})
                dg.Rows.Add()
                frm.Controls.Add(dg)
                frm.Show()
                dg.CurrentCell = dg.Rows(0).Cells(0)
                dg.BeginEdit(True)
                dg.EditingControl.Text = "1234.565"
                dg.EndEdit()
                Assert.AreEqual(1234.57D, dg.Rows(0).Cells(0).Value)
                Assert.AreEqual("1,234.57", dg.Rows(0).Cells(0).FormattedValue)
            End Using
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
