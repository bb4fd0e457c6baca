''' <summary>
''' Checks retrieval: a range chosen in a document tab is matched against the markups. The results
''' come back as a tree in tlstTreeR(0): a root named after the selected text, with one branch for
''' each kind of structure. Retrieve drives that path from the tab's context menu. The tests then
''' open results into the structure and document folders through LookupDoc or a double click. Each
''' test runs on the seeded library, and one of them adds a term node of its own.
''' </summary>
Public Class RetrievalTests
    ''' <summary>
    ''' Opens the retrieval folder and asks what refers to a range of a document folder's tab,
    ''' from the tab's own menu; gives the root of the results.
    ''' </summary>
    Private Function Retrieve(ByVal folder As Integer, ByVal tab As Integer, ByVal start As Integer, ByVal length As Integer) As TreeNode
        Click(MDICDP.FileRetrievalMenuItem)
        atxDoc(folder, tab).Select(start, length)
        MenuClick(atxDoc(folder, tab), DocFolder(folder).RetrievalTree)
        Return tlstTreeR(0).Nodes(0)
    End Function

    <Fact>
    Public Sub RetrievalListsWhatRefersToASelectionAndOpensIt()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         ' Indexes 4 to 16 of Text1 run from 少典 to 軒轅, 13 characters; the root's
                         ' text keeps the first 12 and ends with …….
                         Dim found = Retrieve(0, 0, 4, 13)
                         Assert.Equal("少典之子，姓公孫，名曰軒……", found.Text)
                         Assert.Equal("1." & found.Text, frmRetrieval.tabTree1.Text)
                         ' Both kinds of hit are listed. 五帝本紀's 1,0-1,28 holds the selection,
                         ' while 軒轅's 1,15-1,17 and 人名's 1,4-1,6 lie inside it; the context hit
                         ' sits under its template.
                         Assert.Equal({"文章結構", "字詞釋義", "情境指涉"}, Texts(found.Nodes))
                         Assert.Equal({"史記/本紀/五帝本紀"}, Texts(found.Nodes(0).Nodes))
                         Assert.Equal({"詞典/軒轅"}, Texts(found.Nodes(1).Nodes))
                         Assert.Equal({"人物範本"}, Texts(found.Nodes(2).Nodes))
                         Assert.Equal({"黃帝情境/人名"}, Texts(found.Nodes(2).Nodes(0).Nodes))

                         Dim article = found.Nodes(0).Nodes(0)
                         article.Expand()
                         ' 五帝本紀 has markups in both documents, so both appear under it.
                         Assert.Equal({"五帝本紀", "夏本紀"}, Texts(article.Nodes))
                         tlstTreeR(0).SelectedNode = article
                         Click(frmRetrieval.LookupDoc)
                         Assert.Equal("史記", tState(0, 0).Caption)
                         Assert.Equal("五帝本紀", tlstTree(0, 0).SelectedNode.Text)

                         tlstTreeR(0).SelectedNode = article.Nodes(1)
                         ' Tab 0 already holds 五帝本紀, so 夏本紀 opens in tab 1 with the node's 2-5
                         ' range selected.
                         Click(frmRetrieval.LookupDoc)
                         Assert.Equal("夏本紀", dState(0, 1).Caption)
                         Assert.Equal(Text3, atxDoc(0, 1).Text)
                         Assert.Equal({2, 3}, {atxDoc(0, 1).SelectionStart, atxDoc(0, 1).SelectionLength})
                     End Sub)
    End Sub

    <Fact>
    Public Sub ADoubleClickOnADocumentResultLoadsTheFileOfItsRange()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         MDICDP.DocumentMenu.ShowDropDown()
                         Click(MDICDP.mnuLoadTextFile)
                         ' Switches doc 1 to its second file, whose first six characters are 列傳's
                         ' range 2,0-2,6.
                         frmDocLoad.lstTextFile.SelectedIndex = 1
                         Click(frmDocLoad.cmdLoad)
                         Dim biographies = Retrieve(0, 0, 0, 6).Nodes(0).Nodes(0)
                         Assert.Equal("史記/列傳", biographies.Text)
                         biographies.Expand()

                         ' With the document taken out of the folder, the double click must open
                         ' it anew and load the file its range names, Text2.
                         Click(frmCatalog.cmdDocExtract)
                         Assert.True(NoDocVisible())
                         DoubleClick(biographies.Nodes(0))
                         Assert.Equal("五帝本紀", dState(0, 0).Caption)
                         Assert.Equal(Text2, atxDoc(0, 0).Text)
                         Assert.Equal({0, 6}, {atxDoc(0, 0).SelectionStart, atxDoc(0, 0).SelectionLength})

                         ' The 文章結構 branch holds 史記/列傳 alone, and double clicking that branch must
                         ' not add another result.
                         DoubleClick(tlstTreeR(0).Nodes(0).Nodes(0))
                         Assert.Equal(1, tlstTreeR(0).Nodes(0).Nodes(0).Nodes.Count)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TermDefinitionsAreFoundByTheirNameToo()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         ' Indexes 0 and 1 of Text1 are 黃帝.
                         Dim found = Retrieve(0, 0, 0, 2)
                         ' There is no 情境指涉 branch, since 人名's 1,4-1,6 lies outside 0-2.
                         Assert.Equal({"文章結構", "字詞釋義"}, Texts(found.Nodes))
                         ' The added 黃帝 node's only markup is at 夏禹 in doc 2, outside the
                         ' selection, so it is found through its name matching the selected text;
                         ' 軒轅 at 15-17 is not listed.
                         Assert.Equal({"詞典/黃帝"}, Texts(found.Nodes(1).Nodes))
                     End Sub, "UPDATE 樹狀結構 SET Brother = 3 WHERE 樹狀結構ID = 2 AND 節點ID = 2",
                              "INSERT INTO 樹狀結構 VALUES (2, 3, '黃帝', 1, -1, -1)",
                              "INSERT INTO 文件標誌 VALUES (2, 3, 2, 1, 0, 1, 2)")
    End Sub

    <Fact>
    Public Sub LookingUpWhenEveryFolderIsFullOnlyTellsTheUser()
        RunOnLibrary(Sub()
                         With frmCatalog
                             ' Four tabs in each of two document folders, all filled with the same
                             ' document.
                             For Each slot In {.optFdDoc1_1, .optFdDoc1_2, .optFdDoc1_3, .optFdDoc1_4, .optFdDoc2_1, .optFdDoc2_2, .optFdDoc2_3, .optFdDoc2_4}
                                 PutDoc("夏本紀", slot)
                             Next
                             For Each slot In {.optFdTree1_1_Dic, .optFdTree1_2_Dic, .optFdTree1_3_Dic, .optFdTree1_4_Dic, .optFdTree2_1_Dic, .optFdTree2_2_Dic, .optFdTree2_3_Dic, .optFdTree2_4_Dic}
                                 PutTree(.tabSubDic_TreeFolder, slot, .cmdDicPut)
                             Next
                         End With
                         ' Folder 1 tab 3 is the last slot, and indexes 2 to 4 of Text3 are 五帝本紀's
                         ' range in doc 2.
                         Dim article = Retrieve(1, 3, 2, 3).Nodes(0).Nodes(0)
                         article.Expand()
                         tlstTreeR(0).SelectedNode = article
                         ' Every structure slot is taken, so the lookup only shows a box, which
                         ' the harness records and answers with OK.
                         Click(frmRetrieval.LookupDoc)
                         Assert.Contains("知識結構已滿", Boxes.Single())
                         tlstTreeR(0).SelectedNode = article.Nodes(0)
                         Click(frmRetrieval.LookupDoc)
                         Assert.Contains("文件夾已滿", Boxes.Last())
                         Assert.Equal(2, Boxes.Count)
                         ' i \ 4 and i Mod 4 map 0 to 7 onto folder and tab, and every slot must
                         ' still hold what was put there.
                         For i = 0 To 7
                             Assert.Equal("詞典", tState(i \ 4, i Mod 4).Caption)
                             Assert.Equal("夏本紀", dState(i \ 4, i Mod 4).Caption)
                         Next
                     End Sub)
    End Sub
End Class
