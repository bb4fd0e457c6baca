''' <summary>
''' Drives the catalog form through whole folder round trips on the seeded library: putting
''' structures and documents into folder slots, checking what the folders and menus then show,
''' taking them out again, and opening and closing folders from the menu and toolbar. Every step
''' goes through the harness, so each click also runs pending messages, and modal boxes are answered
''' by its timer, OK by default or as queued with Answer. Boxes counts every box since the program
''' started, which makes its counts depend on the exact order of steps within a test.
''' </summary>
Public Class FolderTests
    ''' <summary>
    ''' Takes out what a slot of a structure folder holds.
    ''' </summary>
    Private Sub Extract(ByVal folderPage As TabPage, ByVal slot As RadioButton, ByVal extract As Button)
        ' The slot is unchecked and then checked again, so the pick takes effect even when the
        ' same slot was already picked on another tab.
        PickSlot(folderPage, slot)
        ' Extract is only enabled for a slot that holds something, so this fails early rather than
        ' clicking a dead button.
        Assert.True(extract.Enabled)
        Click(extract)
    End Sub

    <Fact>
    Public Sub EachKindOfStructureGoesIntoAFolderOpensLevelByLevelAndComesOut()
        ' Each test starts on a fresh copy of the database, seeded with the library, with its
        ' three text files written.
        RunOnLibrary(Sub()
                         With frmCatalog
                             PutTree(.tabSubTree_TreeFolder, .optFdTree1_2, .cmdTreePut)
                             PutTree(.tabSubDic_TreeFolder, .optFdTree2_1_Dic, .cmdDicPut)
                             ' Names and templates share one folder tab, so the inner tab is
                             ' brought forward first to choose which kind is put.
                             Open(.tabContextName)
                             PutTree(.tabSubContext_TreeFolder, .optFdTree1_3_Context, .cmdContextPut)
                             Open(.tabContextTemplate)
                             PutTree(.tabSubContext_TreeFolder, .optFdTree1_4_Context, .cmdContextPut)

                             ' Slot tabs read number plus structure name, and the empty first slot
                             ' shows only its number; context and template land in slots three and
                             ' four of folder one.
                             Assert.Equal({"1", "2.史記", "3.黃帝情境", "4.人物範本"}, TreeFolder(0).tabTree.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                             Assert.Equal("1.詞典", TreeFolder(1).tabTree1.Text)
                             Assert.Equal("2.史記", .optFdTree1_2_Dic.Text)
                             Assert.Equal("關閉知識結構夾二", MDICDP.FileKnowledgeMenuItem2.Text)

                             ' Folder one, slot two (index 1) holds the article structure, whose
                             ' only root has 本紀 and 列傳 below it.
                             Dim root = tlstTree(0, 1).Nodes.Cast(Of TreeNode).Single()
                             Assert.Equal({"本紀", "列傳"}, Texts(root.Nodes))
                             Dim annals = root.Nodes(0)
                             ' Per the seed, only 本紀 has a child, so only it carries a placeholder
                             ' until it is expanded; 列傳 has none.
                             Assert.Equal({"Loading..."}, Texts(annals.Nodes))
                             annals.Expand()
                             Assert.Equal({"五帝本紀"}, Texts(annals.Nodes))
                             Assert.Empty(root.Nodes(1).Nodes)
                             Assert.Equal({"軒轅"}, Texts(tlstTree(1, 0).Nodes(0).Nodes))

                             ' Extracting three slots leaves folder one empty, so the folder
                             ' itself is gone and its menu item offers to open it again.
                             Extract(.tabSubTree_TreeFolder, .optFdTree1_2, .cmdTreeExtract)
                             Open(.tabContextName)
                             Extract(.tabSubContext_TreeFolder, .optFdTree1_3_Context, .cmdContextExtract)
                             Open(.tabContextTemplate)
                             Extract(.tabSubContext_TreeFolder, .optFdTree1_4_Context, .cmdContextExtract)
                             Assert.Equal("2.", TreeFolder(0).tabTree2.Text)
                             Assert.Null(tlstTree(0, 1))
                             Assert.Equal("開啟知識結構夾一", MDICDP.FileKnowledgeMenuItem1.Text)
                             Assert.Equal(0, tfState(0).Opened)
                             Assert.True(TreeFolder(0).IsDisposed)
                             ' One box per extraction so far, each answered OK.
                             Assert.Equal(3, Boxes.Count)
                             Extract(.tabSubDic_TreeFolder, .optFdTree2_1_Dic, .cmdDicExtract)
                             Assert.Equal(4, Boxes.Count)
                             Assert.True(TreeFolder(1).IsDisposed)

                             ' Folder two was disposed with its last structure, so this click
                             ' opens it anew.
                             Click(MDICDP.FileKnowledgeMenuItem2)
                             Assert.Equal("關閉知識結構夾二", MDICDP.FileKnowledgeMenuItem2.Text)
                             PutTree(.tabSubDic_TreeFolder, .optFdTree2_2_Dic, .cmdDicPut)
                             ' Folder two now holds something, so closing it asks; the harness
                             ' answers OK.
                             Click(MDICDP.FileKnowledgeMenuItem2)
                             Assert.Contains("關閉知識結構夾二", Boxes.Last())
                             Assert.True(TreeFolder(1).IsDisposed)
                             Assert.True(NoTreeVisible())
                             ' Reopening folder one gives a new form with its opened state set
                             ' again.
                             Click(MDICDP.FileKnowledgeMenuItem1)
                             Assert.Equal("知識結構夾一", TreeFolder(0).Text)
                             Assert.NotEqual(0, tfState(0).Opened)
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub ADocumentGoesIntoAFolderShowsItsFilesAndComesOut()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabSubDoc_DocFolder)
                             .optFdDoc1_2.Checked = True
                             Click(.cmdDocPut)
                             Assert.Equal("2.五帝本紀", DocFolder(0).tabDoc2.Text)
                             Assert.Equal("2.五帝本紀", .optFdDoc1_2.Text)
                             ' Slot two shows the document's first file, wudi1.txt.
                             Assert.Equal(Text1, atxDoc(0, 1).Text)

                             Click(MDICDP.mnuFirstLineIndented)
                             Assert.False(MDICDP.mnuFirstLineIndented.Checked)
                             MDICDP.DocumentMenu.ShowDropDown()
                             Click(MDICDP.mnuLoadTextFile)
                             Assert.Equal("五帝本紀", frmDocLoad.txtDocName.Text)
                             Assert.Equal({"wudi1.txt", "wudi2.txt"}, Texts(frmDocLoad.lstTextFile))
                             ' Index 1 is wudi2.txt, the file with ID 2 in the seed, which the
                             ' slot's state must now record.
                             frmDocLoad.lstTextFile.SelectedIndex = 1
                             Click(frmDocLoad.cmdLoad)
                             Assert.Contains("wudi2.txt", Boxes.Single())
                             Assert.Equal(Text2, atxDoc(0, 1).Text)
                             Assert.Equal(2, dState(0, 1).FileID)

                             ' Extracting the only document clears the box and the slot label and
                             ' disposes folder one.
                             Click(.cmdDocExtract)
                             Assert.Equal("", atxDoc(0, 1).Text)
                             Assert.Equal("2.", .optFdDoc1_2.Text)
                             Assert.True(DocFolder(0).IsDisposed)
                             Assert.Equal("開啟文件夾一", MDICDP.FileDocMenuItem1.Text)

                             Click(MDICDP.FileDocMenuItem2)
                             Assert.Equal("文件夾二", DocFolder(1).Text)
                             Assert.Equal("關閉文件夾二", MDICDP.FileDocMenuItem2.Text)
                             Click(MDICDP.FileDocMenuItem2)
                             Assert.True(DocFolder(1).IsDisposed)
                             ' Opening and closing the empty folder two adds no box; the two
                             ' counted are from the load and the extraction.
                             Assert.Equal(2, Boxes.Count)

                             ' The toolbar button opens folder one, not folder two.
                             Click(MDICDP.OpenToolStripButton)
                             Assert.Equal("文件夾一", DocFolder(0).Text)
                             Assert.True(DocFolder(1).IsDisposed)
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAFolderFromTheMenuAsksWhileItHoldsSomethingAndHandsOnTheCurrentFolder()
        RunOnLibrary(Sub()
                         With frmCatalog
                             ' The put into folder one comes last, so folder one (index 0) is
                             ' current.
                             PutTree(.tabSubDic_TreeFolder, .optFdTree2_1_Dic, .cmdDicPut)
                             PutTree(.tabSubTree_TreeFolder, .optFdTree1_1, .cmdTreePut)
                             Assert.Equal(0, tfIndex)
                             ' The first close confirmation is cancelled, so folder two and its
                             ' structure stay; the next click gets the default OK.
                             Answer("Cancel")
                             Click(MDICDP.FileKnowledgeMenuItem2)
                             Assert.False(TreeFolder(1).IsDisposed)
                             Assert.True(tState(1, 0).Visible)
                             Click(MDICDP.FileKnowledgeMenuItem2)
                             Assert.True(TreeFolder(1).IsDisposed)
                             Assert.False(TreeFolder(0).IsDisposed)
                             Assert.False(tState(1, 0).Visible)
                             Assert.Equal("1.", .optFdTree2_1.Text)
                             PickSlot(.tabSubTree_TreeFolder, .optFdTree2_1)
                             Assert.False(.cmdTreeExtract.Enabled)
                             ' With both structure folders closed, no folder is current.
                             Click(MDICDP.FileKnowledgeMenuItem1)
                             Assert.Equal(-1, tfIndex)

                             PutDoc("五帝本紀", .optFdDoc1_1)
                             PutDoc("夏本紀", .optFdDoc2_1)
                             ' Closing folder two hands the current folder back to folder one.
                             Click(MDICDP.FileDocMenuItem2)
                             Assert.True(DocFolder(1).IsDisposed)
                             Assert.Equal(0, dfIndex)
                             Assert.Equal(4, Boxes.Count)

                             PutDoc("夏本紀", .optFdDoc2_2)
                             ' Folder one is closed while folder two still holds 夏本紀 in slot two.
                             Click(MDICDP.FileDocMenuItem1)
                             Assert.False(DocFolder(1).IsDisposed)
                             PutDoc("五帝本紀", .optFdDoc1_1)
                             ' Folder one is refilled and closed again, so current passes to
                             ' folder two, slot two, both zero-based.
                             Click(MDICDP.FileDocMenuItem1)
                             Assert.Equal({1, 1}, {dfIndex, dtIndex})
                             PutTree(.tabSubDic_TreeFolder, .optFdTree2_2_Dic, .cmdDicPut)
                             ' The same hand-over is checked for structure folders.
                             PutTree(.tabSubTree_TreeFolder, .optFdTree1_1, .cmdTreePut)
                             Click(MDICDP.FileKnowledgeMenuItem1)
                             Assert.Equal({1, 1}, {tfIndex, ttIndex})
                         End With
                     End Sub)
    End Sub
End Class
