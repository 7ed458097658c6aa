' Shows the menu tree as checkboxes for one user, ticks what that user already holds, and writes
' the ticked state back as authority rows. LoadTree builds the top level and AddChildMenuItem
' recurses downward; menus with no children get Add/Delete/Edit/Print nodes from
' AddMenuFunctionToParentNode. Items whose prompt is "." never stay in the tree but are remembered
' in hash against the menu just before them. Checking a node cascades down through Check and up
' through CheckParent, with intFlag telling nested AfterCheck events apart. Saving deletes the
' user's rows and re-inserts them from the tree through SaveParent and GetRightValue.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Public Class frmManagerUserRight

    ''' <summary>
    ''' User whose rights are loaded and saved; every bus call in this form passes it.
    ''' </summary>
    Private mstrUserID As String
    ''' <summary>
    ''' False while the tree is being built, so checkboxes set during loading do not trigger
    ''' cascades or enable Save.
    ''' </summary>
    Private blnLoaded As Boolean = False
    ''0: normal, 1: due check,2, uncheck
    Private intFlag As Integer = 0
    ''' <summary>
    ''' Maps the MenuEntity of a visible menu to the MenuEntity of the "." item right after it among
    ''' its siblings; SaveParent uses it to also save that hidden item.
    ''' </summary>
    Private hash As Collections.Hashtable = New Collections.Hashtable

    ''' <summary>
    ''' Used when the user is known; unlike the parameterless constructor it does not call
    ''' mCloseOnEscape.
    ''' </summary>
    Sub New(ByVal strUserID As String)
        mstrUserID = strUserID
        Call InitializeComponent()
    End Sub
    ''' <summary>
    ''' Leaves mstrUserID unset.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mFillTitleControl(Me, mStrLang)
        ' Builds the tree after the form's captions are filled.
        Call LoadTree()
    End Sub
   
    Private Sub LoadTree()
        ' Cleared before rebuilding so AfterCheck ignores every Checked value set below; set back
        ' to True only once the whole tree exists.
        Me.blnLoaded = False
        btnSave.Enabled = False
        trv.Nodes.Clear()

        Dim strParentID As String = String.Empty
        Dim itemList As MenuEntity
        Dim rowList As Data.DataRow

        Dim tblList As DataTable
        Dim hasCheckAuthority As Collections.Hashtable = New Collections.Hashtable
        ' An empty parent ID selects the top-level menus; the returned table is keyed by itemID
        ' for items this user already holds.
        hasCheckAuthority = MenuBus.getListMenuByParentID_UserID(strParentID, Me.mstrUserID)
        tblList = MenuBus.getListMenuByParentID_(strParentID)

        'Get menu level 1 
        For Each rowList In tblList.Rows
            itemList = New MenuEntity(rowList)
            Dim newNode As TreeNode = New TreeNode
            ' JAP shows prompt2; any other language falls back to prompt.
            If mStrLang = "ENG" Then
                newNode.Text = itemList.prompt + ":"
            ElseIf mStrLang = "JAP" Then
                newNode.Text = itemList.prompt2 + ":"
            Else
                newNode.Text = itemList.prompt + ":"
            End If

            newNode.Tag = itemList
            newNode.ForeColor = Color.SteelBlue
            newNode.NodeFont = New Font(Me.trv.Font, FontStyle.Bold)
            'if has right on parent will add continue
            If hasCheckAuthority.ContainsKey(itemList.itemID) Then
                Me.trv.Nodes.Add(newNode)
                newNode.Checked = True
                AddChildMenuItem(newNode)
            ElseIf itemList.prompt.Trim() <> "." Then
                ' nếu ko phan quyền và menu hiện tại ko phải là root(.) thì add và check tiếp menu con
                Me.trv.Nodes.Add(newNode)
                newNode.Checked = False
                AddChildMenuItem(newNode)

            End If
        Next
        Me.blnLoaded = True
    End Sub

    ''' <summary>
    ''' Adds the children of one menu node and recurses into each visible child, so the whole
    ''' subtree is built depth first.
    ''' </summary>
    Private Sub AddChildMenuItem(ByVal tParentNode As TreeNode)
        Dim keyMenu As Object = CType(tParentNode.Tag, MenuEntity).itemID
        Dim myMenu As MenuBus = New MenuBus()
        Dim myHasCheckAuthority As Collections.Hashtable = New Collections.Hashtable
        myHasCheckAuthority = MenuBus.getListMenuByParentID_UserID(keyMenu, Me.mstrUserID)
        Dim tblList As DataTable = MenuBus.getListMenuByParentID_(keyMenu)

        ' them menu cua funtion vd: them,xoa..
        If tblList.Rows.Count() = 0 And Not CType(tParentNode.Tag, MenuEntity).prompt.Trim() = "." Then
            ' A menu with no child menus is a leaf screen, so its action nodes are added instead
            ' of children.
            AddMenuFunctionToParentNode(tParentNode)
            Exit Sub

        End If
        Dim rowList As Data.DataRow
        Dim itemList As MenuEntity

        ' neu menu tu DB load len tren giao dien thi them cac node menu vao tree de phan quyen
        For Each rowList In tblList.Rows
            itemList = New MenuEntity(rowList)
            Dim newNode As TreeNode = New TreeNode
            If mStrLang = "ENG" Then
                newNode.Text = itemList.prompt + ":"
            ElseIf mStrLang = "JAP" Then
                newNode.Text = itemList.prompt2 + ":"
            Else
                newNode.Text = itemList.prompt + ":"
            End If

            newNode.Tag = itemList
            newNode.ForeColor = Color.FromArgb(0, 48, 99)

            ' neu menu co check 
            If myHasCheckAuthority.ContainsKey(itemList.itemID) Then
                ' A held "." item is treated like an unheld one: it is only recorded in hash,
                ' never shown.
                If itemList.prompt.Trim() = "." Then
                    'needn't show it in the tree
                    tParentNode.Nodes.Add(newNode)

                    ' Adding the item briefly gives access to its previous sibling; a "." item
                    ' that is first among its siblings has none and is not recorded. Only the
                    ' first "." after a given menu is kept.
                    If (newNode.PrevNode IsNot Nothing) Then
                        If Not Me.hash.ContainsKey(newNode.PrevNode.Tag) Then
                            Me.hash.Add(newNode.PrevNode.Tag, newNode.Tag)
                        End If
                    End If
                    ' Removed again, so the next child's PrevNode is the last visible menu, not
                    ' this item.
                    tParentNode.Nodes.Remove(newNode)
                Else
                    tParentNode.Nodes.Add(newNode)
                    newNode.Checked = True
                    ' call tiep ham addchildmenuitem() de add cac menu con
                    AddChildMenuItem(newNode)
                End If

            ElseIf itemList.prompt.Trim <> "." Then
                ' Unheld menus still appear, unticked, with their whole subtree so rights can be
                ' granted.
                tParentNode.Nodes.Add(newNode)
                newNode.Checked = False
                AddChildMenuItem(newNode)
            ElseIf (itemList.prompt.Trim = ".") Then
                'needn't show it in the tree
                tParentNode.Nodes.Add(newNode)
                If (newNode.PrevNode IsNot Nothing) Then
                    If Not Me.hash.ContainsKey(newNode.PrevNode.Tag) Then
                        Me.hash.Add(newNode.PrevNode.Tag, newNode.Tag)
                    End If
                End If
                tParentNode.Nodes.Remove(newNode)
            End If

        Next

    End Sub
    Private Sub AddMenuFunctionToParentNode(ByVal tParentNode As TreeNode)
        Try
            ' actionValue decides which of the four actions this menu offers; the user's stored
            ' rightValue, decoded the same way below, decides which of them are ticked.
            Dim actionValue As Integer = CType(CType(tParentNode.Tag, MenuEntity).actionValue, Integer)
            Dim entityRight As RightEntity = New RightEntity(actionValue)

            ' When the user has no row for this item a fresh AuthoritiesEntity is used, and
            ' whatever rightValue it holds decides the ticks.
            Dim entityAuthority As AuthoritiesEntity = BussinessTier.AuthoritiesBus.getItemByKey(Me.mstrUserID, CType(tParentNode.Tag, MenuEntity).itemID)

            If (entityAuthority Is Nothing) Then
                entityAuthority = New AuthoritiesEntity()

            End If

            Dim entityAuthorityRight As RightEntity = New RightEntity(entityAuthority.rightValue)


            '
            ' Add
            '
            Dim newFuncNode As TreeNode
            Dim funcName As String = String.Empty
            If (entityRight.isAdd) Then
                If mStrLang = "ENG" Then
                    funcName = entityRight.AddName
                ElseIf mStrLang = "JAP" Then
                    funcName = entityRight.AddName2
                Else
                    funcName = entityRight.AddName
                End If
                newFuncNode = New TreeNode(funcName)
                ' Action nodes carry an integer tag, which is how the save code tells them from
                ' menu nodes (tagged with MenuEntity).
                newFuncNode.Tag = entityRight.AddValue
                newFuncNode.NodeFont = New Font(Me.trv.Font, FontStyle.Bold)
                tParentNode.Nodes.Add(newFuncNode)

                ' Ticked here while blnLoaded is False, so no cascade runs.
                If entityAuthorityRight.isAdd Then
                    newFuncNode.Checked = True
                End If
            End If

            '
            ' Delete
            '
            If (entityRight.isDelete) Then
                If mStrLang = "ENG" Then
                    funcName = entityRight.DeleteName
                ElseIf mStrLang = "JAP" Then
                    funcName = entityRight.DeleteName2
                Else
                    funcName = entityRight.DeleteName
                End If
                newFuncNode = New TreeNode(funcName)
                newFuncNode.Tag = entityRight.DeleteValue
                newFuncNode.NodeFont = New Font(Me.trv.Font, FontStyle.Bold)
                tParentNode.Nodes.Add(newFuncNode)

                If entityAuthorityRight.isDelete Then
                    newFuncNode.Checked = True
                End If
            End If

            '
            ' Edit
            '
            If (entityRight.isEdit) Then
                If mStrLang = "ENG" Then
                    funcName = entityRight.EditName
                ElseIf mStrLang = "JAP" Then
                    funcName = entityRight.EditName2
                Else
                    funcName = entityRight.EditName
                End If
                newFuncNode = New TreeNode(funcName)
                newFuncNode.Tag = entityRight.EditValue
                newFuncNode.NodeFont = New Font(Me.trv.Font, FontStyle.Bold)
                tParentNode.Nodes.Add(newFuncNode)

                If entityAuthorityRight.isEdit Then
                    newFuncNode.Checked = True
                End If
            End If

            '
            ' Print
            '
            If (entityRight.isPrint) Then
                If mStrLang = "ENG" Then
                    funcName = entityRight.PrintName
                ElseIf mStrLang = "JAP" Then
                    funcName = entityRight.PrintName2
                Else
                    funcName = entityRight.PrintName
                End If
                newFuncNode = New TreeNode(funcName)
                newFuncNode.Tag = entityRight.PrintValue
                newFuncNode.NodeFont = New Font(Me.trv.Font, FontStyle.Bold)
                tParentNode.Nodes.Add(newFuncNode)

                If entityAuthorityRight.isPrint Then
                    newFuncNode.Checked = True
                End If
            End If

        Catch ex As Exception
            ' Action nodes added before a failure stay in the tree.
            mShowException(ex)
        End Try
    End Sub

    Private Sub trv_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trv.AfterCheck
        Try
            ' Setting Checked in code also raises this event; during LoadTree those calls stop
            ' here.
            If Not Me.blnLoaded Then
                Exit Sub
            End If
            Me.btnSave.Enabled = True
            Dim currentTNode As TreeNode = e.Node
            ' When this event is raised by CheckParent ticking an ancestor, the flag is already 2
            ' and stays 2, so Check leaves that ancestor's other children alone.
            If (Me.intFlag <> 2) Then
                Me.intFlag = 1
            End If
            ' Ticking or unticking a node applies the same state to all its descendants.
            Call Check(currentTNode, currentTNode.Checked)
            Me.intFlag = 2
            Call CheckParent(currentTNode, currentTNode.Checked)
            ' Nested events raised while Check runs can reset the flag to 0 before the outer Check
            ' continues; the deeper levels are then handled by those nested events instead.
            ' Exceptions here are swallowed without a message.
            Me.intFlag = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Check(ByVal tCurentNode As TreeNode, ByVal Checked As Boolean)
        Try
            ' Each child's Checked change raises AfterCheck again, which reapplies the state
            ' further down.
            If Me.intFlag = 1 Then
                Dim currNode As TreeNode = Nothing
                If tCurentNode.FirstNode IsNot Nothing Then
                    currNode = tCurentNode.FirstNode
                End If
                Do While Not currNode Is Nothing

                    currNode.Checked = Checked
                    Check(currNode, Checked)
                    currNode = currNode.NextNode
                Loop
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub CheckParent(ByVal tCurentNode As TreeNode, ByVal Checked As Boolean)
        Try
            ' Only ticking propagates upward; unticking a node never unticks its parent.
            If Checked = False Then
                Exit Sub
            End If
            If Me.intFlag = 2 Then
                Dim currNode As TreeNode = Nothing
                If tCurentNode.Parent IsNot Nothing Then
                    currNode = tCurentNode.Parent
                    ' Ancestors already ticked are not set again, avoiding another AfterCheck, but
                    ' the climb still continues to the root.
                    If currNode.Checked = False Then
                        currNode.Checked = Checked
                    End If
                    CheckParent(currNode, Checked)

                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAuthorities()

    End Sub

    Private Sub SaveAuthorities()
        ' All of the user's rows are deleted first, then rebuilt from the tree, so anything
        ' unticked simply disappears.
        Try
            ''phân quyền cho menu level chưa xuống action

            AuthoritiesBus.DeleteListByUserID(Me.mstrUserID)

            ' Only ticked top-level nodes are saved; the subtree of an unticked top-level node is
            ' not visited at all.
            For Each node As TreeNode In Me.trv.Nodes
                If node.Checked Then
                    Dim enitySystem As MenuEntity = CType(node.Tag, MenuEntity)
                    Dim entity As AuthoritiesEntity = New AuthoritiesEntity()
                    entity.userID = Me.mstrUserID
                    entity.itemID = enitySystem.itemID
                    entity.status = False
                    ' For a top-level menu with child menus this is 0, since only action nodes add
                    ' to the value.
                    entity.rightValue = GetRightValue(node)
                    AuthoritiesBus.AddNew(entity)

                    Call SaveParent(node)
                End If
            Next
            MsgBox("Lưu thành công")
            ' Cleared so btnExit no longer asks to save.
            btnSave.Enabled = False

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lưu menu cha
    ''' </summary>
    ''' <param name="tCurentNode"></param>
    ''' <remarks></remarks>
    Private Sub SaveParent(ByVal tCurentNode As TreeNode)
        Dim Checked As Integer = 0
        Dim blnPrev As Integer = 0
        ' Walks the children from last to first, saving each ticked menu child and recursing into
        ' it; action children are skipped because their tags are numeric.
        If Not (tCurentNode.LastNode Is Nothing) Then
            Dim currNode As TreeNode = tCurentNode.LastNode
            ' 1 until the first ticked menu child has been seen in this backward walk, i.e. until
            ' a later sibling is known to be ticked.
            blnPrev = 1
            Do While Not currNode Is Nothing
                If currNode.Checked Then
                    If Not (IsNumeric(currNode.Tag)) Then
                        Dim enitySystem As MenuEntity = CType(currNode.Tag, MenuEntity)
                        Dim entity As AuthoritiesEntity = New AuthoritiesEntity()
                        entity.userID = Me.mstrUserID
                        entity.itemID = enitySystem.itemID
                        entity.status = False
                        entity.rightValue = GetRightValue(currNode)
                        AuthoritiesBus.AddNew(entity)

                        ' insert menu cha
                        If hash.Contains(enitySystem) Then
                            ' A "." item following a ticked menu is saved with rightValue 0 only
                            ' if some later sibling was also ticked; a "." after the last ticked
                            ' child is not saved. Example: children A, ".", B with A and B ticked:
                            ' B is saved first, then A and the "." item.
                            Dim entitySystem2 As MenuEntity = CType(hash.Item(enitySystem), MenuEntity)
                            entity = New AuthoritiesEntity()
                            entity.userID = Me.mstrUserID
                            entity.itemID = entitySystem2.itemID
                            entity.status = False
                            entity.rightValue = 0
                            If (blnPrev = 0) Then
                                AuthoritiesBus.AddNew(entity)
                            End If
                        End If

                        blnPrev = 0
                        ' Recursion saves the ticked descendants of this child before moving to
                        ' earlier siblings.
                        Call SaveParent(currNode)
                    End If

                End If
                currNode = currNode.PrevNode
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Sums the integer tags of the node's ticked direct children; menu-entity children are skipped
    ''' because their tags are not numeric. Example: ticked action nodes tagged 1 and 4 give 5; no
    ''' ticked action nodes gives 0.
    ''' </summary>
    Private Function GetRightValue(ByVal tCurentNode As TreeNode) As Integer
        Dim Checked As Integer = 0
        Dim currNode As TreeNode
        For Each currNode In tCurentNode.Nodes
            If currNode.Checked Then
                If IsNumeric(currNode.Tag) Then
                    Checked = Checked + CType(currNode.Tag, Integer)
                End If
            End If

        Next

        Return Checked
    End Function
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim strResult As DialogResult
        ' Save is enabled only after a user change since the last load or save, so the prompt
        ' appears only then.
        If btnSave.Enabled Then
            strResult = MessageBox.Show("Data will be lost. Do you want to save?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strResult = Windows.Forms.DialogResult.Yes Then
                SaveAuthorities()
            End If
        End If

        ' The form closes whether the user answered Yes or No, and even if the save reported an
        ' error.
        Me.Close()
    End Sub
End Class
