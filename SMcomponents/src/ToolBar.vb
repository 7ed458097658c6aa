' Fills a ToolStrip with one button per menu row flagged for the toolbar, and runs that row's
' method on a Command object when the button is clicked. LoadToolStripItem records the strip, user
' and language column in instance fields and reads the rows with a data reader. It gives each
' button an image from the Images folder or, failing that, its text. subButtonClick later reads
' those fields with the button's Name and Tag to build the Command and dispatch by name.
Option Explicit On
Imports System.Data.SqlClient
Imports System.IO
Imports DataAccessTier.BaseData
Imports SMmodule.SMmodule

Public Class ToolBar

    Private menuTable As String = "PARENT_Code"
    Private accessTable As String = "PARENT_Language"
    Private userColumn As String = "CODE"
    Private codeColumn As String = "AD"
    Private itemColumn As String = "Item_Number"
    Private textColumn As String = "Text_EN"
    Private functionColumn As String = "Function"
    Private imageColumn As String = "Image"
    Private toolbarColumn As String = "ImageButton"
    Private orderColumn As String = "TEXT"
    ''' <summary>
    ''' Image file names from the Image column are resolved against an Images folder under the
    ''' application's startup directory.
    ''' </summary>
    Private imagePath As String = Application.StartupPath + "\Images\"
    Private funcToCall As String = String.Empty

    Private currentToolStrip As ToolStrip = New ToolStrip
    Private localUser As String
    Private parentForm As Form

    Public Sub SetFormParentMDI(ByVal frm As Form)
        Me.parentForm = frm
    End Sub

    Public Sub LoadToolStripItem(ByVal ts As ToolStrip, ByVal user As String, ByVal lang As String)
        ts.Items.Clear()
        Me.currentToolStrip = ts
        ' lang must be a text column name; it also decides which language is flipped onto the
        ' Command at click time.
        Me.textColumn = lang
        Me.localUser = user
        Dim objCmmd As New SqlCommand
        Dim oConnSR As SqlConnection = OpenConnection()
        With objCmmd
            .CommandType = CommandType.Text
            ' sa gets every row with ImageButton '1'; other users get only those joined to their
            ' access rows, and both are ordered by code.
            If user.ToLower = "sa" Then
                .CommandText = "SELECT " + codeColumn + ", " + textColumn + ", " + functionColumn + ", " + imageColumn + " FROM " + menuTable + " WHERE (" + toolbarColumn + " = '1') ORDER BY " + codeColumn
            Else
                .CommandText = "SELECT M." + codeColumn + ", M." + textColumn + ", M." + functionColumn + ", M." + imageColumn + " FROM " + menuTable + " M INNER JOIN " + accessTable + " P ON M." + codeColumn + " = P." + codeColumn + " WHERE (M." + toolbarColumn + " = '1') AND (P." + userColumn + " = @user) ORDER BY M." + codeColumn
                .Parameters.AddWithValue("@user", user)
            End If
            .Connection = New SqlConnection(getConnectString())
            .Connection.Open()
        End With

        Dim sdrReader As SqlDataReader = Nothing
        Try
        sdrReader = objCmmd.ExecuteReader
        Do While sdrReader.Read
            Dim tsbtnButton As New ToolStripButton
            ' A missing file falls back to a text-only button, so the toolbar still builds when
            ' images are absent.
            If File.Exists(imagePath + sdrReader.Item(imageColumn)) Then
                Dim imgimage As Image = Image.FromFile(imagePath + sdrReader.Item(imageColumn))
                tsbtnButton.DisplayStyle = ToolStripItemDisplayStyle.Image
                tsbtnButton.Image = imgimage
                ' Magenta pixels in the bitmap are drawn as transparent.
                tsbtnButton.ImageTransparentColor = Color.Magenta
            Else
                tsbtnButton.DisplayStyle = ToolStripItemDisplayStyle.Text
                tsbtnButton.Text = sdrReader.Item(textColumn)
            End If

            tsbtnButton.Name = sdrReader.Item(codeColumn)
            tsbtnButton.Size = New System.Drawing.Size(23, 22)
            tsbtnButton.ToolTipText = sdrReader.Item(textColumn)
            tsbtnButton.Tag = sdrReader.Item(functionColumn)
            AddHandler tsbtnButton.Click, AddressOf subButtonClick
            ' Each button is preceded by a separator, so the strip alternates separator and
            ' button, starting with a separator.
            ts.Items.Add("-")
            ts.Items.Add(tsbtnButton)
        Loop
        Finally
        ' Runs even if reading or image loading throws, so the reader and connection are closed in
        ' every case.
        If sdrReader IsNot Nothing Then sdrReader.Close()
        objCmmd.Connection.Close()
        End Try
    End Sub

    Private Sub subButtonClick(ByVal sender As Object, ByVal e As EventArgs)

        Me.funcToCall = CType(sender, ToolStripItem).Tag
        ' mItemID is set before the empty-function check, so a button without a method still
        ' updates it.
        mItemID = CType(sender, ToolStripItem).Name
        If Me.funcToCall <> String.Empty Then
            Dim oCommand As New Command
            If Me.parentForm IsNot Nothing Then
                oCommand.MainForm = Me.parentForm
            Else
                oCommand.MainForm = Me.currentToolStrip.FindForm
            End If
            oCommand.objToolStrip = Me.currentToolStrip
            oCommand.cUser = Me.localUser
            oCommand.cLang = Me.textColumn
            ' Flips the language: Text_EN gives Text_ES, and any other column gives Text_EN.
            If Me.textColumn = "Text_EN" Then
                oCommand.cLang = "Text_ES"
            Else
                oCommand.cLang = "Text_EN"
            End If
            ' funcToCall must name a public parameterless method of Command; unlike the menu
            ' handler, no Try surrounds this call.
            CallByName(oCommand, funcToCall, CallType.Method)
        End If

    End Sub

End Class
