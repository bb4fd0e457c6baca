''' <summary>
''' A database as a user leaves it: an article structure, a term-definition set, a context template
''' and a context that uses it, each with nodes below its root, and two documents, one
''' of two text files, that their markups point into.
''' </summary>
Module Library
    Public Const Text1 As String = "黃帝者，少典之子，姓公孫，名曰軒轅。生而神靈，弱而能言。"
    Public Const Text2 As String = "帝顓頊高陽者，黃帝之孫而昌意之子也。"
    Public Const Text3 As String = "夏禹，名曰文命。禹之父曰鯀。"

    Public ReadOnly Seed As String() = {
        "INSERT INTO 知識結構 (ID, 名稱, 最大節點ID, 類型, 範本) VALUES (1, '史記', 4, 1, NULL), (2, '詞典', 2, 2, NULL), (3, '人物範本', 2, 4, NULL), (4, '黃帝情境', 2, 3, 3)",
        "INSERT INTO 樹狀結構 VALUES (1, 1, '史記', -1, 2, -1), (1, 2, '本紀', 1, 4, 3), (1, 3, '列傳', 1, -1, -1), (1, 4, '五帝本紀', 2, -1, -1)",
        "INSERT INTO 樹狀結構 VALUES (2, 1, '詞典', -1, 2, -1), (2, 2, '軒轅', 1, -1, -1)",
        "INSERT INTO 樹狀結構 VALUES (3, 1, '人物範本', -1, 2, -1), (3, 2, '人名', 1, -1, -1)",
        "INSERT INTO 樹狀結構 VALUES (4, 1, '黃帝情境', -1, 2, -1), (4, 2, '人名', 1, -1, -1)",
        "INSERT INTO 文件 (ID, 名稱, 最大檔名ID) VALUES (1, '五帝本紀', 2), (2, '夏本紀', 1)",
        "INSERT INTO 文件檔名 VALUES (1, 1, 'wudi1.txt', 1), (1, 2, 'wudi2.txt', 2), (2, 1, 'xia.txt', 1)",
        "INSERT INTO 文件標誌 VALUES (1, 4, 1, 1, 0, 1, 28), (2, 2, 1, 1, 15, 1, 17), (4, 2, 1, 1, 4, 1, 6), (1, 3, 1, 2, 0, 2, 6), (1, 4, 2, 1, 2, 1, 5)"}

    ''' <summary>
    ''' Runs the body on the library, its text files written, after the statements given.
    ''' </summary>
    Sub RunOnLibrary(ByVal body As Action, ByVal ParamArray more() As String)
        Run(Sub()
                WriteText("wudi1.txt", Text1)
                WriteText("wudi2.txt", Text2)
                WriteText("xia.txt", Text3)
                body()
            End Sub, Seed.Concat(more).ToArray())
    End Sub

    ''' <summary>
    ''' Picks a folder slot on a catalog tab anew, as a user does by clicking another slot first:
    ''' the catalog's tabs share the slot last picked on any of them.
    ''' </summary>
    Sub PickSlot(ByVal folderPage As TabPage, ByVal slot As RadioButton)
        Open(folderPage)
        slot.Checked = False
        slot.Checked = True
    End Sub

    ''' <summary>
    ''' Puts the selected structure of a catalog tab into a slot of a structure folder.
    ''' </summary>
    Sub PutTree(ByVal folderPage As TabPage, ByVal slot As RadioButton, ByVal put As Button)
        PickSlot(folderPage, slot)
        Click(put)
    End Sub

    ''' <summary>
    ''' Puts a document into a slot of a document folder.
    ''' </summary>
    Sub PutDoc(ByVal name As String, ByVal slot As RadioButton)
        With frmCatalog
            .lstDoc.SelectedIndex = .lstDoc.FindStringExact(name)
            PickSlot(.tabSubDoc_DocFolder, slot)
            Click(.cmdDocPut)
        End With
    End Sub
End Module
