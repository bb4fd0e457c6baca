' Handles the catalog window's commands for creating knowledge structures and documents, attaching
' text files to documents, and placing them in or removing them from the tabs of tree and document
' folder windows. New structures and documents are written to the tbTreeList/tbTree and
' tbDocList/tbDocFile recordsets and added to the matching list box as ItemData entries that carry
' the new record ID. The option-button handlers store the chosen folder and tab in shared fields
' (ctfIndex/cttIndex/TreeFdOpt and cdfIndex/cdtIndex/DocFdOpt). The put and extract handlers read
' those fields, so they act on whichever slot was chosen last. On first use a put opens the folder
' window as an MDI child, records the item in tState or dState, relabels the option button and
' folder tab, and loads the content.
Partial Public Class frmCatalog
    Inherits System.Windows.Forms.Form

    'TreeFolder及DocFolder状态参数

    Private Sub cmdAddTree_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddTree.Click, cmdAddDictionary.Click, cmdAddContext.Click

        Dim Caption As String
        Dim List As ListBox
        Dim TreeStyle As Integer

        ' The button name selects the branch: cmdAddTree uses the tree box, cmdAddDictionary
        ' matches "Dic" and cmdAddContext matches "Context".
        If sender.name.ToString.Contains("Tree") Then
            TreeStyle = 文章結構
            Caption = Trim(txtAddTreeName.Text)
            List = lstTree

        ElseIf sender.name.ToString.Contains("Dic") Then
            TreeStyle = 字詞釋義
            Caption = Trim(txtAddDicName.Text)
            List = lstDictionary


        ElseIf sender.name.ToString.Contains("Context") Then
            ' On the context page the selected tab decides whether the new structure is a context
            ' reference (情境指涉) or a template, each with its own type and list.
            If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                TreeStyle = 情境指涉
                List = lstContext
            Else
                TreeStyle = 情境指涉範本
                List = lstContextTemplate
            End If
            Caption = Trim(txtAddContextName.Text)
        End If

        ' A blank name does nothing. A name already in the chosen list is refused with a message,
        ' so each list holds each caption once.
        If Caption.Length > 0 Then

            If List.FindStringExact(Caption) = -1 Then
                ' The header row starts its node counter at 1 because the root node created below
                ' takes node ID 1. A context reference also stores the ID of the currently
                ' selected template.
                tbTreeList.AddNew()
                tbTreeList.Fields("名稱").Value = Caption
                tbTreeList.Fields("最大節點ID").Value = 1
                tbTreeList.Fields("類型").Value = TreeStyle
                If TreeStyle = 情境指涉 Then
                    tbTreeList.Fields("範本").Value = ContextTemplate.ID
                End If
                tbTreeList.Update()
                ' After Update the new row is read back by moving to the last record, and its ID
                ' labels both the root node and the list entry.
                tbTreeList.MoveLast()
                ' The root node repeats the structure's caption. A value of -1 in father, son and
                ' brother marks it as having no parent, child or sibling yet.
                tbTree.AddNew()
                tbTree.Fields("樹狀結構ID").Value = tbTreeList.Fields("ID")
                tbTree.Fields("節點ID").Value = tbTreeList.Fields("最大節點ID")
                tbTree.Fields("名稱").Value = Caption
                tbTree.Fields("father").Value = -1
                tbTree.Fields("son").Value = -1
                tbTree.Fields("brother").Value = -1
                tbTree.Update()
                ' The list entry carries the record ID, and selecting it makes the new structure
                ' current.
                List.Items.Add(New ItemData(Caption, tbTreeList.Fields("ID").Value))
                List.SelectedIndex = List.Items.Count - 1
            Else
                MsgBox("知識結構「" & Caption & "」已存在！", , "新增知識結構")
            End If
        End If

    End Sub

    Private Sub cmdAddDoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddDoc.Click


        Dim Caption As String

        Caption = Trim(txtAddDocName.Text)

        ' Follows the same pattern as adding a structure: blank names are ignored and duplicates
        ' are rejected.
        If Caption.Length > 0 Then

            If lstDoc.FindStringExact(Caption) = -1 Then
                ' 最大檔名ID starts at 0 and is the per-document counter that cmdFilePut_Click
                ' increments to number attached files, so the first file gets 1.
                tbDocList.AddNew()
                tbDocList.Fields("名稱").Value = Caption
                tbDocList.Fields("最大檔名ID").Value = 0
                tbDocList.Update()
                tbDocList.MoveLast()
                lstDoc.Items.Add(New ItemData(Caption, tbDocList.Fields("ID").Value))
                lstDoc.SelectedIndex = lstDoc.Items.Count - 1
            Else
                MsgBox("文件「" & Caption & "」已存在！", , "新增文件")
            End If
        End If


    End Sub

    Private Sub lstTree_Click(sender As System.Object, e As System.EventArgs) Handles lstTree.Click

        Me.Activate()

    End Sub

    Private Sub optFdTree1_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optFdTree1_1.CheckedChanged, optFdTree1_2.CheckedChanged, optFdTree1_3.CheckedChanged, optFdTree1_4.CheckedChanged, optFdTree2_1.CheckedChanged, optFdTree2_2.CheckedChanged, optFdTree2_3.CheckedChanged, optFdTree2_4.CheckedChanged, optFdTree1_1_Dic.CheckedChanged, optFdTree1_2_Dic.CheckedChanged, optFdTree1_3_Dic.CheckedChanged, optFdTree1_4_Dic.CheckedChanged, optFdTree2_1_Dic.CheckedChanged, optFdTree2_2_Dic.CheckedChanged, optFdTree2_3_Dic.CheckedChanged, optFdTree2_4_Dic.CheckedChanged, optFdTree1_1_Context.CheckedChanged, optFdTree1_2_Context.CheckedChanged, optFdTree1_3_Context.CheckedChanged, optFdTree1_4_Context.CheckedChanged, optFdTree2_1_Context.CheckedChanged, optFdTree2_2_Context.CheckedChanged, optFdTree2_3_Context.CheckedChanged, optFdTree2_4_Context.CheckedChanged

        Dim optTree As RadioButton

        ' CheckedChanged fires for the button being cleared as well as the one being set, so only
        ' the newly checked button updates the selection.
        optTree = sender
        If optTree.Checked Then

            ' Character 10 of the name is the folder digit and character 12 is the tab digit. The
            ' _Dic and _Context suffixes come after these, so all three groups parse alike. For
            ' optFdTree2_3_Dic, ctfIndex is 1, cttIndex is 2 and TreeFdOpt is 1*4+2 = 6.
            ctfIndex = CInt(Mid(sender.name, 10, 1)) - 1
            cttIndex = CInt(Mid(sender.name, 12, 1)) - 1

            TreeFdOpt = ctfIndex * 4 + cttIndex

            ' The column expression reduces to cttIndex. The extract buttons on all three pages
            ' are enabled only when the chosen tab already holds a structure.
            If tState(ctfIndex, TreeFdOpt - ctfIndex * 4).Visible Then
                cmdTreeExtract.Enabled = True
                cmdDicExtract.Enabled = True
                cmdContextExtract.Enabled = True
            Else
                cmdTreeExtract.Enabled = False
                cmdDicExtract.Enabled = False
                cmdContextExtract.Enabled = False
            End If

        End If

        Me.Activate()

    End Sub

    Sub cmdTreePut_Click(sender As System.Object, e As System.EventArgs) Handles cmdTreePut.Click, cmdDicPut.Click, cmdContextPut.Click

        Dim button As Button
        Dim Caption As String
        Dim msgValue As Integer, msgText As String, msgTitle As String, msgResult As Integer

        ' The sender's name picks what is placed: the tree, the dictionary, or on the context page
        ' the reference or template according to the selected tab.
        button = sender
        Select Case button.Name
            Case Is = "cmdTreePut"
                Caption = Tree.Caption
            Case Is = "cmdDicPut"
                Caption = Dictionary.Caption
            Case Is = "cmdContextPut"
                If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                    Caption = Context.Caption
                Else
                    Caption = ContextTemplate.Caption
                End If
        End Select

        ' Replacing a different structure already in the slot needs confirmation. Putting the same
        ' caption again skips the prompt and simply reloads it.
        If tState(ctfIndex, cttIndex).Visible Then
            If tState(ctfIndex, cttIndex).Caption <> Caption Then
                msgTitle = "取代知識結構"
                msgText = "您確定將" & TreeFolder(ctfIndex).Text & "中的知識結構【"
                msgText = msgText & tState(ctfIndex, cttIndex).Caption & "】取代成為【"
                msgText = msgText & TabCaption(cttIndex) & Caption & "】嗎？"
                msgValue = vbOKCancel + vbQuestion
                msgResult = MsgBox(msgText, msgValue, msgTitle)
                If msgResult = vbCancel Then
                    Exit Sub
                End If
            End If
        End If

        tfIndex = ctfIndex
        ttIndex = cttIndex

        ' An empty slot may belong to a folder window that is not open yet. In that case a new
        ' frmTree is created as a child of MDICDP before the slot is marked occupied.
        If Not tState(tfIndex, ttIndex).Visible Then
            If Not tfState(tfIndex).Opened Then
                TreeFolder(tfIndex) = New frmTree
                TreeFolder(tfIndex).MdiParent = MDICDP
                TreeFolder(tfIndex).Show()
            End If
            tState(tfIndex, ttIndex).Visible = True
        End If
        tState(tfIndex, ttIndex).Caption = Caption
        Select Case button.Name

            Case Is = "cmdTreePut"
                tState(tfIndex, ttIndex).ID = Tree.ID
                tState(tfIndex, ttIndex).Style = Tree.Style
            Case Is = "cmdDicPut"
                tState(tfIndex, ttIndex).ID = Dictionary.ID
                tState(tfIndex, ttIndex).Style = Dictionary.Style
            Case Is = "cmdContextPut"
                If tabContextList.SelectedTab.Text = "情境指涉名稱" Then
                    tState(tfIndex, ttIndex).ID = Context.ID
                    tState(tfIndex, ttIndex).Style = Context.Style
                Else
                    tState(tfIndex, ttIndex).ID = ContextTemplate.ID
                    tState(tfIndex, ttIndex).Style = ContextTemplate.Style
                End If
        End Select

        ' The three option groups mirror one another, so the same label (tab caption plus
        ' structure caption) goes on the option button in each.
        optFdTree(TreeFdOpt).Text = TabCaption(ttIndex) & tState(tfIndex, ttIndex).Caption
        optFdTree_Dic(TreeFdOpt).Text = optFdTree(TreeFdOpt).Text
        optFdTree_Context(TreeFdOpt).Text = optFdTree(TreeFdOpt).Text

        ' TreeFdOpt modulo 4 picks the folder's tab page. For example, 6 falls under "2, 6" and
        ' relabels tabTree3.
        Select Case TreeFdOpt
            Case 0, 4
                TreeFolder(tfIndex).tabTree1.Text = optFdTree(TreeFdOpt).Text
            Case 1, 5
                TreeFolder(tfIndex).tabTree2.Text = optFdTree(TreeFdOpt).Text
            Case 2, 6
                TreeFolder(tfIndex).tabTree3.Text = optFdTree(TreeFdOpt).Text
            Case 3, 7
                TreeFolder(tfIndex).tabTree4.Text = optFdTree(TreeFdOpt).Text
        End Select

        ' The folder is raised and switched to the target tab before LoadTree fills it and its
        ' list is shown.
        TreeFolder(tfIndex).BringToFront()

        TreeFolder(tfIndex).tabTree.SelectedIndex = ttIndex
        LoadTree(tfIndex, ttIndex)
        tlstTree(tfIndex, ttIndex).Visible = True
        TreeFolder_Activate()

        cmdTreeExtract.Enabled = True
        cmdDicExtract.Enabled = True
        cmdContextExtract.Enabled = True

    End Sub

    Private Sub lstDoc_Click(sender As System.Object, e As System.EventArgs) Handles lstDoc.Click

        Me.Activate()

    End Sub

    Private Sub lstDoc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstDoc.SelectedIndexChanged

        Dim tab As String


        ' A selection copies the item's caption and record ID into Doc, which the other document
        ' handlers read. With no selection the document commands are disabled.
        If lstDoc.SelectedIndex >= 0 Then

            Doc.Caption = lstDoc.SelectedItem.ToString
            Doc.ID = lstDoc.SelectedItem.ItemID

            ' Only the visible sub-tab is filled here, and tabSubDoc_SelectedIndexChanged fills
            ' the others when they are shown. The file and link tabs also reload their lists for
            ' Doc.ID.
            tab = tabSubDoc.SelectedTab.Text

            Select Case tab

                Case Is = "新增"
                    txtDocName_SubDocAdd.Text = Doc.Caption


                Case Is = "檔案"
                    txtDocName_SubDocFile.Text = Doc.Caption
                    ListTextFileName(Doc.ID, lstTextFile)


                Case Is = "連結"
                    txtDocName_SubDocLink.Text = Doc.Caption
                    ListDocLinkTreeName(Doc.ID, lstDocLinkTree)

                Case Is = "更名"
                    txtDocName_SubDocRename.Text = Doc.Caption


                Case Is = "刪除"
                    txtDocName_SubDocDelete.Text = Doc.Caption

            End Select

            ' Renaming also needs a new name to be typed in.
            cmdRenameDoc.Enabled = txtRenameDocName.Text.Length > 0
            cmdGetFileName.Enabled = True
            cmdDeleteDoc.Enabled = True

            DocFolder_Activate()

        Else

            cmdRenameDoc.Enabled = False
            cmdGetFileName.Enabled = False
            cmdDeleteDoc.Enabled = False

        End If

    End Sub

    Private Sub cmdGetFileName_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetFileName.Click

        ' The dialog opens in ValnevikDocuments and offers only .txt files.
        dlgOpenFile.InitialDirectory = ValnevikDocuments
        dlgOpenFile.Filter = "txt files (*.txt)|*.txt"

        If dlgOpenFile.ShowDialog() = DialogResult.OK Then
            ' This keeps only the part after ValnevikDocuments and its path separator. For a folder
            ' name of 7 characters, the result starts at character 9. The stored name is relative
            ' only when the chosen file lies under ValnevikDocuments.
            txtFileName_SubDocFile.Text = Mid(dlgOpenFile.FileName, ValnevikDocuments.Length + 2)
        End If


    End Sub

    Private Sub cmdFilePut_Click(sender As System.Object, e As System.EventArgs) Handles cmdFilePut.Click

        Dim FileName As String
        Dim FileNameID As Integer
        Dim Seq As Integer

        FileName = Trim(txtFileName_SubDocFile.Text)

        ' A name already listed for this document is refused through TextExistError before any
        ' record is written.
        If lstTextFile.FindStringExact(FileName) >= 0 Then
            TextExistError(FileName)
            Exit Sub
        End If

        ' The document's row is found by the selected item's ID, and its file counter is bumped
        ' and saved first. This keeps each file ID unique within the document: a counter of 2
        ' gives file ID 3.
        tbDocList.Seek("=", lstDoc.SelectedItem.ItemId)

        FileNameID = tbDocList.Fields("最大檔名ID").Value + 1
        tbDocList.Edit()
        tbDocList.Fields("最大檔名ID").Value = FileNameID
        tbDocList.Update()

        tbDocFile.AddNew()
        tbDocFile.Fields("文件ID").Value = lstDoc.SelectedItem.ItemId
        tbDocFile.Fields("檔名ID").Value = FileNameID
        tbDocFile.Fields("名稱").Value = FileName
        tbDocFile.Update()

        ' The order number follows the last file shown in lstTextFile. Its row is sought by
        ' document and file ID, and its 序號 plus one is used, so 3 gives 4; an empty list starts at
        ' 1. The seeks use Doc.ID, which the selection handler keeps equal to the selected item's
        ' ID.
        If lstTextFile.Items.Count > 0 Then
            tbDocFile.Seek("=", Doc.ID, lstTextFile.Items(lstTextFile.Items.Count - 1).itemid)
            Seq = tbDocFile.Fields("序號").Value + 1
        Else
            Seq = 1
        End If
        ' The new row is sought again by document and file ID so that its order number can be
        ' written.
        tbDocFile.Seek("=", Doc.ID, FileNameID)
        tbDocFile.Edit()
        tbDocFile.Fields("序號").Value = Seq
        tbDocFile.Update()

        lstTextFile.Items.Add(New ItemData(FileName, FileNameID))
        DocReload = -1

    End Sub

    Sub cmdDocPut_Click(sender As System.Object, e As System.EventArgs) Handles cmdDocPut.Click

        Dim msgValue As Integer, msgText As String, msgTitle As String, msgResult As Integer

        ' Uses the same flow as cmdTreePut_Click, applied to documents. It asks before replacing a
        ' different document and opens a frmDoc folder if needed. It then records the ID and
        ' caption in dState, relabels the option button and tab, and calls LoadText.
        If dState(cdfIndex, cdtIndex).Visible Then

            If dState(cdfIndex, cdtIndex).Caption <> Doc.Caption Then

                msgTitle = "取代文件"
                msgText = "您確定將" & DocFolder(cdfIndex).Text & "中的文件【"
                msgText = msgText & dState(cdfIndex, cdtIndex).Caption & "】取代成為【"
                msgText = msgText & TabCaption(cdtIndex) & Doc.Caption & "】嗎？"
                msgValue = vbOKCancel + vbQuestion
                msgResult = MsgBox(msgText, msgValue, msgTitle)
                If msgResult = vbCancel Then
                    Exit Sub
                End If
            End If
        End If

        dfIndex = cdfIndex
        dtIndex = cdtIndex

        If Not dState(dfIndex, dtIndex).Visible Then
            If Not dfState(dfIndex).Opened Then
                DocFolder(dfIndex) = New frmDoc
                DocFolder(dfIndex).MdiParent = MDICDP
                DocFolder(dfIndex).Show()
            End If
            dState(dfIndex, dtIndex).Visible = True
        End If
        dState(dfIndex, dtIndex).ID = Doc.ID
        dState(dfIndex, dtIndex).Caption = Doc.Caption

        optFdDoc(DocFdOpt).Text = TabCaption(dtIndex) & dState(dfIndex, dtIndex).Caption

        ' DocFdOpt modulo 4 selects tabDoc1 to tabDoc4.
        Select Case DocFdOpt
            Case 0, 4
                DocFolder(dfIndex).tabDoc1.Text = optFdDoc(DocFdOpt).Text
            Case 1, 5
                DocFolder(dfIndex).tabDoc2.Text = optFdDoc(DocFdOpt).Text
            Case 2, 6
                DocFolder(dfIndex).tabDoc3.Text = optFdDoc(DocFdOpt).Text
            Case 3, 7
                DocFolder(dfIndex).tabDoc4.Text = optFdDoc(DocFdOpt).Text
        End Select

        DocFolder(dfIndex).BringToFront()

        DocFolder(dfIndex).tabDoc.SelectedIndex = dtIndex
        LoadText(dfIndex, dtIndex)
        DocFolder_Activate()

        cmdDocExtract.Enabled = True

    End Sub

    Private Sub tabSubDoc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabSubDoc.SelectedIndexChanged

        Dim tab As String

        ' Without a selected document the sub-tab fields are left as they are. The lists load for
        ' Doc.ID, which was set when the document was selected.
        If lstDoc.SelectedIndex >= 0 Then

            tab = tabSubDoc.SelectedTab.Text

            Select Case tab

                Case Is = "新增"
                    txtDocName_SubDocAdd.Text = lstDoc.SelectedItem.ToString

                Case Is = "檔案"
                    txtDocName_SubDocFile.Text = lstDoc.SelectedItem.ToString
                    ListTextFileName(Doc.ID, lstTextFile)


                Case Is = "連結"
                    txtDocName_SubDocLink.Text = lstDoc.SelectedItem.ToString
                    ListDocLinkTreeName(Doc.ID, lstDocLinkTree)

                Case Is = "更名"
                    txtDocName_SubDocRename.Text = lstDoc.SelectedItem.ToString

                Case Is = "刪除"
                    txtDocName_SubDocDelete.Text = lstDoc.SelectedItem.ToString

            End Select

        End If

        Me.Activate()

    End Sub

    Private Sub optFdDoc1_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optFdDoc1_1.CheckedChanged, optFdDoc1_2.CheckedChanged, optFdDoc1_3.CheckedChanged, optFdDoc1_4.CheckedChanged, optFdDoc2_1.CheckedChanged, optFdDoc2_2.CheckedChanged, optFdDoc2_3.CheckedChanged, optFdDoc2_4.CheckedChanged

        Dim optDoc As RadioButton

        optDoc = sender
        If optDoc.Checked Then

            ' "optFdDoc" is eight characters long, so character 9 is the folder digit and
            ' everything from character 11 is the tab digit. optFdDoc2_4 gives cdfIndex 1,
            ' cdtIndex 3 and DocFdOpt 7.
            cdfIndex = CInt(Mid(sender.name, 9, 1)) - 1
            cdtIndex = CInt(Mid(sender.name, 11)) - 1

            DocFdOpt = cdfIndex * 4 + cdtIndex
            ' Extract is enabled only when the chosen tab holds a document.
            If dState(cdfIndex, DocFdOpt - cdfIndex * 4).Visible Then
                cmdDocExtract.Enabled = True
            Else
                cmdDocExtract.Enabled = False
            End If
        End If

        Me.Activate()

    End Sub

    Private Sub cmdDocExtract_Click(sender As System.Object, e As System.EventArgs) Handles cmdDocExtract.Click

        Dim i As Integer
        Dim Indx As Integer
        Dim msgValue As Integer, msgResult As Integer
        Dim msg1 As String, msg2 As String

        ' An empty slot has nothing to extract. Otherwise the user must confirm first.
        If Not dState(cdfIndex, cdtIndex).Visible Then
            Exit Sub
        End If

        msg1 = "取出文件"
        msg2 = "您確定將文件【"
        msg2 = msg2 & dState(cdfIndex, cdtIndex).Caption & "】由"
        msg2 = msg2 & DocFolder(cdfIndex).Text & "取出嗎？"

        msgValue = vbOKCancel + vbQuestion
        msgResult = MsgBox(msg2, msgValue, msg1)
        If msgResult = vbCancel Then
            Exit Sub
        End If

        ' The slot's caption and file are cleared, with FileID -1 marking no file, and the labels
        ' reset to the bare tab caption. DocFdOpt and cdfIndex*4+cdtIndex hold the same value
        ' because the option handler sets them together.
        dState(cdfIndex, cdtIndex).Caption = ""
        dState(cdfIndex, cdtIndex).FileID = -1
        dState(cdfIndex, cdtIndex).FileName = ""
        optFdDoc(cdfIndex * 4 + cdtIndex).Text = TabCaption(cdtIndex)
        Select Case DocFdOpt
            Case 0, 4
                DocFolder(cdfIndex).tabDoc1.Text = optFdDoc(DocFdOpt).Text
            Case 1, 5
                DocFolder(cdfIndex).tabDoc2.Text = optFdDoc(DocFdOpt).Text
            Case 2, 6
                DocFolder(cdfIndex).tabDoc3.Text = optFdDoc(DocFdOpt).Text
            Case 3, 7
                DocFolder(cdfIndex).tabDoc4.Text = optFdDoc(DocFdOpt).Text
        End Select


        ' The text box is emptied and the slot is marked free; vbFalse is 0, which converts to
        ' False.
        atxDoc(cdfIndex, cdtIndex).Clear()

        dState(cdfIndex, cdtIndex).Visible = vbFalse
        ' The tabs are scanned from the fourth down for any that still holds a document. If none
        ' remains, Indx stays -1 and the folder window is closed.
        Indx = -1
        For i = 3 To 0 Step -1
            If dState(cdfIndex, i).Visible Then
                Indx = i
                Exit For
            End If
        Next


        If Indx < 0 Then
            DocFolder(cdfIndex).Close()
        End If

        cmdDocExtract.Enabled = False

    End Sub
End Class
