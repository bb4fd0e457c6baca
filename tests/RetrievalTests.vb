Public Class RetrievalTests
    <Fact>
    Public Sub RetrievalListsWhatRefersToASelectionAndOpensIt()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         Click(MDICDP.FileRetrievalMenuItem)
                         atxDoc(0, 0).Select(4, 13)
                         MenuClick(atxDoc(0, 0), DocFolder(0).RetrievalTree)
                         Dim found = tlstTreeR(0).Nodes(0)
                         Assert.Equal("少典之子，姓公孫，名曰軒……", found.Text)
                         Assert.Equal("1." & found.Text, frmRetrieval.tabTree1.Text)
                         Assert.Equal({"文章結構", "字詞釋義", "情境指涉"}, Texts(found.Nodes))
                         Assert.Equal({"史記/本紀/五帝本紀"}, Texts(found.Nodes(0).Nodes))
                         Assert.Equal({"詞典/軒轅"}, Texts(found.Nodes(1).Nodes))
                         Assert.Equal({"人物範本"}, Texts(found.Nodes(2).Nodes))
                         Assert.Equal({"黃帝情境/人名"}, Texts(found.Nodes(2).Nodes(0).Nodes))

                         Dim article = found.Nodes(0).Nodes(0)
                         article.Expand()
                         Assert.Equal({"五帝本紀", "夏本紀"}, Texts(article.Nodes))
                         tlstTreeR(0).SelectedNode = article
                         Click(frmRetrieval.LookupDoc)
                         Assert.Equal("史記", tState(0, 0).Caption)
                         Assert.Equal("五帝本紀", tlstTree(0, 0).SelectedNode.Text)

                         tlstTreeR(0).SelectedNode = article.Nodes(1)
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
                         frmDocLoad.lstTextFile.SelectedIndex = 1
                         Click(frmDocLoad.cmdLoad)
                         Click(MDICDP.FileRetrievalMenuItem)
                         atxDoc(0, 0).Select(0, 6)
                         MenuClick(atxDoc(0, 0), DocFolder(0).RetrievalTree)
                         Dim biographies = tlstTreeR(0).Nodes(0).Nodes(0).Nodes(0)
                         Assert.Equal("史記/列傳", biographies.Text)
                         biographies.Expand()

                         Click(frmCatalog.cmdDocExtract)
                         Assert.True(NoDocVisible())
                         DoubleClick(biographies.Nodes(0))
                         Assert.Equal("五帝本紀", dState(0, 0).Caption)
                         Assert.Equal(Text2, atxDoc(0, 0).Text)
                         Assert.Equal({0, 6}, {atxDoc(0, 0).SelectionStart, atxDoc(0, 0).SelectionLength})

                         DoubleClick(tlstTreeR(0).Nodes(0).Nodes(0))
                         Assert.Equal(1, tlstTreeR(0).Nodes(0).Nodes(0).Nodes.Count)
                     End Sub)
    End Sub
End Class
