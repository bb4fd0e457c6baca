Public Class CatalogTests
    ''' <summary>
    ''' Adds a structure of one kind under a new name, refuses it a second time, renames it and
    ''' deletes it, as the catalog's tabs for that kind do.
    ''' </summary>
    Private Sub AddRenameDelete(ByVal list As ListBox, ByVal kind As Integer,
                                ByVal addPage As TabPage, ByVal addBox As TextBox, ByVal add As Button,
                                ByVal renamePage As TabPage, ByVal renameBox As TextBox, ByVal rename As Button,
                                ByVal deletePage As TabPage, ByVal delete As Button)
        Open(list.Parent) : Open(addPage)
        addBox.Text = "新結構"
        Click(add)
        Assert.Equal("新結構", list.SelectedItem.ToString())
        Dim id = Column("SELECT ID AS v FROM 知識結構 WHERE 名稱 = '新結構' AND 類型 = " & kind).Single()
        Assert.Equal({"新結構"}, Column("SELECT 名稱 AS v FROM 樹狀結構 WHERE 節點ID = 1 AND Father = -1 AND 樹狀結構ID = " & id))
        Click(add)
        Assert.Contains("新結構", Boxes.Last())
        Assert.Single(Column("SELECT ID AS v FROM 知識結構 WHERE 名稱 = '新結構'"))

        Open(renamePage)
        renameBox.Text = ""
        list.SelectedIndex = 0
        Assert.False(rename.Enabled)
        list.SelectedIndex = list.FindStringExact("新結構")
        renameBox.Text = "改名結構"
        Click(rename)
        Assert.Equal("改名結構", list.SelectedItem.ToString())
        Assert.Equal({"改名結構"}, Column("SELECT 名稱 AS v FROM 知識結構 WHERE ID = " & id))

        Open(deletePage)
        Click(delete)
        Assert.DoesNotContain("改名結構", Texts(list))
        Assert.Empty(Column("SELECT ID AS v FROM 知識結構 WHERE ID = " & id))
        Assert.Empty(Column("SELECT 節點ID AS v FROM 樹狀結構 WHERE 樹狀結構ID = " & id))
    End Sub

    <Fact>
    Public Sub AddRenameAndDeleteEachKindOfStructure()
        RunOnLibrary(Sub()
                         With frmCatalog
                             AddRenameDelete(.lstTree, 文章結構, .tabSubTree_Add, .txtAddTreeName, .cmdAddTree,
                                             .tabSubTree_Rename, .txtRenameTreeName, .cmdRenameTree, .tabSubTree_Delete, .cmdDeleteTree)
                             AddRenameDelete(.lstDictionary, 字詞釋義, .tabSubDic_Add, .txtAddDicName, .cmdAddDictionary,
                                             .tabSubDic_Rename, .txtRenameDicName, .cmdRenameDictionary, .tabSubDic_Delete, .cmdDeleteDictionary)
                             AddRenameDelete(.lstContextTemplate, 情境指涉範本, .tabSubContext_Add, .txtAddContextName, .cmdAddContext,
                                             .tabSubContext_Rename, .txtRenameContextName, .cmdRenameContext, .tabSubContext_Delete, .cmdDeleteContext)
                             AddRenameDelete(.lstContext, 情境指涉, .tabSubContext_Add, .txtAddContextName, .cmdAddContext,
                                             .tabSubContext_Rename, .txtRenameContextName, .cmdRenameContext, .tabSubContext_Delete, .cmdDeleteContext)
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub AContextTakesTheSelectedTemplateThatCannotBeDeletedWhileUsed()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabContextName) : Open(.tabSubContext_Add)
                             Assert.Equal("人物範本", .txtContextName_SubContextTemplateAdd.Text)
                             .txtAddContextName.Text = "顓頊情境"
                             Click(.cmdAddContext)
                             Assert.Equal({"3"}, Column("SELECT 範本 AS v FROM 知識結構 WHERE 名稱 = '顓頊情境'"))

                             Open(.tabContextTemplate) : Open(.tabSubContext_Link)
                             Assert.Equal({"黃帝情境", "顓頊情境"}, Texts(.lstContextLink))
                             Open(.tabSubContext_Delete)
                             Click(.cmdDeleteContext)
                             Assert.Contains("已被參考", Boxes.Single())
                             Assert.Equal({"人物範本"}, Texts(.lstContextTemplate))
                             Assert.Single(Column("SELECT ID AS v FROM 知識結構 WHERE ID = 3"))
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddRenameAndDeleteADocumentWithItsFilesAndMarkups()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabSubDoc_Add)
                             .txtAddDocName.Text = "殷本紀"
                             Click(.cmdAddDoc)
                             Assert.Equal("殷本紀", .lstDoc.SelectedItem.ToString())
                             Click(.cmdAddDoc)
                             Assert.Contains("殷本紀", Boxes.Last())
                             Assert.Single(Column("SELECT ID AS v FROM 文件 WHERE 名稱 = '殷本紀'"))

                             Open(.tabSubDoc_Raname)
                             Assert.False(.cmdRenameDoc.Enabled)
                             .txtRenameDocName.Text = "周本紀"
                             Click(.cmdRenameDoc)
                             Assert.Equal({"五帝本紀", "夏本紀", "周本紀"}, Texts(.lstDoc))
                             Assert.Single(Column("SELECT ID AS v FROM 文件 WHERE 名稱 = '周本紀'"))

                             .lstDoc.SelectedIndex = 0
                             Open(.tabSubDoc_Delete)
                             Click(.cmdDeleteDoc)
                             Assert.Equal({"夏本紀", "周本紀"}, Texts(.lstDoc))
                             Assert.Empty(Column("SELECT ID AS v FROM 文件 WHERE ID = 1"))
                             Assert.Empty(Column("SELECT 檔名ID AS v FROM 文件檔名 WHERE 文件ID = 1"))
                             Assert.Empty(Column("SELECT NodeID AS v FROM 文件標誌 WHERE 文件ID = 1"))
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub PutRenameMoveAndExtractTextFiles()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabSubDoc_File)
                             Assert.Equal({"wudi1.txt", "wudi2.txt"}, Texts(.lstTextFile))
                             .txtFileName_SubDocFile.Text = "wudi3.txt"
                             Click(.cmdFilePut)
                             Click(.cmdFilePut)
                             Assert.Contains("wudi3.txt", Boxes.Single())
                             Assert.Equal({"wudi1.txt", "wudi2.txt", "wudi3.txt"}, Texts(.lstTextFile))
                             Assert.Equal({"3"}, Column("SELECT 序號 AS v FROM 文件檔名 WHERE 文件ID = 1 AND 檔名ID = 3 AND 名稱 = 'wudi3.txt'"))

                             .lstTextFile.SelectedIndex = 2
                             .txtFileName_SubDocFile.Text = "wudi4.txt"
                             Click(.cmdFileRename)
                             Click(.cmdFileUpward)
                             Assert.Equal({"wudi1.txt", "wudi4.txt", "wudi2.txt"}, Texts(.lstTextFile))
                             Assert.Equal(1, .lstTextFile.SelectedIndex)
                             Assert.Equal({"wudi1.txt", "wudi4.txt", "wudi2.txt"}, Column("SELECT 名稱 AS v FROM 文件檔名 WHERE 文件ID = 1 ORDER BY 序號"))
                             Click(.cmdFileUpward)
                             Click(.cmdFileDownward)
                             Click(.cmdFileDownward)
                             Assert.Equal({"wudi1.txt", "wudi2.txt", "wudi4.txt"}, Column("SELECT 名稱 AS v FROM 文件檔名 WHERE 文件ID = 1 ORDER BY 序號"))
                             Assert.Equal(2, .lstTextFile.SelectedIndex)

                             .lstTextFile.SelectedIndex = 1
                             Click(.cmdFileExtract)
                             Assert.Equal({"wudi1.txt", "wudi4.txt"}, Texts(.lstTextFile))
                             Assert.Empty(Column("SELECT 檔名ID AS v FROM 文件檔名 WHERE 檔名ID = 2"))
                             Assert.Empty(Column("SELECT NodeID AS v FROM 文件標誌 WHERE 文件ID = 1 AND 起始檔案 = 2"))
                             Assert.Equal(3, Column("SELECT NodeID AS v FROM 文件標誌 WHERE 文件ID = 1 AND 起始檔案 = 1").Count)
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub LinksListBothWaysAndDeletingOneDeletesItsMarkups()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabSubDoc_Link)
                             Assert.Equal({"史記", "詞典", "黃帝情境"}.OrderBy(Function(n) n, StringComparer.Ordinal), Texts(.lstDocLinkTree))
                             .lstDocLinkTree.SelectedItem = .lstDocLinkTree.Items.Cast(Of Object)().First(Function(i) i.ToString() = "詞典")
                             Click(.cmdDeleteTreeLink)
                             Assert.Empty(Column("SELECT NodeID AS v FROM 文件標誌 WHERE 樹狀結構ID = 2"))

                             Open(.tabSubTree_Link)
                             Assert.Equal({"五帝本紀", "夏本紀"}, Texts(.lstTreeLinkDoc))
                             Click(.cmdDeleteDocLink)
                             Assert.Equal({"夏本紀"}, Texts(.lstTreeLinkDoc))
                             Assert.Empty(Column("SELECT NodeID AS v FROM 文件標誌 WHERE 樹狀結構ID = 1 AND 文件ID = 1"))

                             Open(.tabContextName) : Open(.tabSubContext_Link)
                             Assert.Equal("人物範本", .txtContextName_SubContextTemplateLink.Text)
                             Assert.Equal({"五帝本紀"}, Texts(.lstContextLinkDoc))
                             Click(.cmdDeleteDocLink_Context)
                             Assert.Empty(Column("SELECT NodeID AS v FROM 文件標誌 WHERE 文件ID = 1"))
                             Assert.Equal(3, Boxes.Count)
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub TakenNamesAreRefusedAndWhatAFolderShowsIsKept()
        RunOnLibrary(Sub()
                         With frmCatalog
                             Open(.tabSubTree_Rename)
                             .txtRenameTreeName.Text = "詞典"
                             Click(.cmdRenameTree)
                             Assert.Contains("知識結構【詞典】已存在", Boxes.Last())
                             Open(.tabSubDoc_Raname)
                             .txtRenameDocName.Text = "夏本紀"
                             Click(.cmdRenameDoc)
                             Assert.Contains("文件【夏本紀】已存在", Boxes.Last())

                             PutTree(.tabSubTree_TreeFolder, .optFdTree1_1, .cmdTreePut)
                             PutDoc("五帝本紀", .optFdDoc1_1)
                             Dim refusals = {
                                 Sub()
                                     Open(.tabSubTree_Rename)
                                     .txtRenameTreeName.Text = "漢書"
                                     Click(.cmdRenameTree)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubTree_Delete)
                                     Click(.cmdDeleteTree)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubTree_Link)
                                     Click(.cmdDeleteDocLink)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubDoc_Raname)
                                     .txtRenameDocName.Text = "周本紀"
                                     Click(.cmdRenameDoc)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubDoc_Delete)
                                     Click(.cmdDeleteDoc)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubDoc_Link)
                                     Click(.cmdDeleteTreeLink)
                                 End Sub,
                                 Sub()
                                     Open(.tabSubDoc_File)
                                     .txtFileName_SubDocFile.Text = "new.txt"
                                     Click(.cmdFileRename)
                                 End Sub,
                                 Sub() Click(.cmdFileExtract)}
                             For Each refusal In refusals
                                 Dim shown = Boxes.Count
                                 refusal()
                                 Assert.Contains("正在使用中", Boxes.Last())
                                 Assert.True(Boxes.Count > shown)
                             Next
                             Assert.Equal({"史記"}, Column("SELECT 名稱 AS v FROM 知識結構 WHERE ID = 1"))
                             Assert.Equal({"五帝本紀"}, Column("SELECT 名稱 AS v FROM 文件 WHERE ID = 1"))
                             Assert.Equal({"wudi1.txt", "wudi2.txt"}, Column("SELECT 名稱 AS v FROM 文件檔名 WHERE 文件ID = 1 ORDER BY 序號"))
                             Assert.Equal(5, Column("SELECT NodeID AS v FROM 文件標誌").Count)
                         End With
                     End Sub)
    End Sub
End Class
