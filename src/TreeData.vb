' Keeps the knowledge trees shown in tree views and the markups stored in the database in step
' with the document text boxes. LoadTree puts a tree's root into a view. ExpandNode opens the path
' down to one node, and HightLightNode and RetrievalAllTree query [文件標誌] for markups that touch
' the current selection of a document box. AdjustMarkup shifts stored markup positions after text
' is inserted or deleted, then saves the text. RetrievalTree and RetrievalDoc2 place a tree or
' document in a free folder tab when needed before showing a node or range, and all routines share
' tState, dState, the tbTree table with its Seek indexes, and dbVALNEVIK.
Imports Microsoft.Office.Interop.Access.Dao

Module TreeData

    ''' <summary>
    ''' Fills the view tlstTree(tf, tt) with only the root of the tree whose ID is in tState(tf,
    ''' tt); no deeper level is read here.
    ''' </summary>
    Public Sub LoadTree(ByVal tf As Integer, ByVal tt As Integer)
        Dim ndNew As New TreeNode
        Dim ChildID As Integer

        With Window.tlstTree(tf, tt)
            .Tag = GlobalCode.tState(tf, tt).ID

            '起始設定:先移除全部節點
            .Nodes.Clear()

            'PreSet Treeview
            tbTree.Index = "Father"
            ' On the "Father" index the key (tree ID, -1) finds the row whose Father is -1, the
            ' same mark ExpandNode stops at when climbing, and Seek leaves that row current for
            ' the Fields reads below.
            tbTree.Seek("=", GlobalCode.tState(tf, tt).ID, -1)
            ndNew.Text = tbTree.Fields("名稱").Value
            ndNew.Tag = tbTree.Fields("節點ID").Value
            ChildID = tbTree.Fields("Son").Value

            '在Tree上加第一個節點
            .Nodes.Add(ndNew)

            ' Son above zero means the root has children.
            If ChildID > 0 Then       '第一個節點為次層
                ' A fresh TreeNode is needed because a node already added to a view cannot be
                ' added a second time; the placeholder carries Tag -1 rather than a node ID, and
                ' expanding the root shows it.
                ndNew = New TreeNode
                ndNew.Text = "Loading..."
                ndNew.Tag = -1
                .Nodes(0).Nodes.Add(ndNew)
                .Nodes(0).Expand()
            End If
        End With

    End Sub


    ''' <summary>
    ''' Selects the node of tree tf, tt whose markup best encloses the selection in document box df,
    ''' dt, and returns True only when such a markup exists. A negative index, a box with no file,
    ''' or an empty view leaves the result False without touching the view.
    ''' </summary>
    Public Function HightLightNode(ByVal tf As Integer, ByVal tt As Integer, _
                                ByVal df As Integer, ByVal dt As Integer) As Boolean

        HightLightNode = False
        If tf < 0 Or tt < 0 Or df < 0 Or dt < 0 Then
            '只要其中有一ID為非法，則不處理
            Exit Function
        End If

        '確定指定的知識與文件
        Dim ds As DocState
        Dim atx As RichTextBox
        Dim SelStart As Long
        Dim SelEnd As Long
        Dim strSql As String
        Dim rc As Recordset
        Dim twd As TreeView

        Dim kid As Integer = tState(tf, tt).ID
        twd = tlstTree(tf, tt)
        ds = dState(df, dt)
        atx = atxDoc(df, dt)
        If ds.FileID <= 0 Then Exit Function

        If twd.TopNode Is Nothing Then
            '資料尚未建立時不處理
            Exit Function
        End If

        ' 所含的搜索
        SelStart = atx.SelectionStart
        ' With no selection SelEnd equals SelStart, so a markup only has to contain the caret.
        SelEnd = SelStart + atx.SelectionLength

        '選取資料(起訖檔案需相同)
        strSql = "SELECT * FROM [文件標誌] "
        strSql = strSql & "WHERE [樹狀結構ID] = " & kid & " "
        strSql = strSql & "AND [文件ID] = " & ds.ID & " "
        strSql = strSql & "AND [起始檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [終結檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [起始位置] <= " & SelStart & " "
        strSql = strSql & "AND [終結位置] >= " & SelEnd & " "
        ' Only markups lying inside one file and enclosing the whole selection match. Sorting by
        ' end ascending, then start descending, puts the tightest first: for selection 10–12 and
        ' markups 5–20, 8–15 and 9–15 the first row is 9–15, and only that row is used.
        strSql = strSql & "ORDER BY [終結位置],[起始位置] DESC"
        rc = dbVALNEVIK.OpenRecordset(strSql)

        If rc.RecordCount = 0 Then
            'Not found, Deselect all tree node
            twd.SelectedNode = Nothing
            HightLightNode = False
        Else
            ' The recordset opens on its first row, so Fields reads the best match from the sort
            ' above.
            ExpandNode(twd, kid, rc.Fields("NodeID").Value)
            HightLightNode = True
        End If
        rc.Close()
    End Function


    ''' <summary>
    ''' Opens the view from its root down to NodeID and selects it. The first loop climbs tbTree's
    ''' "Node" index and collects the chain in Nd, with NodeID at Nd(0) and the top node, whose
    ''' Father is -1, last. The second loop walks that chain back down from tlst.Nodes(0), which has
    ''' to be that top node.
    ''' </summary>
    Public Sub ExpandNode(ByRef tlst As TreeView, ByVal treeid As Integer, _
                          ByVal NodeID As Integer)

        Dim Inx As Integer
        Dim Loc As Integer
        Dim Nd() As Integer
        Dim ndParent As TreeNode

        tbTree.Index = "Node"
        'Find out how many layer need to show
        Inx = 1
        ReDim Nd(0)
        Nd(0) = NodeID

        ' For node 7 whose Father is 3, whose Father is 1 with Father -1, Nd becomes {7, 3, 1} and
        ' Inx ends at 3.
        Do
            tbTree.Seek("=", treeid, Nd(Inx - 1))
            If tbTree.Fields("Father").Value = -1 Then
                Exit Do
            Else
                Inx = Inx + 1
                ReDim Preserve Nd(Inx - 1)
                Nd(Inx - 1) = tbTree.Fields("Father").Value
            End If
        Loop

        ' Travel the tree and expand all its parent node
        tlst.BeginUpdate()

        ' BeginUpdate above pairs with EndUpdate at the end, holding back redrawing while several
        ' levels open.
        ndParent = tlst.Nodes(0)

        ' Each pass goes one level down: with Nd = {7, 3, 1} the root is expanded and its child
        ' tagged 3 taken, then node 3 is expanded and its child tagged 7 taken, stopping when Inx
        ' is 1. When NodeID is the top node, Inx is already 1 and the root is selected.
        Do While Inx <> 1
            Inx = Inx - 1
            ndParent.Expand()

            ' Find the node which in layer inx
            For Loc = 0 To ndParent.Nodes.Count - 1
                ' Tags on these nodes hold node IDs, so CInt lets them be compared with the chain
                ' entries.
                If CInt(ndParent.Nodes(Loc).Tag) = Nd(Inx - 1) Then
                    ndParent = ndParent.Nodes(Loc)
                    Exit For
                End If
            Next Loc

        Loop

        ' Little bit adjustment and show the result
        tlst.SelectedNode = ndParent
        ' EnsureVisible scrolls and opens as needed so the selected node is on screen before
        ' redrawing resumes.
        tlst.SelectedNode.EnsureVisible()
        tlst.EndUpdate()
    End Sub


    ''' <summary>
    ''' Keeps stored positions in step with an edit at the caret of box df, dt. FixType "Insert"
    ''' treats the current selection as the newly inserted text and shifts by its length; any other
    ''' value deletes the selection first and shifts by minus its length. The text is then written
    ''' to the document's file.
    ''' </summary>
    Public Sub AdjustMarkup(ByVal df As Integer, ByVal dt As Integer, ByVal FixType As String)
        Dim dn As Integer
        Dim strSql As String
        Dim rs As Recordset
        Dim fd As Integer
        Dim fn As String
        Dim atx As RichTextBox
        Dim SelStart As Integer
        Dim inc As Integer

        dn = dState(df, dt).ID
        fd = dState(df, dt).FileID
        fn = dState(df, dt).FileName
        atx = atxDoc(df, dt)

        ' 所含的搜索
        SelStart = atx.SelectionStart
        If FixType = "Insert" Then
            inc = atx.SelectionLength
        Else
            inc = -atx.SelectionLength
            ' Deleting only after SelectionStart and SelectionLength have been read keeps the
            ' shift equal to the length of the removed text.
            atx.SelectedText = ""
        End If

        atx.Cursor = Cursors.WaitCursor

        '選取資料(起訖檔案需相同)
        strSql = "SELECT * FROM [文件標誌] "
        strSql = strSql & "WHERE [文件ID] = " & dn & " "
        strSql = strSql & "AND [起始檔案] = " & fd & " "
        strSql = strSql & "AND [終結檔案] = " & fd & " "
        strSql = strSql & "AND ([起始位置] > " & SelStart & " "
        ' The filter takes the markups of every tree in this file, not of one tree, and keeps rows
        ' whose start or end lies after SelStart; a markup ending at or before the edit point is
        ' not changed by it.
        strSql = strSql & "OR [終結位置] > " & SelStart & ") "

        rs = dbVALNEVIK.OpenRecordset(strSql)
        If rs.RecordCount > 0 Then
            ' MoveFirst only on a non-empty set; an empty set is already at EOF and the loop body
            ' never runs.
            rs.MoveFirst()
        End If
        Do While Not rs.EOF
            ' A markup starting after the edit point moves as a whole, while one starting at or
            ' before it but ending after it only has its end moved. Inserting 5 characters at 10
            ' turns 12–20 into 17–25 and 8–15 into 8–20, and deleting 5 at 10 turns 17–25 back
            ' into 12–20. A start or end inside the deleted text goes to the edit point, so
            ' deleting 5 at 10 turns 12–20 into 10–15 and 8–13 into 8–10.
            If rs.Fields("[起始位置]").Value > SelStart Then
                rs.Edit()
                rs.Fields("[起始位置]").Value = Math.Max(rs.Fields("[起始位置]").Value + inc, SelStart)
                rs.Fields("[終結位置]").Value = Math.Max(rs.Fields("[終結位置]").Value + inc, SelStart)
                rs.Update()
            Else
                rs.Edit()
                rs.Fields("[終結位置]").Value = Math.Max(rs.Fields("[終結位置]").Value + inc, SelStart)
                rs.Update()
            End If
            rs.MoveNext()
        Loop

        'Fix Finished
        rs.Close()

        '儲存文件 as UTF-8, as the text files are; RichTextBox.SaveFile writes plain text as ASCII under Mono.
        System.IO.File.WriteAllText(ValnevikDocuments & "\" & fn, atx.Text)
        atx.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Removes every markup of the tree, in all documents.
    ''' </summary>
    Public Sub DeleteTreeMarkup(TreeId As Integer)
        Dim sql As String
        sql = "Delete From [文件標誌] Where [樹狀結構ID] = " & TreeId
        dbVALNEVIK.Execute(sql)
    End Sub


    ''' <summary>
    ''' Removes the tree's rows in [樹狀結構]; its markups in [文件標誌] are removed separately by
    ''' DeleteTreeMarkup.
    ''' </summary>
    Public Sub DeleteTree(TreeId As Integer)
        Dim sql As String
        sql = "Delete From [樹狀結構] Where [樹狀結構ID] = " & TreeId
        dbVALNEVIK.Execute(sql)
    End Sub


    ''' <summary>
    ''' Removes the tree's markups in one document only.
    ''' </summary>
    Public Sub DeleteTreeDocMarkup(TreeId As Integer, DocId As Integer)
        Dim sql As String
        sql = "Delete From [文件標誌] Where [樹狀結構ID] = " & TreeId _
            & " And [文件ID] = " & DocId
        dbVALNEVIK.Execute(sql)
    End Sub


    ''' <summary>
    ''' Rebuilds the result view tlstTreeR(rt) for the selection in box df, dt under a root
    ''' captioned with the selected text. Up to three groups are added, each only when its query
    ''' returns rows: enclosing 文章結構 markups, matching 字詞釋義 nodes, and 情境指涉 leaf nodes marked inside
    ''' the selection. Result nodes carry a Tag of the form type/treeID/nodeID, while the root and
    ''' group headings carry -1.
    ''' </summary>
    Public Sub RetrievalAllTree(ByVal rt As Integer, ByVal df As Integer, ByVal dt As Integer)
        Dim ds As DocState
        Dim atx As RichTextBox
        Dim SelStart As Long
        Dim SelEnd As Long
        Dim strSql As String
        Dim rc As Recordset
        Dim ndNode As New TreeNode

        Dim slClip As String
        Dim slCaption As String
        Dim ctxName As String
        Dim twd As TreeView
        Dim ndRoot As New TreeNode
        Dim ndGeneral As New TreeNode
        Dim ndCoref As New TreeNode
        Dim ndContext As New TreeNode
        Dim ndName As New TreeNode
        Dim ndTmp As TreeNode
        Dim pathname As String
        Dim pathnode As String
        Dim LastTreeID As Integer

        twd = tlstTreeR(rt)
        ds = dState(df, dt)
        atx = atxDoc(df, dt)
        If ds.FileID <= 0 Then Exit Sub

        ' 所含的搜索
        SelStart = atx.SelectionStart
        SelEnd = SelStart + atx.SelectionLength
        slClip = atx.SelectedText

        If Len(slClip) > 12 Then
            ' Captions are capped at 12 characters, so a 20-character selection shows its first 12
            ' followed by the ellipsis.
            slCaption = Left(slClip, 12) & "……"
        Else
            slCaption = slClip
        End If

        frmRetrieval.tabTree.SelectedTab.Text = TabCaption(rt) & slCaption

        twd.Nodes.Clear()
        ndRoot.Text = slCaption
        ndRoot.Tag = -1       '類別 root類別
        twd.Nodes.Add(ndRoot)

        '選取所有相關資料(起訖檔案需相同,類別=1 相同結構)
        strSql = "SELECT * FROM [文件標誌]  INNER JOIN 知識結構 ON 文件標誌.樹狀結構ID = 知識結構.ID "
        strSql = strSql & "WHERE [文件標誌.文件ID] = " & ds.ID & " "
        strSql = strSql & "AND [文件標誌.起始檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [文件標誌.終結檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [文件標誌.起始位置] <= " & SelStart & " "
        strSql = strSql & "AND [文件標誌.終結位置] >= " & SelEnd & " "
        strSql = strSql & "AND [知識結構.類型] = " & 文章結構 & " "
        strSql = strSql & "ORDER BY 文件標誌.樹狀結構ID, 文件標誌.終結位置, 文件標誌.起始位置 DESC"
        ' Rows come grouped by tree, and within a tree in the same tightest-first order as
        ' HightLightNode, so the first row of each tree is its best match.
        rc = dbVALNEVIK.OpenRecordset(strSql)

        LastTreeID = -1
        If rc.RecordCount <> 0 Then
            ndGeneral.Text = "文章結構"
            ndGeneral.Tag = -1
            twd.Nodes(0).Nodes.Add(ndGeneral)

            Do
                '找出相同分類中的最佳節點，只處理一個符合的結果
                If LastTreeID <> rc.Fields("樹狀結構ID").Value Then
                    pathname = GetNodePath(rc.Fields("樹狀結構ID").Value, rc.Fields("NodeID").Value)
                    If pathname.Length > 0 Then
                        ndNode = New TreeNode
                        ndNode.Text = pathname
                        ndNode.Tag = 文章結構 & "/" & rc.Fields("樹狀結構ID").Value & "/" & rc.Fields("NodeID").Value
                        ndGeneral.Nodes.Add(ndNode)

                        ndTmp = New TreeNode
                        ndTmp.Text = "Loading..."
                        ndTmp.Tag = -1
                        ndNode.Nodes.Add(ndTmp)
                        LastTreeID = rc.Fields("樹狀結構ID").Value
                    End If
                End If

                rc.MoveNext()
            Loop Until rc.EOF

        End If
        rc.Close()


        'Corer with [Selection]
        If slClip.Length <> 0 Then
            ' Two sets of 字詞釋義 nodes are merged: nodes that have a markup anywhere and whose name
            ' contains the selected text, and nodes with a markup inside the selection that is
            ' longer than zero characters. UNION drops rows found by both.
            strSql = "SELECT 樹狀結構.樹狀結構ID, 樹狀結構.節點ID, 樹狀結構.名稱 "
            strSql = strSql & "FROM (樹狀結構 INNER JOIN 文件標誌 ON (樹狀結構.節點ID = 文件標誌.NodeID) AND (樹狀結構.樹狀結構ID = 文件標誌.樹狀結構ID)) INNER JOIN 知識結構 ON 文件標誌.樹狀結構ID = 知識結構.ID "
            strSql = strSql & "WHERE(((知識結構.類型) = " & 字詞釋義 & ")) "
            strSql = strSql & "GROUP BY 樹狀結構.樹狀結構ID, 樹狀結構.節點ID, 樹狀結構.名稱 "
            ' Double quotes in the selection are doubled so they stay inside the Like string, and
            ' * on both sides makes it a contains-match.
            strSql = strSql & "HAVING (((樹狀結構.名稱) Like ""*" & Replace(slClip, """", """""") & "*"")) "
            strSql = strSql & "ORDER BY 樹狀結構.樹狀結構ID, 樹狀結構.名稱"
            pathnode = "SELECT 樹狀結構.樹狀結構ID, 樹狀結構.節點ID, 樹狀結構.名稱 "
            pathnode = pathnode & "FROM (知識結構 INNER JOIN 樹狀結構 ON 知識結構.ID = 樹狀結構.樹狀結構ID) INNER JOIN 文件標誌 ON (樹狀結構.節點ID = 文件標誌.NodeID) AND (樹狀結構.樹狀結構ID = 文件標誌.樹狀結構ID) "
            pathnode = pathnode & "WHERE [文件標誌.文件ID] = " & ds.ID & " "
            pathnode = pathnode & "AND [文件標誌.起始檔案] = " & ds.FileID & " "
            pathnode = pathnode & "AND [文件標誌.終結檔案] = " & ds.FileID & " "
            pathnode = pathnode & "AND [文件標誌.起始位置] >= " & SelStart & " "
            pathnode = pathnode & "AND [文件標誌.終結位置] <= " & SelEnd & " "
            pathnode = pathnode & "AND [文件標誌.終結位置] > [文件標誌.起始位置] "
            pathnode = pathnode & "AND [知識結構.類型] = " & 字詞釋義 & " "
            pathnode = pathnode & "ORDER BY 知識結構.名稱, 文件標誌.樹狀結構ID, 文件標誌.終結位置, 文件標誌.起始位置 DESC"
            strSql = "(" & strSql & ") UNION (" & pathnode & ")"

            rc = dbVALNEVIK.OpenRecordset(strSql)

            If rc.RecordCount <> 0 Then
                ndCoref.Text = "字詞釋義"
                ndCoref.Tag = -1
                twd.Nodes(0).Nodes.Add(ndCoref)

                Do
                    pathname = GetNodePath(rc.Fields("樹狀結構ID").Value, _
                                           rc.Fields("節點ID").Value)
                    If pathname.Length > 0 Then
                        ndNode = New TreeNode
                        ndNode.Text = pathname
                        ndNode.Tag = 字詞釋義 & "/" & rc.Fields("樹狀結構ID").Value & "/" & rc.Fields("節點ID").Value

                        ndCoref.Nodes.Add(ndNode)

                        ndTmp = New TreeNode
                        ndTmp.Text = "Loading..."
                        ndTmp.Tag = -1
                        ndNode.Nodes.Add(ndTmp)
                    End If
                    rc.MoveNext()
                Loop Until rc.EOF
            End If
            rc.Close()

        End If

        '選取所有相關資料(起訖檔案需相同,類別=4 情境指涉)
        strSql = "SELECT 知識結構.名稱, 樹狀結構.樹狀結構ID, 樹狀結構.節點ID "
        ' Markups are matched through their tree's template: 知識結構_1 is the marked tree, and its 範本
        ' row must be of type 情境指涉範本, whose 名稱 becomes the heading. Only leaf nodes, with Son =
        ' -1, marked inside the selection are listed.
        strSql = strSql & "FROM ((知識結構 AS 知識結構_1 INNER JOIN 知識結構 ON 知識結構_1.範本 = 知識結構.ID) INNER JOIN 樹狀結構 ON 知識結構_1.ID = 樹狀結構.樹狀結構ID) INNER JOIN 文件標誌 ON (樹狀結構.節點ID = 文件標誌.NodeID) AND (樹狀結構.樹狀結構ID = 文件標誌.樹狀結構ID) "
        strSql = strSql & "WHERE [文件標誌.文件ID] = " & ds.ID & " "
        strSql = strSql & "AND [文件標誌.起始檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [文件標誌.終結檔案] = " & ds.FileID & " "
        strSql = strSql & "AND [文件標誌.起始位置] >= " & SelStart & " "
        strSql = strSql & "AND [文件標誌.終結位置] <= " & SelEnd & " "
        strSql = strSql & "AND [知識結構.類型] = " & 情境指涉範本 & " "
        strSql = strSql & "AND [樹狀結構.Son] =-1 "     ' Show All Leaf only
        strSql = strSql & "ORDER BY 知識結構.名稱, 文件標誌.樹狀結構ID, 文件標誌.終結位置, 文件標誌.起始位置 DESC"
        rc = dbVALNEVIK.OpenRecordset(strSql)

        If rc.RecordCount <> 0 Then
            ndContext.Text = "情境指涉"
            ndContext.Tag = -1
            twd.Nodes(0).Nodes.Add(ndContext)
            ctxName = ""

            Do
                ' Rows are sorted by template name first, so a new heading starts each time the
                ' name changes and all nodes of one template land under it.
                If rc.Fields("名稱").Value <> ctxName Then
                    ctxName = rc.Fields("名稱").Value
                    ndName = New TreeNode
                    ndName.Text = ctxName
                    ndName.Tag = -1
                    ndContext.Nodes.Add(ndName)
                End If

                pathname = GetNodePath(rc.Fields("樹狀結構ID").Value, _
                                       rc.Fields("節點ID").Value)

                If pathname.Length > 0 Then
                    ndNode = New TreeNode
                    ndNode.Text = pathname
                    ndNode.Tag = 情境指涉 & "/" & rc.Fields("樹狀結構ID").Value & "/" & rc.Fields("節點ID").Value
                    ndName.Nodes.Add(ndNode)

                    ndTmp = New TreeNode
                    ndTmp.Text = "Loading..."
                    ndTmp.Tag = -1
                    ndNode.Nodes.Add(ndTmp)
                End If
                rc.MoveNext()
            Loop Until rc.EOF

        End If
        rc.Close()

        ' Each level is expanded only when it received children; a heading whose rows all gave
        ' empty paths stays collapsed.
        If twd.Nodes(0).GetNodeCount(False) <> 0 Then
            twd.Nodes(0).Expand()
        End If

        If ndGeneral.GetNodeCount(False) <> 0 Then
            ndGeneral.Expand()
        End If

        If ndCoref.GetNodeCount(False) <> 0 Then
            ndCoref.Expand()
        End If

        If ndContext.GetNodeCount(False) <> 0 Then
            ndContext.Expand()
        End If

        frmRetrieval.BringToFront()
    End Sub


    '要求列示結果
    Public Sub RetrievalTree(ByVal TreeMode As Integer, ByVal TreeId As Integer, ByVal NodeId As Integer)
        ' Shows NodeId of tree TreeId in a tree view: the tree's current tab is used if it has
        ' one, otherwise the tree goes to a free tab through the frmCatalog put handler chosen by
        ' TreeMode. With no free tab a message is shown and nothing more happens.
        Dim tf As Integer
        Dim tt As Integer

        Call GetTreeFolderAndTab(TreeId, tf, tt)

        If tf = -1 Then
            '如果沒有任一Folder，則保留一個新分類
            Call GetFreeTreeFolderAndtab(tf, tt)
            If tf = -1 Then
                'message for no more room
                Dim Msg As String
                Dim Title As String
                Dim Style As Integer
                Title = "知識結構夾已滿"
                Msg = "知識結構已滿，請先清除!"
                Style = MB_OK
                MsgBox(Msg, Style, Title)
                Exit Sub
            Else
                '放置到指定的Tab中
                frmCatalog.ctfIndex = tf
                frmCatalog.cttIndex = tt

                '依複製類別將知識複製到自由Tab
                Select Case TreeMode
                    Case 文章結構
                        Tree.ID = TreeId
                        Tree.Style = 文章結構
                        Tree.Caption = GetTreeName(TreeId)
                        ' TreeFdOpt packs both indexes into one number, tf * 4 + tt, so tf 1 and
                        ' tt 2 give 6.
                        TreeFdOpt = tf * 4 + tt

                        Call frmCatalog.cmdTreePut_Click(frmCatalog.cmdTreePut, Nothing)

                    Case 字詞釋義
                        Dictionary.ID = TreeId
                        Dictionary.Style = 字詞釋義
                        Dictionary.Caption = GetTreeName(TreeId)
                        TreeFdOpt = tf * 4 + tt

                        Call frmCatalog.cmdTreePut_Click(frmCatalog.cmdDicPut, Nothing)
                    Case 情境指涉
                        Context.ID = TreeId
                        Context.Style = 2
                        Context.Caption = GetTreeName(TreeId)
                        TreeFdOpt = tf * 4 + tt

                        frmCatalog.tabContextList.SelectedIndex = 0
                        Call frmCatalog.cmdTreePut_Click(frmCatalog.cmdContextPut, Nothing)
                End Select
            End If
        End If

        'the Treeeview currently select is in tf,tt
        TreeFolder(tf).tabTree.SelectedIndex = tt
        ' From here tf, tt name the tab holding the tree, either the one found or the one just
        ' handed to the put handler, so ExpandNode opens the path there.
        With Window.tlstTree(tf, tt)
            ExpandNode(Window.tlstTree(tf, tt), TreeId, NodeId)
            'Switch Focus
            .Focus()
            GlobalCode.TreeFolder(tf).BringToFront()
        End With
    End Sub

    '要求列示文件
    Public Sub RetrievalDoc2(ByVal DocId As Integer, ByVal BeginFile As Integer, ByVal BeginPos As Integer, ByVal EndFile As Integer, ByVal EndPos As Integer)
        Dim df As Integer
        Dim dt As Integer

        ' Finds the folder and tab showing DocId, puts the document there if needed, then selects
        ' the range.
        Call GetDocFolderAndTab(DocId, df, dt)

        If df = -1 Then
            Call GetFreeDocFolderAndTab(df, dt)
            If df = -1 Then
                MsgBox("文件夾已滿，請先清除!", MB_OK, "文件夾已滿")
                Exit Sub
            End If
            '放置到指定的Tab中
            frmCatalog.cdfIndex = df
            frmCatalog.cdtIndex = dt
            Doc.ID = DocId
            Doc.Caption = GetDocName(DocId)
            ' DocFdOpt uses the same packing as TreeFdOpt: df 2 and dt 3 give 11.
            DocFdOpt = df * 4 + dt

            Call frmCatalog.cmdDocPut_Click(frmCatalog.cmdDocPut, Nothing)
        End If

        DocFolder(df).tabDoc.SelectedIndex = dt
        ' The range starts in BeginFile, which is loaded when the tab shows another file.
        If dState(df, dt).FileID <> BeginFile Then
            dState(df, dt).FileID = BeginFile
            dState(df, dt).FileName = GetTextFileName(DocId, BeginFile)
            LoadFile(df, dt)
        End If
        ' BeginPos and EndPos are both applied within the text loaded for BeginFile.
        HighlightATX(atxDoc(df, dt), BeginPos, EndPos)
        atxDoc(df, dt).Focus()
        DocFolder(df).BringToFront()
    End Sub

End Module
