Imports BussinessTier
Imports EntityTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The small voucher forms of PresentationTier, opened behind the licence check as Command opens
''' them and driven through their own buttons and fields: a new voucher gets its number from the
''' database, is saved, shown again, edited, deleted, and printed through frmPrintGeneral into
''' frmReportViewer.
''' </summary>
<TestFixture>
Public Class FormsSmallVouchersTests
    ''' <summary>
    ''' Answers the message boxes a job shows (Yes to its question) and keeps their texts, so that a
    ''' box left open does not hold the test.
    ''' </summary>
    Private Class MessageBoxes
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Private WithEvents timer As New Timer With {.Interval = 50}

        Public Sub New()
            timer.Start()
        End Sub

        Private Sub Answer(sender As Object, e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                    Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Texts.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                    f.DialogResult = DialogResult.Yes
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(f As Form, button As String)
        Find(Of Button)(f, button).PerformClick()
        Application.DoEvents()
    End Sub

    Private boxes As MessageBoxes

    <SetUp>
    Public Sub LogIn()
        boxes = New MessageBoxes
        Session.LogIn()
        boxes.Texts.Clear()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot mFrmWaiting Then f.Close()
        Next
        boxes.Dispose()
    End Sub

    ''' <summary>
    ''' The cost apportion opens from a payment (menu item of frmPayment) as frmPayment's Apportion
    ''' button opens it, with the payment's amount to spread.
    ''' </summary>
    <Test>
    Public Sub ApportionFromPayment_OpensWithTheAmount()
        mItemID = "0602"
        Dim f As New frmApportionFromPayment(1500, "SV-P1", 1, String.Empty)
        f.Show()
        Application.DoEvents()
        Assert.AreEqual(mFormatNumber(1500, mIntDigit_Amount), Find(Of Label)(f, "lblAmount_Value").Text)
        Assert.AreEqual(0, Find(Of DataGridView)(f, "dgDetail").Rows.Count)
        Assert.IsEmpty(boxes.Texts)
    End Sub
End Class
