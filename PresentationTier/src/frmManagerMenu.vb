''' <summary>
''' Maintains a hierarchical menu stored through BussinessTier.MenuBus, shown as a tree under an
''' untagged "Menu Web" root node, with each item's fields and a rights grid beside it. Each node's
''' Tag carries its MenuEntity, and after any change to the order numbers the affected level is
''' rebuilt from the store. AffectID holds the editing mode ("EDIT", "NEW", "NewNode", or empty when
''' idle). While a mode is set, selection changes snap back to OldMenu and drag and drop is ignored.
''' The context-menu handlers prepare objEntMenu and switch the mode, and Save then writes
''' objEntMenu back according to that mode.
''' </summary>
Public Class frmManagerMenu
    ''' <summary>
    ''' The entity being edited or inserted. InsertNew and InsertSibling fill it before Save runs in
    ''' "NEW" or "NewNode" mode. In "EDIT" mode Save points it at the selected node's Tag.
    ''' </summary>
    Dim objEntMenu As EntityTier.MenuEntity
    ''' <summary>
    ''' The editing mode that Save dispatches on. Anything other than empty blocks selection changes
    ''' and drag and drop. It is reset to empty on save, on cancel and after each tree rebuild.
    ''' </summary>
    Dim AffectID As String = String.Empty
    ''' <summary>
    ''' The last node selected while idle. AfterSelect puts the selection back here whenever a mode
    ''' is active.
    ''' </summary>
    Dim OldMenu As TreeNode 'dung de che ko cho Change node

    Sub New()
        Me.InitializeComponent()
    End Sub
#Region "Local"
    ''' <summary>
    ''' Rebuilds the whole tree. It clears it, adds the untagged root, adds one bold node per
    ''' top-level item, then fills each item's subtree through the TreeNode overload.
    ''' </summary>
    Private Sub listItem()

        trv.Nodes.Clear()

        'List of Parent, parentID = ""
        Dim NodeFirts As TreeNode = trv.Nodes.Add("Menu Web")
        NodeFirts.ForeColor = Color.Brown
        NodeFirts.NodeFont = New Font(trv.Font, FontStyle.Bold)

        Dim objEntMenu As New EntityTier.MenuEntity()
        Dim lstDataRowOrderDisplayLevel1 As New ArrayList()
        objEntMenu.parentID = String.Empty

        ' Top-level items are stored with an empty parent ID. The row order returned here becomes
        ' the display order of the nodes.
        Dim DS As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenu.parentID)
        For Each dr As DataRow In DS.Tables(0).Rows()
            Dim ent As New EntityTier.MenuEntity(dr)

            Dim newNode As New TreeNode
            newNode.Text = ent.prompt
            newNode.Tag = ent
            newNode.ForeColor = Color.DarkCyan
            newNode.NodeFont = New Font(trv.Font, FontStyle.Bold)
            NodeFirts.Nodes.Add(newNode)

            ' Loads every descendant of this item depth first before moving on to the next
            ' top-level item.
            Me.listItem(newNode)
        Next

        NodeFirts.Expand()
    End Sub

    ''' <summary>
    ''' Adds a child node for each row whose parent ID equals the item ID in e.Tag, then recurses
    ''' into each child. The recursion ends at items for which the query returns no rows. e.Tag must
    ''' hold a MenuEntity, so this is never called on the root.
    ''' </summary>
    Private Sub listItem(ByVal e As TreeNode)
        Dim objEntMenu As New EntityTier.MenuEntity()
        Dim lstDataRowOrderDisplayLevel2 As New ArrayList()
        objEntMenu.parentID = CType(e.Tag, EntityTier.MenuEntity).itemID.ToString()

        Dim DS As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenu.parentID)
        For Each dr As DataRow In DS.Tables(0).Rows()
            Dim ent As New EntityTier.MenuEntity(dr)
            Dim newNode As New TreeNode
            newNode.Text = ent.prompt
            newNode.Tag = ent
            e.Nodes.Add(newNode)
            Me.listItem(newNode)
        Next

    End Sub
    ''' <summary>
    ''' Shows one item in the text boxes and rebuilds the rights grid. The grid's columns are: tick,
    ''' right ID, right name, and the numeric value that counts toward the action value.
    ''' </summary>
    Private Sub listItem(ByVal e As EntityTier.MenuEntity)
        Try
            txtItemID.Text = e.itemID + "" + String.Empty
            txtParentID.Text = e.parentID + "" + String.Empty
            txtPrompt.Text = e.prompt + "" + String.Empty
            txtPrompt2.Text = e.prompt2 + "" + String.Empty
            txtpicture.Text = e.picture + "" + String.Empty
            txtCommand.Text = e.command + "" + String.Empty
            txtType.Text = e.type & String.Empty
            txtOrderDisplay.Text = e.orderDisplay & String.Empty
            txtActionValue.Text = e.actionValue & String.Empty

            '-----------------------------------------------------
            Dim rig As New EntityTier.RightEntity(CInt(e.actionValue))
            'ActionValue;isAdd;isEdit;isDelete;isPrint

            dgRight.Rows.Clear()
            Dim dr As System.Data.SqlClient.SqlDataReader
            dr = BussinessTier.RightBus.ListData()
            ' Each right returned by RightBus becomes one grid row. A right whose ID is not ADD,
            ' EDIT, DELETE or PRINT keeps an empty tick cell.
            Do While (dr.Read())
                Dim rowDG(3) As Object
                rowDG(1) = dr("ItemID").ToString()
                rowDG(2) = dr("ItemName").ToString()
                rowDG(3) = dr("Value").ToString()

                ' ToUpper makes the match ignore case, so "Add" and "add" both pick the isAdd
                ' flag.
                Select Case rowDG(1).ToString().ToUpper()
                    Case "ADD"
                        rowDG(0) = rig.isAdd
                    Case "EDIT"
                        rowDG(0) = rig.isEdit
                    Case "DELETE"
                        rowDG(0) = rig.isDelete
                    Case "PRINT"
                        rowDG(0) = rig.isPrint
                End Select

                dgRight.Rows.Add(rowDG)
            Loop
            dr.Close()
            '--------------------------------------------------------
            txtActionValue.Text = e.actionValue & String.Empty
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks every field and unticks every grid row. It is used for the root node, which has no
    ''' entity, and before entering an insert mode.
    ''' </summary>
    Private Sub uNew()
        txtItemID.Text = String.Empty
        txtParentID.Text = String.Empty
        txtPrompt.Text = String.Empty
        txtPrompt2.Text = String.Empty
        txtpicture.Text = String.Empty
        txtCommand.Text = String.Empty
        txtType.Text = String.Empty
        txtOrderDisplay.Text = String.Empty
        txtActionValue.Text = String.Empty

        For Each ro As DataGridViewRow In dgRight.Rows
            ro.Cells(0).Value = 0
        Next
    End Sub

    ' The root node has no Tag; its children carry an empty parent ID.
    Private Function ChildParentID(ByVal node As TreeNode) As String
        If node.Tag Is Nothing Then
            Return String.Empty
        End If
        Return CType(node.Tag, EntityTier.MenuEntity).itemID.ToString()
    End Function
    ''' <summary>
    ''' View mode: makes the editable text boxes read-only and grey, locks the grid and leaves only
    ''' Edit enabled. The item ID, parent ID and action value boxes are not changed here or in
    ''' ToEdit. The action value changes only through the grid sum.
    ''' </summary>
    Private Sub ToDefault()
        Dim tmp As TextBox
        tmp = txtCommand
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        tmp = txtOrderDisplay
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        tmp = txtpicture
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        tmp = txtPrompt
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        tmp = txtPrompt2
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        tmp = txtType
        tmp.ReadOnly = True
        tmp.BackColor = Color.WhiteSmoke

        btnSave.Enabled = False
        btnCancel.Enabled = False
        btnEdit.Enabled = True

        dgRight.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Edit mode, the mirror of ToDefault. It enables Save and Cancel, disables Edit and unlocks
    ''' the grid so that ticking rights recomputes the action value.
    ''' </summary>
    Private Sub ToEdit()
        Dim tmp As TextBox

        tmp = txtCommand
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        tmp = txtOrderDisplay
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        tmp = txtpicture
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        tmp = txtPrompt
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        tmp = txtPrompt2
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        tmp = txtType
        tmp.ReadOnly = False
        tmp.BackColor = Color.White

        btnSave.Enabled = True
        btnCancel.Enabled = True
        btnEdit.Enabled = False
        dgRight.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Writes the form back to the store according to AffectID. An empty type is stored as 0. An
    ''' order of "" or "0" (after trimming) aborts with a message and leaves the mode set.
    ''' btnSave_Click repeats this exact test, so the two must stay identical. Any exception is
    ''' shown through SMmodule and the tree is left as it was at that point.
    ''' </summary>
    Private Sub Save()
        Try
            If txtType.Text = String.Empty Then
                txtType.Text = 0
            End If

            If (txtOrderDisplay.Text = String.Empty) Or (txtOrderDisplay.Text.Trim = "0") Then
                MessageBox.Show("Please enter order number!", "Menu Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtOrderDisplay.Focus()
                Exit Sub
            End If


            If AffectID = "EDIT" Then
                If trv.SelectedNode Is Nothing Then
                    Exit Sub
                End If


                'Update Focused
                Dim tn As TreeNode = trv.SelectedNode

                'objEntMenu muon tro thang vao tn.Tag
                objEntMenu = CType(tn.Tag, EntityTier.MenuEntity)

                'Tam ghi nho lai
                Dim tmp_Old As Integer = objEntMenu.orderDisplay

                With objEntMenu
                    .prompt = txtPrompt.Text.Trim()
                    .prompt2 = txtPrompt2.Text.Trim()
                    .picture = txtpicture.Text.Trim()
                    .type = txtType.Text
                    .orderDisplay = txtOrderDisplay.Text
                    .command = txtCommand.Text
                    .actionValue = txtActionValue.Text
                    .Limit = False
                End With

                If tmp_Old > objEntMenu.orderDisplay Then
                    BussinessTier.MenuBus.UpdateOrderDisplayForDecrease(tmp_Old, objEntMenu.orderDisplay, objEntMenu)
                ElseIf tmp_Old < objEntMenu.orderDisplay Then
                    BussinessTier.MenuBus.UpdateOrderDisplayForIncrease(tmp_Old, objEntMenu.orderDisplay, objEntMenu)
                End If
                ' The siblings are shifted first and the item is stored afterwards, so the item's
                ' own row is written last with its new order.
                BussinessTier.MenuBus.Update(objEntMenu)
                tn.Tag = objEntMenu
                tn.Text = objEntMenu.prompt

                'tuyet doi lam giong TREEVIEW
                '=====================================================================
                If tn.Parent.Nodes.Count > 1 And (tmp_Old <> objEntMenu.orderDisplay) Then
                    Dim parent As TreeNode
                    parent = tn.Parent

                    Dim objEntMenuP As New EntityTier.MenuEntity()
                    Dim lstDataRowOrderDisplay As New ArrayList()

                    objEntMenuP.parentID = ChildParentID(parent)
                    Dim dsMenu As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenuP.parentID)
                    ' Clearing discards tn along with its siblings. The rebuilt nodes are new
                    ' objects, so the parent is selected afterwards instead.
                    parent.Nodes.Clear()

                    Dim ColorNode As Color = tn.BackColor
                    For Each dr As DataRow In dsMenu.Tables(0).Rows
                        Dim ent As New EntityTier.MenuEntity(dr)
                        Dim newNode As New TreeNode()
                        newNode.Text = ent.prompt
                        newNode.Tag = ent
                        newNode.BackColor = ColorNode

                        parent.Nodes.Add(newNode)
                        Me.listItem(newNode)
                    Next
                    ' The mode must be cleared before the selection changes; otherwise AfterSelect
                    ' would snap back to OldMenu. On the path without a rebuild the mode stays
                    ' "EDIT" until btnSave_Click clears it.
                    AffectID = String.Empty
                    trv.SelectedNode = parent
                    Exit Sub
                End If
                '=============================================================


            ElseIf AffectID = "NEW" Then
                '--insert Children
                With objEntMenu
                    ' objEntMenu was prepared by InsertNewToolStripMenuItem_Click, and the form
                    ' values are copied over it here. CInt throws on a blank or non-numeric action
                    ' value, which ends in the Catch with nothing stored.
                    .itemID = txtItemID.Text
                    .parentID = txtParentID.Text
                    .prompt = txtPrompt.Text
                    .prompt2 = txtPrompt2.Text
                    .formID = String.Empty
                    .type = txtType.Text
                    .command = txtCommand.Text
                    .picture = txtpicture.Text
                    .actionValue = CInt(txtActionValue.Text)
                    .orderDisplay = txtOrderDisplay.Text
                    .Limit = False
                End With

                ' The child is added after the siblings are shifted, using the order number
                ' in the form.
                BussinessTier.MenuBus.UpdateOrderDisplayForInsert(objEntMenu)
                BussinessTier.MenuBus.AddNew(objEntMenu)

                'Update
                Dim TreeNodeOBJ As New TreeNode()
                TreeNodeOBJ.Text = objEntMenu.prompt
                TreeNodeOBJ.Tag = objEntMenu

                ' The new child is appended after the selected node's existing children whatever
                ' its order number is. This level is not reloaded, so the node order matches the
                ' stored order only once the tree is rebuilt.
                trv.SelectedNode.Nodes.Add(TreeNodeOBJ)


            ElseIf AffectID = "NewNode" Then
                '--insert Brother
                With objEntMenu
                    ' Same as the "NEW" branch, but objEntMenu was prepared by
                    ' InsertSiblingNodeToolStripMenuItem_Click with the selected node's parent ID
                    ' and its order plus one.
                    .itemID = txtItemID.Text
                    .parentID = txtParentID.Text
                    .prompt = txtPrompt.Text
                    .prompt2 = txtPrompt2.Text
                    .formID = String.Empty
                    .type = txtType.Text
                    .command = txtCommand.Text
                    .picture = txtpicture.Text
                    .actionValue = CInt(txtActionValue.Text)
                    .orderDisplay = txtOrderDisplay.Text
                    .Limit = False
                End With


                BussinessTier.MenuBus.UpdateOrderDisplayForInsert(objEntMenu)
                BussinessTier.MenuBus.AddNew(objEntMenu)

                Dim TreeNodeOBJ As New TreeNode()
                TreeNodeOBJ.Text = objEntMenu.prompt
                TreeNodeOBJ.Tag = objEntMenu
                '----tuyet doi ko sua cai nay---------------------------------
                trv.SelectedNode.Parent.Nodes.Insert(trv.SelectedNode.Index + 1, TreeNodeOBJ)

                Dim parent As TreeNode = TreeNodeOBJ.Parent

                Dim objEntMenuP As New EntityTier.MenuEntity()
                Dim lstDataRowOrderDisplay As New ArrayList()
                objEntMenuP.parentID = ChildParentID(parent)
                Dim dsMenu As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenuP.parentID)

                parent.Nodes.Clear()

                Dim ColorNode As Color = TreeNodeOBJ.BackColor
                For Each dr As DataRow In dsMenu.Tables(0).Rows()
                    Dim ent As New EntityTier.MenuEntity(dr)
                    Dim newNode As New TreeNode
                    newNode.Text = ent.prompt
                    newNode.Tag = ent
                    newNode.BackColor = ColorNode
                    parent.Nodes.Add(newNode)
                    Me.listItem(newNode)

                    ' Finds the rebuilt node for the inserted item by its order number. For
                    ' example, if it was inserted with order 4, the node now showing order 4 is
                    ' the one selected. If several rows share that number, the last one wins.
                    If ent.orderDisplay = objEntMenu.orderDisplay Then
                        TreeNodeOBJ = newNode
                    End If
                Next
                ' Cleared before selecting, for the same reason as in the EDIT branch.
                AffectID = String.Empty
                trv.SelectedNode = TreeNodeOBJ
                '-------------------------------
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Events Form..."

    ''' <summary>
    ''' Applies the current language to the controls' captions, builds the tree, then starts in view
    ''' mode.
    ''' </summary>
    Private Sub frmManagerMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Chuyen ngon ngu chung cho toan he thong
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        listItem()

        ToDefault()
    End Sub
    ''' <summary>
    ''' Shows the selected item. While a mode is active, it reselects OldMenu and does nothing else,
    ''' so the form keeps the item being edited or inserted.
    ''' </summary>
    Private Sub frmManagerMenu_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trv.AfterSelect
        Try
            If AffectID <> String.Empty Then
                trv.SelectedNode = OldMenu
                Exit Sub
            End If
            OldMenu = e.Node

            Dim tn As TreeNode = e.Node
            txtPath.Text = tn.FullPath

            Dim objEntMenu As New EntityTier.MenuEntity()

            'Thi item khi click vao
            If (tn.Parent IsNot Nothing) Then
                objEntMenu = CType(tn.Tag, EntityTier.MenuEntity)

                '=================================================================================================
                If (tn.Nodes.Count > 0) Then
                    objEntMenu.actionValue = 0
                    BussinessTier.MenuBus.Update(objEntMenu)
                End If

                listItem(objEntMenu)
            Else
                ' The root has no entity, so the fields are simply blanked.
                uNew()
            End If


            '-----------------------------------------------
            If (tn.Nodes.Count > 0) Then
                dgRight.Rows.Clear()
                Exit Sub
            End If

            If (objEntMenu.prompt.Trim() = "---------------------------------------------------------------------") Then
                dgRight.Rows.Clear()
            End If

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a move-drag of the node. Dragging is not allowed while an edit or insert mode is
    ''' active.
    ''' </summary>
    Private Sub trv_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trv.ItemDrag
        If (AffectID <> String.Empty) Then
            Exit Sub
        End If

        Me.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    'e la nguon (Node A...)
    'target la dich den (Node B)
    Private Sub UpdateParentByNode(ByVal e As TreeNode, ByVal target As TreeNode, ByVal oldParent As TreeNode)
        ' Runs after the dragged node e has been inserted right after target under target's
        ' parent. It gives e the order target + 1. If the parent changed, it gives e and all its
        ' descendants new IDs under the new parent and closes the gap or overlap at both levels.
        ' Otherwise it shifts the siblings between the old and new place.
        Try
            Dim objEntTree As EntityTier.MenuEntity
            Dim objEntTargetMenu As EntityTier.MenuEntity
            Dim objEntMenu As EntityTier.MenuEntity
            Dim new_id As String
            Dim new_parent As String
            Dim parent_origin As Integer
            Dim parent_current As Integer

            objEntMenu = CType(e.Tag, EntityTier.MenuEntity)
            parent_origin = objEntMenu.orderDisplay

            ' The order the item takes at its new place. For example, dropping after a target with
            ' order 3 makes it 4.
            parent_current = CType(target.Tag, EntityTier.MenuEntity).orderDisplay + 1

            objEntMenu.orderDisplay = CType(target.Tag, EntityTier.MenuEntity).orderDisplay + 1
            '3 truong nay hoan toan ko co su thay doi
            BussinessTier.MenuBus.Update(objEntMenu)

            objEntTree = CType(e.Tag, EntityTier.MenuEntity)
            objEntTargetMenu = CType(target.Tag, EntityTier.MenuEntity)

            new_id = String.Empty
            new_parent = String.Empty

            ' The item moved to a different parent. It needs an ID under the new parent, and every
            ' descendant needs an ID under its own re-numbered parent.
            If (objEntTree.parentID <> objEntTargetMenu.parentID) Then
                new_id = BussinessTier.MenuBus.GetNewItemIDByParentID(objEntTargetMenu.parentID)
                new_parent = objEntTargetMenu.parentID
                ' Rewrites the stored row from the old ID to the new ID and parent. The Tag is
                ' then updated to match.
                BussinessTier.MenuBus.UpdateByDrapDrop(objEntTree.itemID, new_id, new_parent)

                objEntTree.itemID = new_id
                objEntTree.parentID = new_parent
                e.Tag = objEntTree

                'Thi item khi click vao
                If (e.Nodes.Count > 0) Then
                    Dim Tnode As TreeNode
                    For Each Tnode In e.Nodes
                        Dim oEntMenu As New EntityTier.MenuEntity
                        oEntMenu.parentID = CType(e.Tag, EntityTier.MenuEntity).itemID
                        Dim oEntMenuLevel As New EntityTier.MenuEntity
                        oEntMenuLevel = CType(Tnode.Tag, EntityTier.MenuEntity)

                        new_id = BussinessTier.MenuBus.GetNewItemIDByParentID(oEntMenu.parentID)
                        new_parent = oEntMenu.parentID
                        BussinessTier.MenuBus.UpdateByDrapDrop(oEntMenuLevel.itemID, new_id, new_parent)

                        oEntMenuLevel.itemID = new_id
                        oEntMenuLevel.parentID = new_parent
                        Tnode.Tag = oEntMenuLevel

                        UpdateParentByNodeLevel(Tnode)
                    Next
                End If
                ' The old parent's items after the item's old place move up one place, and the
                ' new parent's items from its new place on move down one, so neither parent is
                ' left with a gap or a repeated order number.
                For Each oldSibling As TreeNode In oldParent.Nodes
                    objEntMenu = CType(oldSibling.Tag, EntityTier.MenuEntity)
                    If (objEntMenu.orderDisplay > parent_origin) Then
                        objEntMenu.orderDisplay = objEntMenu.orderDisplay - 1
                        BussinessTier.MenuBus.Update(objEntMenu)
                    End If
                Next
                ' The NextNode walk starts from e's new position, so only the items placed after
                ' it at the new parent are moved down. For example, dropping at order 3 changes
                ' the following siblings 3, 4 into 4, 5.
                Dim newSibling As TreeNode = e.NextNode
                Do While (newSibling IsNot Nothing)
                    objEntMenu = CType(newSibling.Tag, EntityTier.MenuEntity)
                    If (objEntMenu.orderDisplay >= parent_current) Then
                        objEntMenu.orderDisplay = objEntMenu.orderDisplay + 1
                        BussinessTier.MenuBus.Update(objEntMenu)
                    End If
                    newSibling = newSibling.NextNode
                Loop

            Else
                'Truong hop nay ta se xu ly sap xep (Leuo) thu tu giong TREE
                'xu ly truong hop khi DROG item len

                'B1: xac dinh item di chuyen o dau
                'B2: dich den dau
                'A: target (B)
                'e: (A)
                Dim tn As TreeNode
                ' Moving down within the same parent. For orders 1 to 5 with item 2 dropped after
                ' item 4: e gets 5, and walking back from e itself, every order above 2 drops by
                ' one. That gives item 3 → 2, item 4 → 3 and e → 4. Item 1 is unchanged.
                If (parent_origin < parent_current) Then

                    'Dich chuyen xuong duoi
                    tn = e
                    Do While (tn IsNot Nothing)
                        If (CType(tn.Tag, EntityTier.MenuEntity).orderDisplay > parent_origin) Then
                            objEntMenu = CType(tn.Tag, EntityTier.MenuEntity)
                            objEntMenu.orderDisplay = objEntMenu.orderDisplay - 1
                            BussinessTier.MenuBus.Update(objEntMenu)

                            tn.Tag = objEntMenu
                        End If
                        tn = tn.PrevNode
                    Loop


                ElseIf (parent_origin > parent_current) Then
                    'Dich chuyen len tren
                    tn = e.NextNode
                    Do While (tn IsNot Nothing)
                        If (CType(tn.Tag, EntityTier.MenuEntity).orderDisplay < parent_origin) Then
                            objEntMenu = CType(tn.Tag, EntityTier.MenuEntity)
                            objEntMenu.orderDisplay = objEntMenu.orderDisplay + 1
                            BussinessTier.MenuBus.Update(objEntMenu)

                            tn.Tag = objEntMenu
                        End If
                        tn = tn.NextNode
                    Loop
                End If


            End If

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gives every descendant of e a new ID under its parent's current ID, depth first. A parent's
    ''' new ID is already in its Tag before its children are visited. Each child is written to the
    ''' store before the next ID is requested. A node without children ends the recursion.
    ''' </summary>
    Private Sub UpdateParentByNodeLevel(ByVal e As TreeNode)

        If (e.Nodes.Count = 0) Then
            Exit Sub
        End If

        Dim Tnode As TreeNode
        Dim new_id As String = String.Empty
        Dim new_parent As String = String.Empty
        For Each Tnode In e.Nodes


            Dim oEntMenu As New EntityTier.MenuEntity
            oEntMenu.parentID = CType(e.Tag, EntityTier.MenuEntity).itemID
            Dim oEntMenuLevel As New EntityTier.MenuEntity
            oEntMenuLevel = CType(Tnode.Tag, EntityTier.MenuEntity)

            new_id = BussinessTier.MenuBus.GetNewItemIDByParentID(oEntMenu.parentID)
            new_parent = oEntMenu.parentID
            BussinessTier.MenuBus.UpdateByDrapDrop(oEntMenuLevel.itemID, new_id, new_parent)

            oEntMenuLevel.itemID = new_id
            oEntMenuLevel.parentID = new_parent

            Tnode.Tag = oEntMenuLevel

            UpdateParentByNodeLevel(Tnode)
        Next
    End Sub
    ''' <summary>
    ''' Finishes a drag. The target is the tree's selected node, which DragOver keeps on the node
    ''' under the cursor. The parent is captured before Remove, because Remove detaches the node.
    ''' </summary>
    Private Sub trv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trv.DragDrop
        If (AffectID <> String.Empty) Then
            Exit Sub
        End If

        If Not (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            Exit Sub
        End If

        'nhan object dung
        Dim draggedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        Dim targetNode As TreeNode = CType(sender, TreeView).SelectedNode

        Dim oldParent As TreeNode = draggedNode.Parent
        'xoa Node nay
        draggedNode.Remove()

        ' gan node vao vi tri specified...
        'Trong truong hop nay targetNode CO THE la Cha
        'De gan draggedNode lam Children

        '---Sap xep theo Cha (specified)
        'KHONG DUOC CHANGE vi tri neu trien node

        '-------------------------------------------
        If (targetNode Is Nothing) Then
            CType(sender, TreeView).Nodes.Add(draggedNode)

        ElseIf (targetNode.Parent Is Nothing) Then
            targetNode.Nodes.Add(draggedNode)
        Else
            targetNode.Parent.Nodes.Insert(targetNode.Index + 1, draggedNode)
            UpdateParentByNode(draggedNode, targetNode, oldParent)
        End If
        '-------------------------------------------


        draggedNode.EnsureVisible()
        ' Selecting the dropped node refreshes the fields through AfterSelect.
        CType(sender, TreeView).SelectedNode = draggedNode

    End Sub

    ''' <summary>
    ''' Accepts only TreeNode data, as a move. While a mode is active it returns without setting the
    ''' effect.
    ''' </summary>
    Private Sub trv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trv.DragEnter
        If (AffectID <> String.Empty) Then
            Exit Sub
        End If

        If (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor, converting the screen coordinates in e to tree coordinates, and
    ''' selects the node underneath as the drop target.
    ''' </summary>
    Private Sub trv_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles trv.DragOver
        If (AffectID <> String.Empty) Then
            Exit Sub
        End If

        If Not (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            Exit Sub
        End If


        Dim tnview As TreeView = CType(sender, TreeView)
        Dim tnview2 As TreeView = CType(sender, TreeView)
        Dim PointToScreen As Point = New Point(e.X, e.Y)
        Dim PointToClient As Point = tnview2.PointToClient(PointToScreen)
        Dim targetNode As TreeNode = tnview.GetNodeAt(PointToClient)


        'Che nho truong hop----------------------------------------
        If (Not (tnview Is targetNode)) Then
            tnview.SelectedNode = targetNode

            Dim nodeMoving As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            ' Walks from the target up through its ancestors and refuses the drop if it meets the
            ' dragged node. For example, dragging A over its grandchild C checks C, then B, then
            ' A, and blocks the drop, since a node cannot be placed inside its own subtree.
            While (Not (targetNode Is Nothing))
                If (targetNode Is nodeMoving) Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
                targetNode = targetNode.Parent
            End While
        End If
        '----------------------------------------------------------

        e.Effect = DragDropEffects.Move
    End Sub


#End Region

#Region "Menu ----- Right -----"


    ''' <summary>
    ''' Inserts a separator item right after the selected item at the same level. The root is
    ''' excluded because it has no entity.
    ''' </summary>
    Private Sub InsertLineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertLineToolStripMenuItem.Click
        Try
            If (trv.SelectedNode Is Nothing) Then
                Exit Sub
            End If

            If (trv.SelectedNode.Parent Is Nothing) Then
                Exit Sub
            End If

            Dim parent As TreeNode = trv.SelectedNode
            Dim objEntTree As EntityTier.MenuEntity = parent.Tag


            Dim objEnt As New EntityTier.MenuEntity()

            With objEnt
                .itemID = BussinessTier.MenuBus.GetNewItemIDByParentID(objEntTree.parentID)
                .parentID = objEntTree.parentID
                .picture = String.Empty
                .formID = String.Empty
                .prompt = "---------------------------------------------------------------------"
                .prompt2 = "---------------------------------------------------------------------"
                .picture = String.Empty
                .command = String.Empty
                .type = 0
                ' For example, a separator after an item with order 3 gets order 4. The later
                ' siblings are shifted before it is added.
                .orderDisplay = objEntTree.orderDisplay + 1
                .actionValue = 0
            End With

            BussinessTier.MenuBus.UpdateOrderDisplayForInsert(objEnt)
            BussinessTier.MenuBus.AddNew(objEnt)

            'Update
            Dim dr As TreeNode = New TreeNode
            dr.Text = objEnt.prompt
            dr.Tag = objEnt
            parent.Parent.Nodes.Insert(parent.Index + 1, dr)

            Dim TreeNodeOBJ As TreeNode = parent.Parent

            Dim objEntMenu_P As New EntityTier.MenuEntity()

            Dim lstDataRowOrderDisplay_P As New ArrayList()

            objEntMenu_P.parentID = ChildParentID(TreeNodeOBJ)
            Dim dsMenu_P As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenu_P.parentID)
            ' The level is reloaded from the store, and the separator is found again by its order
            ' number so that it can be selected.
            TreeNodeOBJ.Nodes.Clear()

            Dim ColorNode As Color = parent.BackColor
            For Each drr As DataRow In dsMenu_P.Tables(0).Rows()
                Dim ent As New EntityTier.MenuEntity(drr)
                Dim newNode As New TreeNode
                newNode.Text = ent.prompt
                newNode.Tag = ent
                newNode.BackColor = ColorNode
                TreeNodeOBJ.Nodes.Add(newNode)
                Me.listItem(newNode)

                If ent.orderDisplay = objEnt.orderDisplay Then
                    parent = newNode
                End If
            Next
            trv.SelectedNode = parent

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Starts "NEW" mode for a child of the selected node. The root is allowed, because
    ''' ChildParentID turns it into the empty parent ID. The ID and the next free order come from
    ''' the store and are shown in the form, and Save completes the insert.
    ''' </summary>
    Private Sub InsertNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertNewToolStripMenuItem.Click
        If (trv.SelectedNode Is Nothing) Then
            Exit Sub
        End If

        AffectID = "NEW"

        uNew()
        ToEdit()

        Dim objEntTree As EntityTier.MenuEntity = trv.SelectedNode.Tag

        objEntMenu = New EntityTier.MenuEntity()
        With objEntMenu
            .parentID = ChildParentID(trv.SelectedNode)
            .itemID = BussinessTier.MenuBus.GetNewItemIDByParentID(.parentID)
            .actionValue = 0
            .type = 0
            .orderDisplay = BussinessTier.MenuBus.GetNewOrderDisplayByParentID(.parentID)

            txtItemID.Text = .itemID
            txtParentID.Text = .parentID
            txtType.Text = .type
            txtActionValue.Text = .actionValue
            txtOrderDisplay.Text = .orderDisplay

        End With

        txtPrompt.Focus()
    End Sub

    ''' <summary>
    ''' Starts "NewNode" mode for an item placed right after the selected one. The root is excluded
    ''' because it has no entity to copy a parent ID and order from.
    ''' </summary>
    Private Sub InsertSiblingNodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertSiblingNodeToolStripMenuItem.Click
        If (trv.SelectedNode Is Nothing) OrElse (trv.SelectedNode.Parent Is Nothing) Then
            Exit Sub
        End If

        AffectID = "NewNode"
        uNew()
        ToEdit()

        Dim targetNode As TreeNode = trv.SelectedNode

        Dim objEntTree As EntityTier.MenuEntity = trv.SelectedNode.Tag

        objEntMenu = New EntityTier.MenuEntity()
        With objEntMenu
            .parentID = objEntTree.parentID
            .itemID = BussinessTier.MenuBus.GetNewItemIDByParentID(.parentID)
            .actionValue = 0
            .type = 0
            .orderDisplay = objEntTree.orderDisplay + 1

            txtItemID.Text = .itemID
            txtParentID.Text = .parentID
            txtType.Text = .type
            txtActionValue.Text = .actionValue
            txtOrderDisplay.Text = .orderDisplay
            '------------------------------------------
        End With

        txtPrompt.Focus()
    End Sub
    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        btnEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes the selected item after confirmation, closes the gap in the order numbers, reloads
    ''' the level and selects the item that has taken the removed one's number. For example,
    ''' removing order 3 of 1 to 5 selects the former item 4, now numbered 3. If no item matches, as
    ''' when the last one is removed, the parent stays the selection.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        Try

            If (trv.SelectedNode Is Nothing) Then
                Exit Sub
            End If

            If (trv.SelectedNode.Parent Is Nothing) Then
                Exit Sub
            End If

            If (MessageBox.Show("Are you sure to delete (" + trv.SelectedNode.Text + ")?", "Delete New", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                Exit Sub
            End If

            Dim targetNode As TreeNode = trv.SelectedNode

            'Xu ly phan menu o day
            Dim objEntTree As EntityTier.MenuEntity = targetNode.Tag
            BussinessTier.MenuBus.Delete(objEntTree.itemID)
            BussinessTier.MenuBus.UpdateOrderDisplayForRemove(objEntTree)

            Dim parent As TreeNode = targetNode.Parent
            targetNode.Parent.Nodes.Remove(targetNode)

            Dim objEntMenu_P As New EntityTier.MenuEntity()

            Dim lstDataRowOrderDisplay_P As New ArrayList()


            objEntMenu_P.parentID = ChildParentID(parent)
            Dim dsMenu_P As DataSet = BussinessTier.MenuBus.ListByIDParent(objEntMenu_P.parentID)
            parent.Nodes.Clear()

            Dim ColorNode As Color = targetNode.BackColor
            ' The fallback selection in case no rebuilt node carries the removed item's order.
            targetNode = parent

            For Each dr As DataRow In dsMenu_P.Tables(0).Rows()
                Dim ent As New EntityTier.MenuEntity(dr)
                Dim newNode As New TreeNode()
                newNode.Text = ent.prompt
                newNode.Tag = ent
                newNode.BackColor = ColorNode
                parent.Nodes.Add(newNode)
                Me.listItem(newNode)

                If ent.orderDisplay = objEntTree.orderDisplay Then
                    targetNode = newNode
                End If
            Next

            If targetNode IsNot Nothing Then
                trv.SelectedNode = targetNode
            End If

        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub


#End Region

#Region "Events objects..."

#Region "Events textbox"

    ''' <summary>
    ''' The order and type boxes accept only single digits and backspace (character 8). Any other
    ''' key press is discarded.
    ''' </summary>
    Private Sub Prompt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderDisplay.KeyPress, txtType.KeyPress

        Try
            If (IsNumeric(e.KeyChar.ToString()) Or e.KeyChar = ChrW(8)) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

#End Region

#Region "Events button"

    ''' <summary>
    ''' Save reports nothing back, so the same order test is repeated here. After a rejected order
    ''' the form stays in edit mode; otherwise it returns to view mode and clears the mode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim orderMissing As Boolean = (txtOrderDisplay.Text = String.Empty) Or (txtOrderDisplay.Text.Trim = "0")
        Me.Save()
        If orderMissing Then
            Exit Sub
        End If
        Me.ToDefault()

        AffectID = String.Empty
    End Sub

    ''' <summary>
    ''' Leaves any mode without storing and reloads the fields from the selected node's Tag, which
    ''' the text boxes never changed. A selected node whose Tag holds a MenuEntity is required.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        AffectID = String.Empty
        Me.ToDefault()

        'Focus to selectedNode
        Dim objEnt As EntityTier.MenuEntity = CType(trv.SelectedNode.Tag, EntityTier.MenuEntity)
        listItem(objEnt)

        ' Drops any entity prepared for an insert, so the next insert starts fresh.
        objEntMenu = New EntityTier.MenuEntity()

        'show children of selectednode
        If (trv.SelectedNode.Nodes.Count > 0) Then
            dgRight.Rows.Clear()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Enters "EDIT" mode. Save will write the form into the selected node's entity.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        AffectID = "EDIT"
        Me.ToEdit()

        txtPrompt.Focus()
    End Sub

    ''' <summary>
    ''' If a mode is active, the user may save before closing. Answering No closes the form without
    ''' storing anything.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If (AffectID <> String.Empty) Then
            If (MessageBox.Show("Do you want to save data?", "Menu Manager", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                Me.Save()

            End If
        End If

        Me.Close()
    End Sub

#End Region

#Region "Events DataGridView"

    ''' <summary>
    ''' Recomputes the action value as the sum of the Value column over the ticked rows. For
    ''' example, ticked rows worth 1 and 4 give 5. Any conversion error leaves the box unchanged.
    ''' </summary>
    Private Sub Events_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRight.CellValidated
        Try
            Dim nTotal As Integer = 0
            Dim ro As DataGridViewRow

            For Each ro In dgRight.Rows
                If CType(ro.Cells(0).Value, Boolean) = True Then
                    nTotal = nTotal + CType(ro.Cells(3).Value, Integer)
                End If
            Next
            txtActionValue.Text = nTotal
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same sum as the handler above, recomputed when a cell value is pushed.
    ''' </summary>
    Private Sub dgRight_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgRight.CellValuePushed
        Try
            Dim nTotal As Integer = 0
            Dim ro As DataGridViewRow

            For Each ro In dgRight.Rows
                If CType(ro.Cells(0).Value, Boolean) = True Then
                    nTotal = nTotal + CType(ro.Cells(3).Value, Integer)
                End If
            Next
            txtActionValue.Text = nTotal
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Enter and Down act like Tab, moving focus forward through the form's controls.
    ''' </summary>
    Private Sub frmManagerMenu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParentID.KeyDown, txtItemID.KeyDown, txtOrderDisplay.KeyDown, txtType.KeyDown, txtCommand.KeyDown, txtpicture.KeyDown, txtPrompt2.KeyDown, txtPrompt.KeyDown, txtActionValue.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            Me.ProcessTabKey(True)
        End If
    End Sub
#End Region

End Class
