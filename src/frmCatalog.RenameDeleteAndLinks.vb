' Handles the catalog form's rename, delete and link-removal buttons for knowledge structures,
' dictionaries, contexts, context templates, documents and their text files, plus the selection
' and text-box events that enable those buttons. Each action works on shared form state (Tree,
' Dictionary, Context, ContextTemplate, Doc) that the list-selection handlers set. It first scans
' the tState or dState slots so that an item shown in a visible folder is left alone. It then
' writes through DAO recordsets positioned by Seek and patches the ListBox in place rather than
' reloading it. Destructive actions ask for confirmation and call the dependent-record routines
' before removing the main row, and afterwards the selection stays at the same index, or moves
' back one when the last entry was removed.
Imports Microsoft.Office.Interop

Partial Public Class frmCatalog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected text file from the current document. It asks for confirmation, refuses
    ''' if the file is shown in a visible dState slot, then calls DeleteDocFileMarkup and deletes
    ''' the tbDocFile row keyed by document ID and file ID.
    ''' </summary>
    Private Sub cmdFileExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileExtract.Click
        Dim n As Integer
        Dim k As Integer
        Dim r As Integer = lstTextFile.SelectedIndex
        ' Reading itemid late-bound through SelectedItem throws when nothing is selected, so this
        ' handler depends on lstTextFile_SelectedIndexChanged keeping the button disabled without
        ' a selection.
        Dim fid As Integer = lstTextFile.SelectedItem.itemid
        Dim msg As String
        Dim style As Integer
        Dim title As String
        Dim response As Integer
        title = "取出文字檔案"
        msg = "取出文字檔案，將會流失相關的標誌記錄，您確定要取出文字檔案 "
        msg = msg & lstTextFile.SelectedItem.itemtext & " 嗎？"
        style = vbOKCancel + vbQuestion
        response = MsgBox(msg, style, title)
        If response = vbCancel Then
            Exit Sub
        End If
        ' The 2 by 4 dState grid is checked slot by slot. A match needs the slot to be visible, on
        ' this document and on this same file, so other files of the same document can still be
        ' removed.
        For n = 0 To 1
            For k = 0 To 3
                If dState(n, k).Visible And dState(n, k).ID = Doc.ID And dState(n, k).FileID = fid Then
                    title = "文字檔案無法更名"
                    msg = "文字檔案 " & lstTextFile.SelectedItem.itemtext & " 正在使用中，"
                    msg = msg & "請從文件夾中取出後，再予更名。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '先刪除文字檔案的資料
        DeleteDocFileMarkup(Doc.ID, fid)
        ' Seek on the two-part key makes this file's row current, and Delete acts on whatever
        ' record is current, so the Seek must come directly before it.
        tbDocFile.Seek("=", Doc.ID, fid)
        '再刪除文字檔案
        tbDocFile.Delete()
        '重新顯示文字檔案清單
        r = lstTextFile.SelectedIndex
        ' Example: with three files, removing index 2 leaves two, r equals Count and index 1 is
        ' selected. Removing the only file gives r 0 and Count 0, so SelectedIndex becomes -1 and
        ' nothing stays selected.
        lstTextFile.Items.RemoveAt(r)
        If r = lstTextFile.Items.Count Then
            lstTextFile.SelectedIndex = r - 1
        Else
            lstTextFile.SelectedIndex = r
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next three tab handlers only call Me.Activate, which brings the form to
    ''' the front and gives it focus after a tab is clicked.
    ''' </summary>
    Private Sub tabTree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTree.Click
        Me.Activate()
    End Sub

    Private Sub tabSubTree_TreeFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSubTree_TreeFolder.Click
        Me.Activate()
    End Sub

    Private Sub tabSubDoc_DocFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSubDoc_DocFolder.Click
        Me.Activate()
    End Sub

    Private Sub tabDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabDoc.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' One handler renames a structure, dictionary, context or context template, chosen by the Name
    ''' of the clicked button. For the context button, the current tab of tabContextList picks
    ''' between contexts and templates. Every branch writes the new name into the tbTreeList row at
    ''' the chosen ID.
    ''' </summary>
    Private Sub cmdRenameTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRenameDictionary.Click, cmdRenameContext.Click, cmdRenameTree.Click

        Dim rname As String
        Dim oname As String
        Dim n As Integer
        Dim k As Integer
        Dim lst As ListBox
        Dim keep As Integer
        Dim id As Integer

        ' sender.Name is resolved late-bound, so the Case strings must match the control names
        ' exactly; a name that matches no case leaves lst and id unset.
        Select Case sender.Name
            Case "cmdRenameTree"
                lst = lstTree
                rname = Trim(txtRenameTreeName.Text)
                oname = Tree.Caption
                id = Tree.ID
            Case "cmdRenameDictionary"
                lst = lstDictionary
                rname = Trim(txtRenameDicName.Text)
                oname = Dictionary.Caption
                id = Dictionary.ID
            Case "cmdRenameContext"
                rname = Trim(txtRenameContextName.Text)
                If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                    lst = lstContext
                    oname = Context.Caption
                    id = Context.ID
                Else
                    lst = lstContextTemplate
                    oname = ContextTemplate.Caption
                    id = ContextTemplate.ID
                End If
        End Select

        ' The new name is trimmed before the comparison, so retyping the current name skips every
        ' check and write.
        If rname <> oname Then

            For n = 0 To 1
                For k = 0 To 3
                    ' A visible tState slot with the same ID blocks the rename; only the ID is
                    ' compared, whichever of the four kinds is being renamed.
                    If tState(n, k).Visible And tState(n, k).ID = id Then
                        Dim title As String
                        Dim msg As String
                        Dim style As Integer
                        title = "知識結構無法更名"
                        msg = "知識結構【" & Tree.Caption & "】正在使用中，"
                        msg = msg & "請從知識結構夾中取出後，再予更名。"
                        style = vbExclamation + vbOKOnly
                        MsgBox(msg, style, title)
                        Exit Sub
                    End If
                Next k
            Next n
            ' TreeExist is checked only after the in-use scan, so a name clash is reported only
            ' for an item that is not in use.
            If TreeExist(rname) Then
                TreeExistError(rname)
                Exit Sub
            End If
            '在資料庫中更新知識結構的資料
            tbTreeList.Seek("=", id)
            ' Edit, the field write and Update form the DAO edit sequence on the row that the Seek
            ' made current.
            tbTreeList.Edit()
            tbTreeList.Fields("名稱").Value = rname
            tbTreeList.Update(Access.Dao.UpdateTypeEnum.dbUpdateRegular, False)
            '再在清單中更新文件的資料
            keep = lst.SelectedIndex
            lst.Items.RemoveAt(lst.SelectedIndex)
            lst.Items.Insert(keep, New ItemData(rname, id))
            lst.SelectedIndex = keep
            '更新數據和清單
            Select Case sender.Name
                Case "cmdRenameTree"
                    Tree.Caption = rname
                    txtTreeName_SubTreeRename.Text = rname
                Case "cmdRenameDictionary"
                    Dictionary.Caption = rname
                    txtDicName_SubDicRename.Text = rname
                Case "cmdRenameContext"
                    If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                        Context.Caption = rname
                    Else
                        ContextTemplate.Caption = rname
                    End If
                    txtContextName_SubContextRename.Text = rname
            End Select

        End If
    End Sub

    ''' <summary>
    ''' When the sub-tab changes, the selected structure's text is copied into that tab's name box.
    ''' The 連結 tab also refills lstTreeLinkDoc from Tree.ID, which lstTree_SelectedIndexChanged
    ''' keeps in step with the selection.
    ''' </summary>
    Private Sub tabSubTree_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSubTree.SelectedIndexChanged
        If lstTree.SelectedIndex >= 0 Then
            Select Case tabSubTree.SelectedTab.Text
                Case "新增" : txtTreeName_SubTreeAdd.Text = lstTree.SelectedItem.ToString
                Case "連結" : txtTreeName_SubTreeLink.Text = lstTree.SelectedItem.ToString
                    '顯示該知識結構的連結文件
                    ListTreeLinkDocName(Tree.ID, lstTreeLinkDoc)
                Case "更名" : txtTreeName_SubTreeRename.Text = lstTree.SelectedItem.ToString
                Case "刪除" : txtTreeName_SubTreeDelete.Text = lstTree.SelectedItem.ToString
            End Select
        End If
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Renames the current document along the same path as the structure rename, using dState,
    ''' DocExist and tbDocList. Any visible slot on this document blocks the rename, whatever file
    ''' that slot shows.
    ''' </summary>
    Private Sub cmdRenameDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRenameDoc.Click
        Dim rname As String
        Dim n As Integer
        Dim k As Integer
        Dim keep As Integer
        rname = Trim(txtRenameDocName.Text)
        If rname <> Doc.Caption Then

            For n = 0 To 1
                For k = 0 To 3
                    If dState(n, k).Visible And dState(n, k).ID = Doc.ID Then
                        Dim title As String
                        Dim msg As String
                        Dim style As Integer
                        title = "文件無法更名"
                        msg = "文件【" & Doc.Caption & "】正在使用中，"
                        msg = msg & "請從文件夾中取出後，再予更名。"
                        style = vbExclamation + vbOKOnly
                        MsgBox(msg, style, title)
                        Exit Sub
                    End If
                Next k
            Next n
            If DocExist(rname) Then
                DocExistError(rname)
                Exit Sub
            End If
            '在資料庫中更新文件的資料
            tbDocList.Seek("=", Doc.ID)
            tbDocList.Edit()
            tbDocList.Fields("名稱").Value = rname
            tbDocList.Update(Access.Dao.UpdateTypeEnum.dbUpdateRegular, False)
            '再在清單中更新文件的資料
            keep = lstDoc.SelectedIndex
            lstDoc.Items.RemoveAt(lstDoc.SelectedIndex)
            lstDoc.Items.Insert(keep, New ItemData(rname, Doc.ID))
            lstDoc.SelectedIndex = keep
            '更新數據和清單
            Doc.Caption = rname
            txtDocName_SubDocRename.Text = rname
        End If
    End Sub

    ''' <summary>
    ''' Deletes a structure, dictionary, context or template, chosen the same way as in the rename
    ''' handler. A template that IsContextTemplateUsed reports is refused before any prompt. The
    ''' confirmation comes before the in-use scan, so a user can confirm and then be told the item
    ''' is in use.
    ''' </summary>
    Private Sub cmdDeleteTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteDictionary.Click, cmdDeleteContext.Click, cmdDeleteTree.Click

        Dim dname As String
        Dim n As Integer
        Dim k As Integer
        Dim lst As ListBox
        Dim keep As Integer
        Dim id As Integer
        Dim msg As String
        Dim style As Integer
        Dim title As String
        Dim response As Integer

        Select Case sender.Name
            Case "cmdDeleteTree"
                dname = Tree.Caption
                lst = lstTree
                id = Tree.ID
            Case "cmdDeleteDictionary"
                dname = Dictionary.Caption
                lst = lstDictionary
                id = Dictionary.ID
            Case "cmdDeleteContext"
                If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                    dname = Context.Caption
                    lst = lstContext
                    id = Context.ID
                Else
                    dname = ContextTemplate.Caption
                    id = ContextTemplate.ID
                    ' lst is assigned only for a template that passes this check; the refusal
                    ' exits before lst is needed.
                    If IsContextTemplateUsed(id) Then
                        title = "無法刪除情境指涉範本"
                        msg = "情境指涉範本【" & dname & "】已被參考，"
                        msg = msg & "請先刪除參考的情境指涉後，再予刪除。"
                        style = vbExclamation + vbOKOnly
                        MsgBox(msg, style, title)
                        Exit Sub
                    Else
                        lst = lstContextTemplate
                    End If
                End If
        End Select

        title = "確定刪除知識結構"
        msg = "您確定要刪除知識結構【" & dname & "】嗎？刪除知識結構會同時刪除相關的文件連結。"
        style = vbOKCancel + vbQuestion
        response = MsgBox(msg, style, title)
        If response = vbCancel Then
            Exit Sub
        End If
        For n = 0 To 1
            For k = 0 To 3
                If tState(n, k).Visible And tState(n, k).ID = id Then
                    title = "無法刪除知識結構"
                    msg = "知識結構【" & dname & "】正在使用中，"
                    msg = msg & "請從知識結構夾中取出後，再予刪除。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '先刪除知識結構的標誌
        DeleteTreeMarkup(id)
        '再刪除連結的文件
        DeleteTree(id)
        '再刪除知識結構的資料
        tbTreeList.Seek("=", id)
        ' The dependent calls run first: DeleteTreeMarkup, then DeleteTree, both with the ID. Only
        ' after them is the tbTreeList row removed, so an exception in either call leaves the main
        ' row in place.
        tbTreeList.Delete()
        '重新顯示知識結構清單
        keep = lst.SelectedIndex
        lst.Items.RemoveAt(keep)
        ' When the list becomes empty, the state for that kind is reset to ID -1 with an empty
        ' caption, and its delete button is disabled because no item remains for it to act on.
        If lst.Items.Count = 0 Then
            '所有知識結構都已被刪除
            Select Case sender.Name
                Case "cmdDeleteTree"
                    Tree.ID = -1
                    Tree.Caption = ""
                    cmdDeleteTree.Enabled = False
                    txtTreeName_SubTreeDelete.Text = ""
                Case "cmdDeleteDictionary"
                    Dictionary.ID = -1
                    Dictionary.Caption = ""
                    cmdDeleteDictionary.Enabled = False
                    txtDicName_SubDicDelete.Text = ""
                Case "cmdDeleteContext"
                    If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                        Context.ID = -1
                        Context.Caption = ""
                        cmdDeleteContext.Enabled = False
                    Else
                        ContextTemplate.ID = -1
                        ContextTemplate.Caption = ""
                        cmdDeleteContext.Enabled = False
                    End If
                    txtContextName_SubContextDelete.Text = ""
            End Select
        ElseIf keep = lst.Items.Count Then
            lst.SelectedIndex = keep - 1
        Else
            lst.SelectedIndex = keep
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected structure into Tree (caption, ItemID and style 文章結構), fills the current
    ''' sub-tab's name box, sets the rename and delete buttons, and calls TreeFolder_Activate. With
    ''' no selection both buttons are disabled and Tree keeps its previous values.
    ''' </summary>
    Private Sub lstTree_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTree.SelectedIndexChanged
        If lstTree.SelectedIndex >= 0 Then
            '更新數據
            Tree.Caption = lstTree.SelectedItem.ToString
            Tree.ID = lstTree.SelectedItem.ItemID
            Tree.Style = 文章結構
            '再更新整理夾
            Select Case tabSubTree.SelectedTab.Text
                Case "新增" : txtTreeName_SubTreeAdd.Text = Tree.Caption
                Case "連結" : txtTreeName_SubTreeLink.Text = Tree.Caption
                    '顯示該知識結構的連結文件
                    ListTreeLinkDocName(Tree.ID, lstTreeLinkDoc)
                Case "更名" : txtTreeName_SubTreeRename.Text = Tree.Caption
                Case "刪除" : txtTreeName_SubTreeDelete.Text = Tree.Caption
            End Select
            ' Rename needs a name in the rename tab's box and a new name. That box is filled only
            ' when the rename tab is current or was visited.
            If txtRenameTreeName.Text.Length > 0 And txtTreeName_SubTreeRename.Text.Length > 0 Then
                cmdRenameTree.Enabled = True
            Else
                cmdRenameTree.Enabled = False
            End If
            cmdDeleteTree.Enabled = True
            TreeFolder_Activate()
        Else
            cmdRenameTree.Enabled = False
            cmdDeleteTree.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current document. It asks for confirmation, refuses if a visible dState slot
    ''' shows the document, and calls DeleteDocMarkup and DeleteDocFile before deleting the
    ''' tbDocList row. It then reselects as the structure delete does, and an emptied list resets
    ''' Doc to ID -1.
    ''' </summary>
    Private Sub cmdDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteDoc.Click
        Dim n As Integer
        Dim k As Integer
        Dim keep As Integer
        Dim msg As String
        Dim style As Integer
        Dim title As String
        Dim response As Integer
        title = "確定刪除文件"
        msg = "您確定要刪除文件【" & Doc.Caption & "】嗎？刪除文件會同時刪除相關的文件連結。"
        style = vbOKCancel + vbQuestion
        response = MsgBox(msg, style, title)
        If response = vbCancel Then
            Exit Sub
        End If
        For n = 0 To 1
            For k = 0 To 3
                If dState(n, k).Visible And dState(n, k).ID = Doc.ID Then
                    title = "無法刪除文件"
                    msg = "文件【" & Doc.Caption & "】正在使用中，"
                    msg = msg & "請從文件夾中取出後，再予刪除。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '先刪除文件標誌
        DeleteDocMarkup(Doc.ID)
        '再刪除文字檔案
        DeleteDocFile(Doc.ID)
        '再刪除文件的資料
        tbDocList.Seek("=", Doc.ID)
        tbDocList.Delete()
        '重新顯示文件清單
        keep = lstDoc.SelectedIndex
        lstDoc.Items.RemoveAt(keep)
        If lstDoc.Items.Count = 0 Then
            '所有文件都已被刪除
            Doc.ID = -1
            Doc.Caption = ""
            cmdDeleteDoc.Enabled = False
        ElseIf keep = lstDoc.Items.Count Then
            lstDoc.SelectedIndex = keep - 1
        Else
            lstDoc.SelectedIndex = keep
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected text file. Uniqueness is checked only against the names in lstTextFile,
    ''' which are this document's files. FindStringExact ignores case, so a name that differs from a
    ''' listed name only in case is rejected, and that includes the file's own name.
    ''' </summary>
    Private Sub cmdFileRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileRename.Click
        Dim n As Integer
        Dim k As Integer
        Dim keep As Integer
        Dim fid As Integer = lstTextFile.SelectedItem.itemid
        Dim oldname As String = lstTextFile.SelectedItem.itemtext
        Dim newname As String
        newname = Trim(txtFileName_SubDocFile.Text)
        If lstTextFile.FindStringExact(newname) >= 0 Then
            TextExistError(newname)
            Exit Sub
        End If
        ' Only a visible slot showing this document and this exact file blocks the rename.
        For n = 0 To 1
            For k = 0 To 3
                If dState(n, k).Visible And dState(n, k).ID = Doc.ID And dState(n, k).FileID = fid Then
                    Dim title As String
                    Dim msg As String
                    Dim style As Integer
                    title = "文字檔案無法更名"
                    msg = "文字檔案 " & oldname & " 正在使用中，"
                    msg = msg & "請從文件夾中取出後，再予更名。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '在資料庫中更新文件的資料
        tbDocFile.Seek("=", Doc.ID, fid)
        ' The Seek just above uses both document ID and file ID to make this file's row current
        ' before the new name is written to 名稱.
        tbDocFile.Edit()
        tbDocFile.Fields("名稱").Value = newname
        tbDocFile.Update(Access.Dao.UpdateTypeEnum.dbUpdateRegular, False)
        '再在清單中更新文件的資料
        keep = lstTextFile.SelectedIndex
        lstTextFile.Items.RemoveAt(keep)
        lstTextFile.Items.Insert(keep, New ItemData(newname, fid))
        lstTextFile.SelectedIndex = keep
    End Sub

    ''' <summary>
    ''' The add buttons follow the raw text length, so a name made only of spaces still enables
    ''' them.
    ''' </summary>
    Private Sub txtAddDocName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddDocName.TextChanged
        cmdAddDoc.Enabled = txtAddDocName.Text.Length > 0
    End Sub

    Private Sub txtAddTreeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddTreeName.TextChanged
        cmdAddTree.Enabled = txtAddTreeName.Text.Length > 0
    End Sub

    ''' <summary>
    ''' Both boxes must hold text. The second box is filled from the selection only while the rename
    ''' tab is shown, through the two handlers above.
    ''' </summary>
    Private Sub txtRenameTreeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRenameTreeName.TextChanged
        '在兩處更名都需要
        cmdRenameTree.Enabled = (txtRenameTreeName.Text.Length > 0) And (txtTreeName_SubTreeRename.Text.Length > 0)
    End Sub

    Private Sub txtRenameDocName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRenameDocName.TextChanged
        ' A document rename needs a selection in lstDoc instead of a filled name box.
        cmdRenameDoc.Enabled = (txtRenameDocName.Text.Length > 0) And (lstDoc.SelectedIndex >= 0)
    End Sub

    Private Sub txtFileName_SubDocFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName_SubDocFile.TextChanged
        cmdFilePut.Enabled = txtFileName_SubDocFile.Text.Length > 0
    End Sub

    ''' <summary>
    ''' Rename and extract need a selection, up needs an item above and down needs one below.
    ''' Example with three files: index 0 enables only down, and index 2 enables only up.
    ''' </summary>
    Private Sub lstTextFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTextFile.SelectedIndexChanged
        cmdFileRename.Enabled = lstTextFile.SelectedIndex >= 0
        cmdFileExtract.Enabled = lstTextFile.SelectedIndex >= 0
        cmdFileUpward.Enabled = lstTextFile.SelectedIndex > 0
        cmdFileDownward.Enabled = lstTextFile.SelectedIndex < (lstTextFile.Items.Count - 1)
    End Sub

    ''' <summary>
    ''' Moves the selected text file one place up or down by swapping its 序號 value with the
    ''' neighbouring file's, then swapping the two entries in the list.
    ''' </summary>
    Private Sub cmdFileUpward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileUpward.Click, cmdFileDownward.Click
        Dim r As Integer = lstTextFile.SelectedIndex
        Dim s As Integer
        Dim item As Object = lstTextFile.SelectedItem
        Dim seqR As Integer
        Dim seqS As Integer
        ' 上移 trades places with the file above and 下移 with the one below, in 序號 and in the list.
        If sender Is cmdFileUpward Then s = r - 1 Else s = r + 1
        tbDocFile.Seek("=", Doc.ID, item.itemid)
        seqR = tbDocFile.Fields("序號").Value
        ' Example: the selected file at r 2 has 序號 7 and the neighbour at s 1 has 序號 5. After this
        ' Seek the neighbour's row is current and receives 7; the selected row is then sought
        ' again and receives 5, so the stored order matches the list.
        tbDocFile.Seek("=", Doc.ID, lstTextFile.Items(s).itemid)
        seqS = tbDocFile.Fields("序號").Value
        tbDocFile.Edit()
        tbDocFile.Fields("序號").Value = seqR
        tbDocFile.Update()
        tbDocFile.Seek("=", Doc.ID, item.itemid)
        tbDocFile.Edit()
        tbDocFile.Fields("序號").Value = seqS
        tbDocFile.Update()
        ' The same object is moved to s and selected again, which runs the selection handler and
        ' refreshes the arrow buttons for the new position.
        lstTextFile.Items.RemoveAt(r)
        lstTextFile.Items.Insert(s, item)
        lstTextFile.SelectedIndex = s
    End Sub

    Private Sub lstTreeLinkDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTreeLinkDoc.SelectedIndexChanged
        cmdDeleteDocLink.Enabled = lstTreeLinkDoc.SelectedIndex >= 0
    End Sub

    ''' <summary>
    ''' Removes a document's link as seen from the structure, dictionary or context list. It asks
    ''' for confirmation, refuses if the document is in any visible dState slot, calls
    ''' DeleteTreeDocMarkup with the structure ID and the document ID, and drops the list entry. No
    ''' other record is touched here.
    ''' </summary>
    Private Sub cmdDeleteDocLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteDocLink.Click, cmdDeleteDocLink_Dic.Click, cmdDeleteDocLink_Context.Click
        Dim docid As Integer
        Dim n, k As Integer
        Dim docname As String
        Dim lst As ListBox
        Dim id As Integer
        Dim msg As String
        Dim style As Integer
        Dim title As String
        Dim response As Integer

        ' One handler serves the structure, dictionary and context link lists, and id is the
        ' structure on the other end of the link.
        Select Case sender.Name
            Case "cmdDeleteDocLink"
                lst = lstTreeLinkDoc
                id = Tree.ID
            Case "cmdDeleteDocLink_Dic"
                lst = lstDicLinkDoc
                id = Dictionary.ID
            Case "cmdDeleteDocLink_Context"
                lst = lstContextLinkDoc
                id = Context.ID
        End Select
        ' The selected link gives both the name for the messages and the document ID. Nothing
        ' selected makes this throw, and lstTreeLinkDoc_SelectedIndexChanged keeps
        ' cmdDeleteDocLink disabled in that case.
        docname = lst.SelectedItem.itemtext
        docid = lst.SelectedItem.itemid

        title = "確定刪除連結"
        msg = "您確定要刪除文件【" & docname & "】的連結嗎？刪除文件連結會刪除相關的文件標誌。"
        style = vbOKCancel + vbQuestion
        response = MsgBox(msg, style, title)
        If response = vbCancel Then
            Exit Sub
        End If
        For n = 0 To 1
            For k = 0 To 3
                If dState(n, k).Visible And dState(n, k).ID = docid Then
                    title = "無法刪除連結"
                    msg = "文件【" & docname & "】正在使用中，"
                    msg = msg & "請從文件夾中取出後，再予刪除。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '先刪除文件的標誌
        DeleteTreeDocMarkup(id, docid)
        '再刪除連結
        n = lst.SelectedIndex
        ' n is reused from the loop to hold the removed index. The selection then follows the
        ' usual rule, where an emptied list gives SelectedIndex -1.
        lst.Items.RemoveAt(n)
        '重新顯示連結清單
        If n = lst.Items.Count Then
            lst.SelectedIndex = n - 1
        Else
            lst.SelectedIndex = n
        End If
    End Sub

    ''' <summary>
    ''' Does the same job from the document side: it removes the link between Doc and the selected
    ''' structure. The in-use check scans tState for that structure instead of dState, and
    ''' DeleteTreeDocMarkup gets the structure ID first and Doc.ID second, matching the handler
    ''' above.
    ''' </summary>
    Private Sub cmdDeleteTreeLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteTreeLink.Click
        Dim keep As Integer
        Dim n As Integer
        Dim k As Integer
        ' Both reads throw if lstDocLinkTree has no selection, so this button must stay disabled
        ' while the list has nothing selected.
        Dim treename As String = lstDocLinkTree.SelectedItem.itemtext
        Dim treeid As Integer = lstDocLinkTree.SelectedItem.itemid
        Dim msg As String
        Dim style As Integer
        Dim title As String
        Dim response As Integer
        title = "確定刪除連結"
        msg = "您確定要刪除知識結構【" & treename & "】的連結嗎？刪除知識結構連結會刪除相關的文件標誌。"
        style = vbOKCancel + vbQuestion
        response = MsgBox(msg, style, title)
        If response = vbCancel Then
            Exit Sub
        End If
        For n = 0 To 1
            For k = 0 To 3
                If tState(n, k).Visible And tState(n, k).ID = treeid Then
                    title = "無法刪除連結"
                    msg = "知識結構【" & treename & "】正在使用中，"
                    msg = msg & "請從知識結構夾中取出後，再予刪除。"
                    style = vbExclamation + vbOKOnly
                    MsgBox(msg, style, title)
                    Exit Sub
                End If
            Next k
        Next n
        '先刪除知識結構的標誌
        DeleteTreeDocMarkup(treeid, Doc.ID)
        '再刪除連結
        keep = lstDocLinkTree.SelectedIndex
        lstDocLinkTree.Items.RemoveAt(keep)
        '重新顯示連結清單
        If keep = lstDocLinkTree.Items.Count Then
            lstDocLinkTree.SelectedIndex = keep - 1
        Else
            lstDocLinkTree.SelectedIndex = keep
        End If
    End Sub

End Class
