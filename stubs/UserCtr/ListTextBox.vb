' Stand-in for UserCtr.ListTextBox, ListTextBox2 and ObjectForListBox of the maker's control
' library (not the real library): a text box that drops down a pick list of the items of
' SetArrSoucre whose DisplayMember contains the typed text. Up/Down move in the list, Enter or a
' click puts the chosen item's ValueMember into Text; blnShowList is True while the list is open.
Public Class ListTextBox
    Inherits TextBox

    Private WithEvents lst As New PickList With {.Visible = False, .TabStop = False, .IntegralHeight = False}
    Private _source As ArrayList
    Private _typing As Boolean
    Private _shown As Boolean

    Public Property DisplayMember As String
    Public Property ValueMember As String
    Public Property HeightOfList As Integer = 100
    ' 0 = as wide as the text box.
    Public Property WidthOfList As Integer

    Public WriteOnly Property SetArrSoucre As ArrayList
        Set(ByVal value As ArrayList)
            _source = value
        End Set
    End Property

    Public Property blnShowList As Boolean
        Get
            Return _shown
        End Get
        Set(ByVal value As Boolean)
            If Not value Then HideList()
            _shown = value
        End Set
    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        _typing = Not Me.ReadOnly
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If _shown AndAlso lst.Visible Then
            Select Case e.KeyCode
                Case Keys.Down
                    If lst.SelectedIndex < lst.Items.Count - 1 Then lst.SelectedIndex += 1
                    e.Handled = True
                Case Keys.Up
                    If lst.SelectedIndex > 0 Then lst.SelectedIndex -= 1
                    e.Handled = True
                Case Keys.Enter
                    Pick()
            End Select
        ElseIf e.KeyCode = Keys.Delete Then
            _typing = Not Me.ReadOnly
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        If _typing Then
            _typing = False
            ShowList()
        End If
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        ' A click on the list keeps it open; leaving otherwise closes it.
        If Not (lst.Visible AndAlso Control.MouseButtons <> MouseButtons.None AndAlso
                lst.ClientRectangle.Contains(lst.PointToClient(Control.MousePosition))) Then HideList()
        MyBase.OnLeave(e)
    End Sub

    ' Fills the list with the items whose display text contains Text, and shows it below the box.
    Private Sub ShowList()
        lst.Items.Clear()
        lst.DisplayMember = If(DisplayMember, String.Empty)
        If _source IsNot Nothing AndAlso Text <> String.Empty Then
            For Each item As Object In _source
                If lst.GetItemText(item).IndexOf(Text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then lst.Items.Add(item)
            Next
        End If
        Dim frm As Form = FindForm()
        If lst.Items.Count = 0 OrElse frm Is Nothing Then
            HideList()
            Return
        End If
        If lst.Parent IsNot frm Then frm.Controls.Add(lst)
        lst.Bounds = New Rectangle(frm.PointToClient(Parent.PointToScreen(New Point(Left, Bottom))),
                                   New Size(If(WidthOfList > 0, WidthOfList, Width), HeightOfList))
        lst.SelectedIndex = 0
        lst.Visible = True
        lst.BringToFront()
        _shown = True
    End Sub

    Private Sub HideList()
        lst.Visible = False
        _shown = False
    End Sub

    ' Text becomes the chosen item's ValueMember (the item's text when there is none).
    Private Sub Pick()
        If lst.SelectedItem Is Nothing Then Return
        Text = Convert.ToString(lst.ValueOf(lst.SelectedItem, ValueMember))
        SelectionStart = Text.Length
        HideList()
    End Sub

    Private Sub lst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lst.Click
        Pick()
        Focus()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then lst.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Class PickList
        Inherits ListBox
        Public Function ValueOf(ByVal item As Object, ByVal member As String) As Object
            Return FilterItemOnProperty(item, If(member, String.Empty))
        End Function
    End Class
End Class

' The same pick-list text box, as the two payable/receivable book views name it.
Public Class ListTextBox2
    Inherits ListTextBox
End Class

' An item of a ListTextBox list: ID is the value, Name the text shown.
Public Class ObjectForListBox
    Public Property ID As String
    Public Property Name As String

    Public Sub New(ByVal id As String, ByVal display As String)
        Me.ID = id
        Name = display
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
