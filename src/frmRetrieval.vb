' Hosts four tab pages whose TreeViews show retrieval trees, and tracks the active one through
' rtIndex and the tlstTreeR array filled on load, which every mouse, menu and expand handler
' reads. Node tags drive the behaviour: "-1" marks an inert node, "TreeMode/TreeID/NodeID" a
' structure node, and "0/DocID/BeginFile/BeginPos/EndFile/EndPos" a document node. Expanding a
' node whose first child is the "Loading..." placeholder replaces that child with document nodes
' read from the [文件標誌] table. A right-click selects a node and opens ContextMenuTree, whose first
' item is relabelled from the tag; that item, like a double-click on a document node, goes through
' LookupDoc_Click to RetrievalTree or RetrievalDoc2.
Imports Microsoft.Office.Interop.Access
Public Class frmRetrieval

    Private Sub frmRetrieval_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '樹狀圖不是被選取的了
        rtIndex = -1
    End Sub
    Private Sub frmRetrieval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定自己是 MDI Child
        Me.MdiParent = MDICDP
        '選到的樹狀圖
        rtIndex = 0
        '設定 Tab 的位置
        tabTree.Left = 4
        tabTree.Top = 4
        '設定 Treeview 的位置
        TreeView1.Left = 4
        TreeView1.Top = 4
        TreeView2.Left = 4
        TreeView2.Top = 4
        TreeView3.Left = 4
        TreeView3.Top = 4
        TreeView4.Left = 4
        TreeView4.Top = 4
        '設定反白
        TreeView1.HideSelection = False
        TreeView2.HideSelection = False
        TreeView3.HideSelection = False
        TreeView4.HideSelection = False
        'TreeView 陣列
        tlstTreeR(0) = TreeView1
        tlstTreeR(1) = TreeView2
        tlstTreeR(2) = TreeView3
        tlstTreeR(3) = TreeView4

        '設定檢索夾的大小和位置
        Me.Left = 0
        Me.Top = 0
        ' For example, a valnevikWidth of 1000 gives a width of 405.
        Me.Width = valnevikWidth * TREE_PERCENT
        Me.Height = valnevikHeight
        '移到最前面
        Me.BringToFront()
    End Sub

    Private Sub frmRetrieval_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Tab 充滿整個作用區
        tabTree.Width = ClientSize.Width - 8
        tabTree.Height = ClientSize.Height - 8
        'Treeview 是 Tab 去掉 16
        TreeView1.Width = tabTree.ClientSize.Width - 16
        TreeView1.Height = tabTree.ClientSize.Height - 32
        TreeView2.Width = TreeView1.Width
        TreeView2.Height = TreeView1.Height
        TreeView3.Width = TreeView1.Width
        TreeView3.Height = TreeView1.Height
        TreeView4.Width = TreeView1.Width
        TreeView4.Height = TreeView1.Height
    End Sub

    Private Sub tabTree_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTree.SelectedIndexChanged
        ' Keeps rtIndex in step with the visible tab, then moves focus to that tab's tree.
        rtIndex = tabTree.SelectedIndex
        If Not (tlstTreeR(rtIndex) Is Nothing) Then tlstTreeR(rtIndex).Select()
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand, TreeView2.BeforeExpand, TreeView3.BeforeExpand, TreeView4.BeforeExpand
        Dim rsTree_Doc As DAO.Recordset
        Dim SQL As String
        Dim DocID As Integer
        Dim TreeID As Integer
        Dim NodeID As Integer
        Dim TreeMode As Integer
        Dim BeginFile As Integer
        Dim BeginPos As Integer
        Dim EndFile As Integer
        Dim EndPos As Integer
        Dim FirstNode As TreeNode
        Dim strTag As String
        Dim item As String()
        ' Only a node still holding the "Loading..." placeholder is filled, so each node queries
        ' the database once; later expansions find real children and skip this block.
        If e.Node.FirstNode.Text = "Loading..." Then
            'remove the temporary node
            e.Node.FirstNode.Remove()
            strTag = e.Node.Tag
            ' An inert node loses its placeholder and gets no children.
            If strTag = "-1" Then
                Exit Sub
            End If
            ' A structure node's tag is "TreeMode/TreeID/NodeID".
            item = strTag.Split("/")
            TreeMode = item(0)
            TreeID = item(1)
            NodeID = item(2)
            SQL = "SELECT * FROM [文件標誌] "
            SQL = SQL & "WHERE [文件標誌.樹狀結構ID] = " & TreeID & " "
            SQL = SQL & "AND [文件標誌.NodeID] = " & NodeID & " "

            rsTree_Doc = dbVALNEVIK.OpenRecordset(SQL)
            ' Do...Loop Until tests EOF only after the body, so this check keeps an empty result
            ' from reading the fields of a record that is not there.
            If rsTree_Doc.RecordCount <> 0 Then
                Do
                    DocID = rsTree_Doc.Fields("文件ID").Value
                    BeginFile = rsTree_Doc.Fields("起始檔案").Value
                    BeginPos = rsTree_Doc.Fields("起始位置").Value
                    EndFile = rsTree_Doc.Fields("終結檔案").Value
                    EndPos = rsTree_Doc.Fields("終結位置").Value


                    FirstNode = New TreeNode
                    FirstNode.Text = GetDocName(DocID)
                    ' The leading 0 is what LookupDoc_Click, RetrievalDoc and
                    ' ContextMenuTree_Opening test to treat the node as a document.
                    FirstNode.Tag = "0/" & DocID & "/" & BeginFile & "/" & BeginPos & "/" & EndFile & "/" & EndPos
                    e.Node.Nodes.Add(FirstNode)
                    rsTree_Doc.MoveNext()
                Loop Until rsTree_Doc.EOF
            End If
            rsTree_Doc.Close()
        End If
    End Sub
    Private Sub TreeView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseClick, TreeView2.MouseClick, TreeView3.MouseClick, TreeView4.MouseClick
        Dim tRightNode As TreeNode
        Dim tlstTree As TreeView

        ' The tree comes from rtIndex, not sender, which matches because only the visible tab's
        ' tree can be clicked.
        tlstTree = tlstTreeR(rtIndex)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tRightNode = tlstTree.GetNodeAt(e.X, e.Y)
            ' Selecting the node first lets ContextMenuTree_Opening and LookupDoc_Click read it
            ' through SelectedNode; a click on empty space clears the selection and shows no menu.
            tlstTree.SelectedNode = tRightNode
            If tRightNode Is Nothing Then Exit Sub
            '設定查閱的內容
            ContextMenuTree.Show(tlstTree, New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick, TreeView2.NodeMouseDoubleClick, TreeView3.NodeMouseDoubleClick, TreeView4.NodeMouseDoubleClick
        RetrievalDoc()
    End Sub
    ''' <summary>
    ''' A double-click on a document node opens it as 查閱 does; other nodes just expand.
    ''' </summary>
    Private Sub RetrievalDoc()
        Dim ndSelected As TreeNode = tlstTreeR(rtIndex).SelectedNode
        If ndSelected IsNot Nothing AndAlso CStr(ndSelected.Tag).StartsWith("0/") Then
            LookupDoc_Click(LookupDoc, EventArgs.Empty)
        End If
    End Sub
    Private Sub LookupDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LookupDoc.Click
        Dim tlstTree As TreeView
        Dim strTag As String
        Dim item As String()
        Dim NodeID As Integer
        Dim TreeID As Integer
        Dim TreeMode As Integer
        Dim DocID As Integer
        Dim BeginFile As Integer
        Dim BeginPos As Integer
        Dim EndFile As Integer
        Dim EndPos As Integer
        tlstTree = tlstTreeR(rtIndex)
        If tlstTree.SelectedNode Is Nothing Then Exit Sub
        strTag = tlstTree.SelectedNode.Tag
        If strTag = "-1" Then Exit Sub
        item = strTag.Split("/")
        TreeMode = item(0)
        ' A nonzero first field means a structure node. For tag "0/12/1/300/2/40" the Else branch
        ' calls RetrievalDoc2(12, 1, 300, 2, 40).
        If TreeMode <> 0 Then
            TreeID = item(1)
            NodeID = item(2)
            RetrievalTree(TreeMode, TreeID, NodeID)
        Else
            DocID = item(1)
            BeginFile = item(2)
            BeginPos = item(3)
            EndFile = item(4)
            EndPos = item(5)
            RetrievalDoc2(DocID, BeginFile, BeginPos, EndFile, EndPos)
        End If
    End Sub
    Private Sub ContextMenuTree_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuTree.Opening
        Dim tlstTree As TreeView
        Dim strTag As String
        Dim item() As String
        Dim flag As Integer
        tlstTree = tlstTreeR(rtIndex)
        strTag = tlstTree.SelectedNode.Tag
        If strTag = "-1" Then
            ' Items(0) is the lookup entry; an inert node gets the plain label and the entry
            ' cannot be chosen.
            ContextMenuTree.Items(0).Text = "查閱"
            ContextMenuTree.Items(0).Enabled = False
            Exit Sub
        Else
            ContextMenuTree.Items(0).Enabled = True
        End If

        item = strTag.Split("/")
        flag = item(0)
        ' The label names the target: a document for mode 0, a knowledge structure for any other
        ' mode.
        If flag = 0 Then
            ContextMenuTree.Items(0).Text = "查閱文件"
        Else
            ContextMenuTree.Items(0).Text = "查閱知識結構"
        End If
    End Sub
End Class
