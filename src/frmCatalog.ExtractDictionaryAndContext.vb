' Event handlers of the catalog form for three panels: knowledge structures, dictionaries and
' contexts. The extract handler asks for confirmation, then empties one tree slot of a TreeFolder,
' renames its tab and closes the folder once no slot of it is visible. The list handlers copy the
' selected item's caption and ItemID into GlobalCode.Dictionary, GlobalCode.Context or
' GlobalCode.ContextTemplate, and fill the name box of whichever sub-tab (add, link, rename,
' delete) is showing. The tab handlers fill the same boxes again from the current selection, so
' selecting and switching tabs can happen in either order. Buttons are enabled only while their
' inputs hold text or a list has a selection.
Partial Public Class frmCatalog
    Inherits System.Windows.Forms.Form

#Region "知識結構"
    Private Sub lstDocLinkTree_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDocLinkTree.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the delete-link button turns off as
        ' soon as the selection is cleared.
        cmdDeleteTreeLink.Enabled = (lstDocLinkTree.SelectedIndex >= 0)
    End Sub

    ''' <summary>
    ''' One handler serves the dictionary, tree and context extract buttons; all three act on the
    ''' same slot, tState(ctfIndex, cttIndex).
    ''' </summary>
    Private Sub cmdDicExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDicExtract.Click, cmdTreeExtract.Click, cmdContextExtract.Click
        Dim mesg As String
        Dim i As Integer
        Dim treeIndex As Integer

        ' A slot whose state is hidden holds no structure, so there is nothing to extract and no
        ' prompt is shown.
        If Not tState(ctfIndex, cttIndex).Visible Then Exit Sub

        Dim title As String = "取出知識結構"
        Dim style As Integer
        Dim response As Integer
        mesg = "您確定將知識結構【"
        mesg = mesg & tState(ctfIndex, cttIndex).Caption & "】由"
        mesg = mesg & TreeFolder(ctfIndex).Text & "取出嗎？"
        style = MsgBoxStyle.OkCancel + MsgBoxStyle.Question

        response = MsgBox(mesg, style, title)

        ' Any answer but Cancel goes ahead with the extraction.
        If response = vbCancel Then
            Exit Sub
        End If

        ' Clearing the caption frees the slot, and its option button gets back the default caption
        ' for its position.
        tState(ctfIndex, cttIndex).Caption = ""
        ' Option buttons are numbered four per folder, so folder 1, slot 2 maps to optFdTree(6).
        optFdTree(ctfIndex * 4 + cttIndex).Text = TabCaption(cttIndex)
        ' TreeFdOpt values pair up modulo 4 (0 and 4, 1 and 5, and so on), so each pair relabels
        ' the same tab; for example 6 sets tabTree3.
        Select Case TreeFdOpt
            Case 0, 4
                TreeFolder(ctfIndex).tabTree1.Text = optFdTree(TreeFdOpt).Text
            Case 1, 5
                TreeFolder(ctfIndex).tabTree2.Text = optFdTree(TreeFdOpt).Text
            Case 2, 6
                TreeFolder(ctfIndex).tabTree3.Text = optFdTree(TreeFdOpt).Text
            Case 3, 7
                TreeFolder(ctfIndex).tabTree4.Text = optFdTree(TreeFdOpt).Text
        End Select

        ' The tree is hidden and emptied before its state is hidden, so the scan below no longer
        ' counts this slot.
        tlstTree(ctfIndex, cttIndex).Visible = False
        tlstTree(ctfIndex, cttIndex).Nodes.Clear()
        tState(ctfIndex, cttIndex).Visible = False
        ' The scan runs from slot 3 down to 0 and keeps the highest slot that is still visible; i
        ' stays -1 only if every slot is hidden.
        i = -1
        For treeIndex = 3 To 0 Step -1
            If tState(ctfIndex, treeIndex).Visible Then
                i = treeIndex
                Exit For
            End If
        Next

        ' Once the last structure has been extracted, the folder window is closed.
        If i < 0 Then
            TreeFolder(ctfIndex).Close()
        End If
        cmdTreeExtract.Enabled = False

    End Sub
#End Region

#Region "詞典"
    Private Sub lstDicLinkDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDicLinkDoc.SelectedIndexChanged

        ' The delete button follows the selection in the list of documents linked to the
        ' dictionary.
        cmdDeleteDocLink_Dic.Enabled = (lstDicLinkDoc.SelectedIndex >= 0)

    End Sub

    Private Sub txtAddDicName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddDicName.TextChanged
        ' Any non-empty name enables the add button, including one made only of spaces.
        cmdAddDictionary.Enabled = (txtAddDicName.Text.Length > 0)
    End Sub

    Private Sub lstDictionary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDictionary.Click
        ' Activate brings this form to the front and gives it focus when the list is clicked.
        Activate()
    End Sub

    Private Sub lstDictionary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDictionary.SelectedIndexChanged
        If lstDictionary.SelectedIndex >= 0 Then
            ' The selection is stored in GlobalCode.Dictionary first, so the link-tab lookup below
            ' and the tab handler later read the new ID.
            GlobalCode.Dictionary.Caption = lstDictionary.SelectedItem.ToString()
            GlobalCode.Dictionary.ID = lstDictionary.SelectedItem.ItemID
            GlobalCode.Dictionary.Style = 字詞釋義
            Select Case tabSubDictionary.SelectedTab.Text
                Case "新增"
                    txtDicName_SubDicAdd.Text = GlobalCode.Dictionary.Caption
                Case "連結"
                    txtDicName_SubDicLink.Text = GlobalCode.Dictionary.Caption
                    ' On the link tab the linked document names for the selected dictionary are
                    ' loaded into lstDicLinkDoc.
                    Database.ListTreeLinkDocName(GlobalCode.Dictionary.ID, lstDicLinkDoc)
                Case "更名"
                    txtDicName_SubDicRename.Text = GlobalCode.Dictionary.Caption
                Case "刪除"
                    txtDicName_SubDicDelete.Text = GlobalCode.Dictionary.Caption
            End Select
            ' The rename box is filled only while the rename tab is active, so the rename button
            ' stays off for selections made on other tabs, and while no new name is given.
            If txtRenameDicName.Text.Length > 0 And txtDicName_SubDicRename.Text.Length > 0 Then
                cmdRenameDictionary.Enabled = True
            Else
                cmdRenameDictionary.Enabled = False
            End If
            ' Delete is enabled for any selection, whichever sub-tab is showing.
            cmdDeleteDictionary.Enabled = True
            TreeFolder_Activate()
        Else
            cmdRenameDictionary.Enabled = False
            cmdDeleteDictionary.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When the sub-tab changes, the name box of the newly shown tab is filled from the current
    ''' selection; the link tab reads GlobalCode.Dictionary.ID, which
    ''' lstDictionary_SelectedIndexChanged set.
    ''' </summary>
    Private Sub tabSubDictionary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSubDictionary.SelectedIndexChanged
        If lstDictionary.SelectedIndex >= 0 Then
            Select Case tabSubDictionary.SelectedTab.Text
                Case "新增"
                    txtDicName_SubDicAdd.Text = lstDictionary.SelectedItem.ToString()
                Case "連結"
                    txtDicName_SubDicLink.Text = lstDictionary.SelectedItem.ToString()
                    Database.ListTreeLinkDocName(GlobalCode.Dictionary.ID, lstDicLinkDoc)
                Case "更名"
                    txtDicName_SubDicRename.Text = lstDictionary.SelectedItem.ToString()
                Case "刪除"
                    txtDicName_SubDicDelete.Text = lstDictionary.SelectedItem.ToString()
            End Select
        End If
        Activate()
    End Sub

    Private Sub txtRenameDicName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRenameDicName.TextChanged
        ' Both the new name and the current name box must be non-empty; typing "abc" while the
        ' rename box is still empty leaves the button off.
        cmdRenameDictionary.Enabled = (txtRenameDicName.Text.Length > 0 And txtDicName_SubDicRename.Text.Length > 0)
    End Sub


#End Region

#Region "情境"

    Private Sub lstContextLinkDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContextLinkDoc.SelectedIndexChanged
        cmdDeleteDocLink_Context.Enabled = (lstContextLinkDoc.SelectedIndex >= 0)
    End Sub

    Private Sub txtAddContextName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddContextName.TextChanged
        ' The template box is shown only in context-name mode on the add tab, where a new context
        ' needs both a name and a template; in template mode the box is hidden and a name alone is
        ' enough.
        If txtContextName_SubContextTemplateAdd.Visible Then
            cmdAddContext.Enabled = (txtAddContextName.Text.Length > 0 And txtContextName_SubContextTemplateAdd.Text.Length > 0)
        Else
            cmdAddContext.Enabled = (txtAddContextName.Text.Length > 0)
        End If
    End Sub

    ''' <summary>
    ''' Both the outer list tab and the sub-tab raise this handler; the outer tab's caption chooses
    ''' between context names and context templates, and the same labels and boxes are reused, with
    ''' their captions rewritten for the mode.
    ''' </summary>
    Private Sub tabSubContext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabContextList.SelectedIndexChanged, tabSubContext.SelectedIndexChanged
        If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
            Select Case tabSubContext.SelectedTab.Text
                Case "新增"
                    lblContextName_SubContextAdd.Text = "目前的情境指涉名稱"
                    lblAddContextName.Text = "新增的情境指涉名稱"
                    If lstContext.SelectedIndex >= 0 Then
                        txtContextName_SubContextAdd.Text = lstContext.SelectedItem.ToString()
                    Else
                        txtContextName_SubContextAdd.Text = ""
                    End If
                    ' The template box is shown and filled from the template list, so a new
                    ' context can be based on the selected template.
                    lblContextName_SubContextTemplateAdd.Visible = True
                    txtContextName_SubContextTemplateAdd.Visible = True
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextTemplateAdd.Text = lstContextTemplate.SelectedItem.ToString()
                    Else
                        txtContextName_SubContextTemplateAdd.Text = ""
                    End If
                Case "連結"
                    lblContextName_SubContextLink.Text = "目前的情境指涉名稱"
                    lblContextName_SubContextTemplateLink.Text = "參考的情境指涉範本"
                    ' In name mode the template-to-context list is hidden and the button that
                    ' deletes a document link is shown; template mode swaps the two.
                    lstContextLink.Visible = False
                    cmdDeleteDocLink_Context.Visible = True
                    If lstContext.SelectedIndex >= 0 Then
                        txtContextName_SubContextLink.Text = lstContext.SelectedItem.ToString()
                        ' The template name is looked up from the selected context's ID stored in
                        ' GlobalCode.Context.
                        txtContextName_SubContextTemplateLink.Text = Database.GetTemplateName(GlobalCode.Context.ID)
                        Database.ListTreeLinkDocName(GlobalCode.Context.ID, lstContextLinkDoc)
                    Else
                        txtContextName_SubContextLink.Text = ""
                    End If
                Case "更名"
                    lblContextName_SubContextRename.Text = "目前的情境指涉名稱"
                    lblRenameContextName.Text = "新的情境指涉名稱"
                    If lstContext.SelectedIndex >= 0 Then
                        txtContextName_SubContextRename.Text = lstContext.SelectedItem.ToString()
                    Else
                        txtContextName_SubContextRename.Text = ""
                    End If
                Case "刪除"
                    lblContextName_SubContextDelete.Text = "目前的情境指涉名稱"
                    If lstContext.SelectedIndex >= 0 Then
                        txtContextName_SubContextDelete.Text = lstContext.SelectedItem.ToString()
                    Else
                        txtContextName_SubContextDelete.Text = ""
                    End If
                    txtDeleteContextComment.Text = "刪除情境指涉，同時會刪除相關的文件連結。"
            End Select
            ' The delete button follows the selection of whichever list the current mode works on.
            If lstContext.SelectedIndex >= 0 Then
                cmdDeleteContext.Enabled = True
            Else
                cmdDeleteContext.Enabled = False
            End If
        Else
            Select Case tabSubContext.SelectedTab.Text
                Case "新增"
                    lblContextName_SubContextAdd.Text = "目前的情境指涉範本"
                    lblAddContextName.Text = "新增的情境指涉範本"
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextAdd.Text = lstContextTemplate.SelectedItem.ToString()
                    End If
                    lblContextName_SubContextTemplateAdd.Visible = False
                    txtContextName_SubContextTemplateAdd.Visible = False
                Case "連結"
                    lblContextName_SubContextLink.Text = "目前的情境指涉範本"
                    lblContextName_SubContextTemplateLink.Text = "參考的情境指涉名稱"
                    lstContextLink.Visible = True
                    cmdDeleteDocLink_Context.Visible = False
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextLink.Text = lstContextTemplate.SelectedItem.ToString()
                    End If
                    ' The contexts that refer to a template are listed using the ID last stored in
                    ' GlobalCode.ContextTemplate.
                    Database.ListTemplateLinkContextName(GlobalCode.ContextTemplate.ID, lstContextLink)
                Case "更名"
                    lblContextName_SubContextRename.Text = "目前的情境指涉範本"
                    lblRenameContextName.Text = "新的情境指涉範本"
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextRename.Text = lstContextTemplate.SelectedItem.ToString()
                    End If
                Case "刪除"
                    lblContextName_SubContextDelete.Text = "目前的情境指涉範本"
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextDelete.Text = lstContextTemplate.SelectedItem.ToString()
                    End If
                    txtDeleteContextComment.Text = "刪除情境指涉範本前，請先刪除參考的情境指涉。"
            End Select
            If lstContextTemplate.SelectedIndex >= 0 Then
                cmdDeleteContext.Enabled = True
            Else
                cmdDeleteContext.Enabled = False
            End If
        End If
        ' Focus returns to this form after any tab switch.
        Activate()
    End Sub

    Private Sub lstContext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContext.Click
        Activate()
    End Sub

    Private Sub lstContextTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContextTemplate.Click
        Activate()
    End Sub

    Private Sub lstContext_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContext.SelectedIndexChanged
        If lstContext.SelectedIndex >= 0 Then
            ' The selected context is stored globally before the tab-specific filling, so the
            ' link-tab lookups below use its ID.
            GlobalCode.Context.Caption = lstContext.SelectedItem.ToString()
            GlobalCode.Context.ID = lstContext.SelectedItem.ItemID
            GlobalCode.Context.Style = 情境指涉
            Select Case tabSubContext.SelectedTab.Text
                Case "新增"
                    txtContextName_SubContextAdd.Text = GlobalCode.Context.Caption
                Case "連結"
                    ' A context selection hides the template-to-context list, which is shown only
                    ' for templates.
                    lstContextLink.Visible = False
                    txtContextName_SubContextLink.Text = GlobalCode.Context.Caption
                    txtContextName_SubContextTemplateLink.Text = Database.GetTemplateName(GlobalCode.Context.ID)
                    Database.ListTreeLinkDocName(GlobalCode.Context.ID, lstContextLinkDoc)
                Case "更名"
                    txtContextName_SubContextRename.Text = GlobalCode.Context.Caption
                Case "刪除"
                    txtContextName_SubContextDelete.Text = GlobalCode.Context.Caption
            End Select
            ' As with dictionaries, the rename button depends on the new name and the rename box,
            ' which is only filled on the rename tab.
            If txtRenameContextName.Text.Length > 0 And txtContextName_SubContextRename.Text.Length > 0 Then
                cmdRenameContext.Enabled = True
            Else
                cmdRenameContext.Enabled = False
            End If
            cmdDeleteContext.Enabled = True
            ' TreeFolder_Activate is called only after the global selection and the buttons have
            ' been updated.
            TreeFolder_Activate()
        Else
            cmdRenameContext.Enabled = False
            cmdDeleteContext.Enabled = False
        End If
    End Sub

    Private Sub lstContextTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContextTemplate.SelectedIndexChanged
        If lstContextTemplate.SelectedIndex >= 0 Then
            ' Template selections go to GlobalCode.ContextTemplate, separate from
            ' GlobalCode.Context, so each mode keeps its own current item.
            GlobalCode.ContextTemplate.Caption = lstContextTemplate.SelectedItem.ToString()
            GlobalCode.ContextTemplate.ID = lstContextTemplate.SelectedItem.ItemID
            GlobalCode.ContextTemplate.Style = 情境指涉範本
            Select Case tabSubContext.SelectedTab.Text
                Case "新增"
                    txtContextName_SubContextAdd.Text = GlobalCode.ContextTemplate.Caption
                Case "連結"
                    If lstContextTemplate.SelectedIndex >= 0 Then
                        txtContextName_SubContextLink.Text = lstContextTemplate.SelectedItem.ToString()
                    End If
                    ' On the link tab the contexts that refer to this template are loaded into
                    ' lstContextLink.
                    Database.ListTemplateLinkContextName(GlobalCode.ContextTemplate.ID, lstContextLink)
                Case "更名"
                    txtContextName_SubContextRename.Text = GlobalCode.ContextTemplate.Caption
                Case "刪除"
                    txtContextName_SubContextDelete.Text = GlobalCode.ContextTemplate.Caption
            End Select
            If txtRenameContextName.Text.Length > 0 And txtContextName_SubContextRename.Text.Length > 0 Then
                cmdRenameContext.Enabled = True
            Else
                cmdRenameContext.Enabled = False
            End If
            cmdDeleteContext.Enabled = True
            TreeFolder_Activate()
        Else
            cmdRenameContext.Enabled = False
            cmdDeleteContext.Enabled = False
        End If
    End Sub

    Private Sub txtRenameContextName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRenameContextName.TextChanged
        ' The rename button needs both a new name and a current name, in either context or
        ' template mode.
        cmdRenameContext.Enabled = (txtRenameContextName.Text.Length > 0 And txtContextName_SubContextRename.Text.Length > 0)
    End Sub

#End Region

End Class
