''' <summary>
''' Checks how markups are made, found, painted and moved, using the library that RunOnLibrary
''' seeds. A markup is a row of 文件標誌 that ties a node of a structure to a stretch of a document's
''' text file. Most tests first use OpenFolders to put the catalog's article structure, term
''' definitions and both documents into folder 1. They then drive the program through the harness's
''' clicks and read the database back with Range. Positions are character offsets into a file, so
''' the seed's 1,15-1,17 covers indexes 15 and 16 of Text1, which are 軒轅.
''' </summary>
Public Class MarkupTests
    ''' <summary>
    ''' The article structure in tab 1 of structure folder 1, the term definitions in tab 2, and
    ''' the two documents in tabs 1 and 2 of document folder 1.
    ''' </summary>
    Private Sub OpenFolders()
        With frmCatalog
            PutTree(.tabSubTree_TreeFolder, .optFdTree1_1, .cmdTreePut)
            PutTree(.tabSubDic_TreeFolder, .optFdTree1_2_Dic, .cmdDicPut)
        End With
        ' 夏本紀 fills tab 2 and 五帝本紀 fills tab 1, so the tests reach doc 1 through atxDoc(0, 0) and
        ' doc 2 through atxDoc(0, 1).
        PutDoc("夏本紀", frmCatalog.optFdDoc1_2)
        PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
    End Sub

    ''' <summary>
    ''' Walks down from the root by node text, expanding each node first so that its children are
    ''' there to search. With no path it gives the root, and a name that is not found throws from
    ''' First.
    ''' </summary>
    Private Function Node(ByVal tree As TreeView, ByVal ParamArray path() As String) As TreeNode
        Dim found = tree.Nodes(0)
        For Each name In path
            found.Expand()
            found = found.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
        Next
        Return found
    End Function

    ''' <summary>
    ''' Gives one markup as startFile,startPos-endFile,endPos. Single throws unless exactly one row
    ''' matches, so each assertion also shows that the node has one range in that document; with the
    ''' seed, Range(2, 2, 1) gives 1,15-1,17.
    ''' </summary>
    Private Function Range(ByVal tree As Integer, ByVal nodeId As Integer, ByVal doc As Integer) As String
        Return Column("SELECT 起始檔案 || ',' || 起始位置 || '-' || 終結檔案 || ',' || 終結位置 AS v FROM 文件標誌 WHERE 樹狀結構ID = " & tree & " AND NodeID = " & nodeId & " AND 文件ID = " & doc).Single()
    End Function

    <Fact>
    Public Sub MarkingStoresTheSelectedRangeForTheSelectedNodeAndPaintsIt()
        RunOnLibrary(Sub()
                         OpenFolders()
                         TreeFolder(0).tabTree.SelectedIndex = 0
                         tlstTree(0, 0).SelectedNode = Node(tlstTree(0, 0), "列傳")
                         ' Indexes 9 to 11 of Text1 are 姓公孫.
                         atxDoc(0, 0).Select(9, 3)
                         Assert.False(MDICDP.EditMarkup.Enabled)
                         Click(MDICDP.AllowEdited)
                         Click(MDICDP.EditMarkup)
                         ' 列傳 started with 2,0-2,6 in doc 1, so Single passing here shows the new
                         ' range replaced that row rather than adding a second one.
                         Assert.Equal("1,9-1,12", Range(1, 3, 1))
                         Assert.Equal(MDICDP.txtMarkupColor.BackColor, atxDoc(0, 0).SelectionBackColor)

                         ' The root, node 1, has no markup in the seed, so the context menu's
                         ' Markup has to add its row.
                         tlstTree(0, 0).SelectedNode = Node(tlstTree(0, 0))
                         atxDoc(0, 0).Select(0, 2)
                         MenuClick(atxDoc(0, 0), DocFolder(0).Markup)
                         Assert.Equal("1,0-1,2", Range(1, 1, 1))
                     End Sub)
    End Sub

    <Fact>
    Public Sub FontColourAndMarkingWithoutAFolderOfTheirKindChangeNoDocumentAndStoreNothing()
        RunOnLibrary(Sub()
                         ' Counted before anything is tried; none of the markup attempts below may
                         ' change it.
                         Dim marks = Column("SELECT COUNT(*) AS v FROM 文件標誌").Single()
                         ' No document folder is open yet, and the size list still shows its pick:
                         ' item 3 gives 18.
                         MDICDP.ddFontSize.ShowDropDown()
                         Click(MDICDP.ddFontSize.DropDownItems(3))
                         MDICDP.ddTextColor.ShowDropDown()
                         Application.DoEvents()
                         Click(MDICDP.ddTextColor)
                         Assert.Equal("18", MDICDP.ddFontSize.Text)
                         Assert.Equal(Color.Black.ToArgb(), MDICDP.txtTextColor.BackColor.ToArgb())

                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         Click(MDICDP.AllowEdited)
                         atxDoc(0, 0).Select(9, 3)
                         Click(MDICDP.EditMarkup)
                         MenuClick(atxDoc(0, 0), DocFolder(0).Markup)
                         Click(MDICDP.FileDocMenuItem1)
                         PutTree(frmCatalog.tabSubTree_TreeFolder, frmCatalog.optFdTree1_1, frmCatalog.cmdTreePut)
                         tlstTree(0, 0).SelectedNode = Node(tlstTree(0, 0), "列傳")
                         ' This is the third markup attempt, made after FileDocMenuItem1 and a
                         ' structure put into its folder.
                         Click(MDICDP.EditMarkup)
                         ' None of the three attempts may add a row, and the main window must
                         ' still be open afterwards.
                         Assert.Equal(marks, Column("SELECT COUNT(*) AS v FROM 文件標誌").Single())
                         Assert.False(MDICDP.IsDisposed)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ADocumentSelectionFindsItsNodesInEveryTreeAndTheirRangesInOtherDocuments()
        RunOnLibrary(Sub()
                         OpenFolders()
                         ' Indexes 15 and 16 of Text1 are 軒轅. The term tree marks exactly that
                         ' stretch, and it lies inside 五帝本紀's 1,0-1,28, while the context node's
                         ' 1,4-1,6 misses it.
                         atxDoc(0, 0).Select(15, 2)
                         DoubleClick(atxDoc(0, 0))
                         Assert.Equal("軒轅", tlstTree(0, 1).SelectedNode.Text)
                         Assert.Equal("五帝本紀", tlstTree(0, 0).SelectedNode.Text)
                         ' 五帝本紀's range in doc 2 is 1,2-1,5, so atxDoc(0, 1) selects 3 characters
                         ' from index 2.
                         Assert.Equal({2, 3}, {atxDoc(0, 1).SelectionStart, atxDoc(0, 1).SelectionLength})
                     End Sub)
    End Sub

    <Fact>
    Public Sub ANodeFindsItsRangesInTheOpenDocumentsLoadingTheirFile()
        RunOnLibrary(Sub()
                         OpenFolders()
                         TreeFolder(0).tabTree.SelectedIndex = 0
                         ' 列傳's only range in doc 1 lies in file 2, so the double click loads
                         ' Text2 into the box before selecting 0 for 6.
                         DoubleClick(Node(tlstTree(0, 0), "列傳"))
                         Assert.Equal(Text2, atxDoc(0, 0).Text)
                         Assert.Equal({0, 6}, {atxDoc(0, 0).SelectionStart, atxDoc(0, 0).SelectionLength})
                     End Sub)
    End Sub

    <Fact>
    Public Sub ATemplateNodePaintsTheRangesOfItsContexts()
        RunOnLibrary(Sub()
                         OpenFolders()
                         Open(frmCatalog.tabContextTemplate)
                         PutTree(frmCatalog.tabSubContext_TreeFolder, frmCatalog.optFdTree1_3_Context, frmCatalog.cmdContextPut)
                         ' Cleared first, so the check below can only see paint from this double
                         ' click.
                         atxDoc(0, 0).SelectionBackColor = Color.Empty
                         ' Tab 2 is brought to the front, so the paint must still reach doc 1 in
                         ' tab 1.
                         DocFolder(0).tabDoc.SelectedIndex = 1
                         ' The template 人物範本 has no markups of its own. 黃帝情境, which names it as
                         ' 範本, marks 人名 at 1,4-1,6 in doc 1; that range is painted and the caret
                         ' is left at 4.
                         DoubleClick(Node(tlstTree(0, 2), "人名"))
                         Assert.Equal({4, 0}, {atxDoc(0, 0).SelectionStart, atxDoc(0, 0).SelectionLength})
                         Assert.Equal(MDICDP.txtMarkupColor.BackColor, atxDoc(0, 0).SelectionBackColor)
                     End Sub)
    End Sub

    <Fact>
    Public Sub EditingTextMovesTheLaterMarkupsAndSavesTheFile()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         Click(MDICDP.AllowEdited)
                         Dim atx = atxDoc(0, 0)
                         atx.Select(0, 2)
                         MenuClick(atx, DocFolder(0).CopyText)
                         Assert.Equal("黃帝", Clipboard.GetText())
                         atx.Select(7, 2)
                         ' The selection covers 7 for 2, yet the text is inserted at index 9, the
                         ' selection's end, and 子， stays in place.
                         MenuClick(atx, DocFolder(0).PasteText)
                         Assert.Equal(Text1.Insert(9, "黃帝"), atx.Text)

                         atx.Select(9, 2)
                         ' FixInsert saves the file and shifts the ranges past index 9 by 2: 0-28
                         ' becomes 0-30 and 15-17 becomes 17-19. The 4-6 range lies wholly before
                         ' 9 and stays, as does the range in file 2.
                         MenuClick(atx, DocFolder(0).FixInsert)
                         Assert.Equal(Text1.Insert(9, "黃帝"), ReadText("wudi1.txt"))
                         Assert.Equal({"1,0-1,30", "1,17-1,19", "1,4-1,6", "2,0-2,6"}, {Range(1, 4, 1), Range(2, 2, 1), Range(4, 2, 1), Range(1, 3, 1)})

                         atx.Select(13, 2)
                         ' Index 13 now holds 孫, so 孫， is removed; ranges after it move back by 2,
                         ' from 0-30 to 0-28 and from 17-19 to 15-17.
                         MenuClick(atx, DocFolder(0).FixDelete)
                         Assert.Equal(Text1.Insert(9, "黃帝").Remove(13, 2), ReadText("wudi1.txt"))
                         Assert.Equal({"1,0-1,28", "1,15-1,17", "1,4-1,6", "2,0-2,6"}, {Range(1, 4, 1), Range(2, 2, 1), Range(4, 2, 1), Range(1, 3, 1)})

                         ' Deleting 11 characters from 5 removes indexes 5 to 15. An end past the
                         ' cut moves back 11 (28 to 17), and a start or end inside the cut goes to
                         ' 5. So 15-17 becomes 5-6 and 4-6 becomes 4-5.
                         atx.Select(5, 11)
                         MenuClick(atx, DocFolder(0).FixDelete)
                         Assert.Equal({"1,0-1,17", "1,5-1,6", "1,4-1,5"}, {Range(1, 4, 1), Range(2, 2, 1), Range(4, 2, 1)})
                     End Sub)
    End Sub
End Class
