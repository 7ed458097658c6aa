' Builds a WinForms menu strip from database rows and runs a named method on a Command object when
' an item is clicked. DynMenu.LoadMenuStrip first caches every menu row the user may see in the
' module-level menuItems table. It then queries the top-level rows and, for each one, recursively
' attaches children found in that cache. Each item carries its code in Name and a method name in
' Tag, which subMenuClick reads back and dispatches through CallByName. The module-level fields
' hold the strips, user and language from the latest load, so clicks use whichever load ran last.
Option Explicit On
Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports SMmodule.SMmodule

Public Module DynamicMenu

    ''' <summary>
    ''' Set by LoadMenuStrip and handed to each Command on click; they stay Nothing until a load has
    ''' run.
    ''' </summary>
    Private localUser As String
    Private localLang As String
    Public oFrm As Form
    Private languageTable As String = "Language"
    Private codeColumn As String = "AD"
    Private itemColumn As String = "Item_Number"
    ''' <summary>
    ''' Column holding display text; LoadMenuStrip replaces it with the lang argument, so lang must
    ''' be a real column name such as Text_EN or Text_ES.
    ''' </summary>
    Private textColumn As String = "Text_EN"
    ''' <summary>
    ''' Captured once when the module initialises, so it stays Text_EN even after textColumn is
    ''' reassigned.
    ''' </summary>
    Private defaultTextColumn As String = textColumn
    Private altTextColumn As String = "Text_ES"
    Private functionColumn As String = "Function"
    Private menuTable As String = "PARENT_Code"
    Private accessTable As String = "PARENT_Language"
    Private userColumn As String = "CODE"
    Private orderColumn As String = "TEXT"
    Public funcToCall As String = String.Empty
    Private dropDownButton As String = "DROPDOWNBUTTON"

    Private currentMenuStrip As MenuStrip = New MenuStrip
    Private currentToolStrip As ToolStrip = New ToolStrip
    Private dataAccess As DataAccessTier.BaseData = New DataAccessTier.BaseData
    ''' <summary>
    ''' Cache of all menu rows for the current user, filled by LoadMenuItems and searched by
    ''' AddSubMenuItems; it must be loaded before any submenu is built.
    ''' </summary>
    Private menuItems As DataTable = New DataTable

    Public Class DynMenu

        Public Sub SetFormParentMDI(ByVal frm As Form)
            DynamicMenu.oFrm = frm
        End Sub

        Private Sub subMenuClick(ByVal sender As Object, ByVal e As EventArgs)
            Try

                ' Tag holds the Function column value; an item whose Function is empty, such as a
                ' pure parent entry, does nothing on click.
                funcToCall = CType(sender, ToolStripItem).Tag
                If funcToCall <> String.Empty Then
                    mItemID = CType(sender, ToolStripItem).Name

                    Dim oCommand As New Command
                    ' The form set through SetFormParentMDI wins; otherwise the form that hosts
                    ' the menu strip becomes the Command's main form.
                    If DynamicMenu.oFrm IsNot Nothing Then
                        oCommand.MainForm = DynamicMenu.oFrm
                    Else
                        oCommand.MainForm = DynamicMenu.currentMenuStrip.FindForm
                    End If
                    oCommand.objMenuStrip = DynamicMenu.currentMenuStrip
                    oCommand.objToolStrip = DynamicMenu.currentToolStrip
                    oCommand.cUser = localUser
                    oCommand.cLang = localLang
                    ' The Command ends up with the other language column: with localLang Text_ES
                    ' it gets Text_EN, and with Text_EN or any other value it gets Text_ES.
                    If localLang = altTextColumn Then
                        oCommand.cLang = defaultTextColumn
                    Else
                        oCommand.cLang = altTextColumn
                    End If
                    ' Late-bound call: funcToCall must name a public parameterless method of
                    ' Command, otherwise the call throws and the error goes to mShowException.
                    CallByName(oCommand, funcToCall, CallType.Method)
                End If

            Catch ex As Exception
                mShowException(ex)
            End Try
        End Sub

        Public Sub LoadMenuStrip(ByVal objMenuStrip As MenuStrip, ByVal objToolStrip As ToolStrip, ByVal user As String, ByVal lang As String)
            ' The cache is filled before any item is built because AddSubMenuItems reads it inside
            ' the loop below.
            LoadMenuItems(user)
            objMenuStrip.Items.Clear()
            DynamicMenu.currentMenuStrip = objMenuStrip
            objToolStrip.Items.Clear()
            DynamicMenu.currentToolStrip = objToolStrip
            textColumn = lang
            localUser = user
            localLang = lang

            Dim oCmmd As New SqlClient.SqlCommand
            With oCmmd
                .CommandType = CommandType.Text
                .CommandTimeout = 1000
                ' The sa login, compared case-insensitively, sees every top-level item; other
                ' users see only items that have a matching row for their name in the access
                ' table.
                If user.ToLower = "sa" Then
                    ' Top-level items are the rows whose Item_Number is '0'.
                    .CommandText = "SELECT " + codeColumn + ", " + textColumn + ", " + functionColumn + " FROM " + menuTable + " WHERE (" + itemColumn + " = '0') ORDER BY " + orderColumn

                Else
                    .CommandText = "SELECT M." + codeColumn + ", M." + textColumn + ", M." + functionColumn + " FROM " + menuTable + " M INNER JOIN " + accessTable + " P ON M." + codeColumn + " = P." + codeColumn + " WHERE (M." + itemColumn + " = '0') AND (P." + userColumn + " = @user) ORDER BY M." + orderColumn
                    .Parameters.AddWithValue("@user", user)

                End If
                .Connection = OpenConnection()
            End With

            Dim dta As New SqlClient.SqlDataAdapter(oCmmd)
            Dim ds As New DataSet
            dta.Fill(ds)
            Dim oDtlTable As DataTable = ds.Tables(0)

            For Each row As DataRow In oDtlTable.Rows
                Dim itemText As String = row.Item(textColumn).ToString
                Dim ToolStripMenuItemobj As New ToolStripMenuItem(itemText)
                ToolStripMenuItemobj.Name = row.Item(codeColumn).ToString
                ToolStripMenuItemobj.Tag = row.Item(functionColumn).ToString
                AddHandler ToolStripMenuItemobj.Click, AddressOf subMenuClick
                objMenuStrip.Items.Add(ToolStripMenuItemobj)
                ' Children are rows whose Item_Number equals this item's code, so the tree is
                ' walked depth-first from here.
                AddSubMenuItems(ToolStripMenuItemobj, row.Item(codeColumn).ToString, user)
            Next

        End Sub

        ''' <summary>
        ''' Adds to mnuItem every cached row whose Item_Number equals item, recursing into each new
        ''' child; mnuItem is converted implicitly, so it must really be a ToolStripMenuItem.
        ''' </summary>
        Private Sub AddSubMenuItems(ByVal mnuItem As ToolStripItem, ByVal item As String, ByVal user As String)
            Dim menuItm As ToolStripMenuItem
            menuItm = mnuItem
            Dim dtr() As DataRow
            Dim itemText As String

            If user.ToLower = "sa" Then
                ' Single quotes are doubled so the value stays one literal inside the
                ' DataTable.Select filter, e.g. O'Neil becomes 'O''Neil'.
                dtr = menuItems.Select("Item_Number = '" + item.Replace("'", "''") + "'")
            Else
                ' CODE here is the access-table column that LoadMenuItems adds for users other
                ' than sa.
                dtr = menuItems.Select("Item_Number = '" + item.Replace("'", "''") + "' AND CODE = '" + user.Replace("'", "''") + "'")

            End If

            For Each drw As DataRow In dtr
                itemText = drw.Item(textColumn).ToString


                ' A text of "-" adds a separator instead of a clickable item, and no children are
                ' looked up for it.
                If itemText = "-" Then
                    menuItm.DropDownItems.Add(itemText)
                Else
                    Dim ToolStripMenuItemobj As New ToolStripMenuItem(itemText)
                    ToolStripMenuItemobj.Name = drw.Item(codeColumn).ToString
                    ToolStripMenuItemobj.Tag = drw.Item(functionColumn).ToString
                    AddHandler ToolStripMenuItemobj.Click, AddressOf subMenuClick
                    menuItm.DropDownItems.Add(ToolStripMenuItemobj)
                    AddSubMenuItems(ToolStripMenuItemobj, drw.Item(codeColumn).ToString, user)
                End If

            Next
        End Sub

        ''' <summary>
        ''' Reads every menu row the user may see into menuItems on its own connection, which is
        ''' disposed once the adapter has filled the data set.
        ''' </summary>
        Private Sub LoadMenuItems(ByVal user As String)
            Dim oCmmd As New SqlClient.SqlCommand

            With oCmmd
                .CommandType = CommandType.Text
                .CommandTimeout = 1000

                If user.ToLower = "sa" Then
                    ' For sa the whole table is cached, sorted by parent number and then by the
                    ' order column.
                    .CommandText = "SELECT * FROM " + menuTable + " ORDER BY " + itemColumn + ", " + orderColumn
                Else
                    .CommandText = "SELECT M.*, P.CODE FROM " + menuTable + " M INNER JOIN " + accessTable + " P ON M." + codeColumn + " = P." + codeColumn + " WHERE (P." + userColumn + " = @user) ORDER BY M." + orderColumn
                    .Parameters.AddWithValue("@user", user)
                End If

                .Connection = New SqlClient.SqlConnection(getConnectString())
                .Connection.Open()
            End With

            Dim dta As New SqlClient.SqlDataAdapter(oCmmd)
            Dim ds As New DataSet
            dta.Fill(ds)
            oCmmd.Connection.Dispose()
            menuItems = ds.Tables(0)
        End Sub

    End Class

    ''' <summary>
    ''' Groups a function name, its display text and a MenuItem in one object.
    ''' </summary>
    Public Class DynMenuItem
        Public Func As String
        Public Text As String
        Public MenuItemobj As MenuItem
    End Class

    Public sltMenu As New SortedList
    Public sltFunc As New SortedList
    Public dsItems As New DataSet

End Module
