''' <summary>
''' Shows one knowledge-structure folder as an MDI child, with four tree views on tab pages, and
''' keeps the shared folder and page globals and the per-folder state arrays in step with it. Load
''' takes its folder and page from the current globals, registers its trees in tlstTree and switches
''' the folder's menu item to its close label. Closing undoes each of these and hands the current
''' folder to the other open folder, or to none. Trees fill lazily: a node with children carries a
''' placeholder, which BeforeExpand swaps for rows read through tbTree's Node index. Picking a tab,
''' or activating the window while another folder is current, makes this folder current again.
''' </summary>
Public Class frmTree
    Dim fIndex As Integer       '視窗的知識結構夾
    ''' <summary>
    ''' tIndex follows the selected tab, so it indexes both tlstTree and tState for this folder's
    ''' current page.
    ''' </summary>
    Dim tIndex As Integer       '視窗的知識結構頁面索引

    Private Sub frmTree_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' As in frmDoc, the globals are copied only when another folder becomes current.
        If tfIndex <> fIndex Then
            tfIndex = fIndex
            ttIndex = tIndex
        End If
    End Sub

    Private Sub frmTree_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        ' The same closing rules as frmDoc: the parent's unload query first, then this folder's own.
        If e.CloseReason = CloseReason.MdiFormClosing Then
            ' Once the parent's query has run, an MDI_CLOSE that is still unset means the user
            ' declined, so this child stays open too.
            If Not MDI_CLOSE Then
                Call MDIForm_QueryUnload()
            End If
            If Not MDI_CLOSE Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' When MDI_CLOSE is set the parent has already confirmed, so CloseTree's prompt is
        ' skipped.
        If Not MDI_CLOSE Then
            If Not CloseTree() Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        Select Case fIndex
            Case 0
                ' Puts the menu item back to its open label, the reverse of what Load sets.
                MDICDP.FileKnowledgeMenuItem1.Text = "開啟知識結構夾一"
            Case 1
                MDICDP.FileKnowledgeMenuItem2.Text = "開啟知識結構夾二"
        End Select

        tfState(fIndex).Opened = 0

        ' The look-ups pass over trees that are Nothing, so a closed folder's trees go too.
        For i = 0 To 3
            tState(fIndex, i).Visible = False
            tState(fIndex, i).Caption = ""
            tlstTree(fIndex, i) = Nothing
        Next i

        If tfIndex = fIndex Then            '若關閉(現時知識結構夾)
            ' With folders 0 and 1 only, 1 - tfIndex is the other folder: closing folder 0 checks
            ' folder 1, and the reverse.
            If tfState(1 - tfIndex).Opened Then
                tfIndex = 1 - tfIndex       '設定另一紙夾為現時知識結構夾
                ttIndex = TreeFolder(tfIndex).tIndex
            Else
                tfIndex = -1                '設定無紙夾為現時知識結構夾
                ttIndex = 0
            End If
        End If

        ' Runs after the globals are settled, so it sees the folder that is current after this one
        ' closes.
        Call UpdateFolderStatus()
    End Sub

    Private Sub frmTree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The folder and page indexes are taken from the current globals at load.
        fIndex = tfIndex
        tIndex = ttIndex

        Me.MdiParent = MDICDP
        Select Case fIndex
            Case 0
                Me.Text = "知識結構夾一"
                MDICDP.FileKnowledgeMenuItem1.Text = "關閉知識結構夾一"
            Case 1
                Me.Text = "知識結構夾二"
                MDICDP.FileKnowledgeMenuItem2.Text = "關閉知識結構夾二"
        End Select

        tfState(fIndex).Opened = True
        Call SetTreePos(fIndex, ArrangeMode)
        tabTree.Left = 4
        tabTree.Top = 4

        TreeView1.Left = 4
        TreeView1.Top = 4
        TreeView2.Left = 4
        TreeView2.Top = 4
        TreeView3.Left = 4
        TreeView3.Top = 4
        TreeView4.Left = 4
        TreeView4.Top = 4

        ' The selected node stays visible while focus is in another window.
        TreeView1.HideSelection = False
        TreeView2.HideSelection = False
        TreeView3.HideSelection = False
        TreeView4.HideSelection = False

        ' The tab pages must stay in the order TreeView1 to TreeView4, because
        ' tabTree.SelectedIndex serves as the page index into this array.
        tlstTree(fIndex, 0) = TreeView1
        tlstTree(fIndex, 1) = TreeView2
        tlstTree(fIndex, 2) = TreeView3
        tlstTree(fIndex, 3) = TreeView4
    End Sub

    Private Sub frmTree_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Leaves a 4-pixel margin on every side, which matches the Left and Top of 4 set at load.
        tabTree.Width = Me.ClientSize.Width - 8
        tabTree.Height = Me.ClientSize.Height - 8

        ' Each tree is 16 narrower and 32 shorter than the tab's client area: 376 by 260 when that
        ' area is 392 by 292.
        TreeView1.Width = tabTree.ClientSize.Width - 16
        TreeView1.Height = tabTree.ClientSize.Height - 32
        TreeView2.Width = TreeView1.Width
        TreeView2.Height = TreeView1.Height
        TreeView3.Width = TreeView1.Width
        TreeView3.Height = TreeView1.Height
        TreeView4.Width = TreeView1.Width
        TreeView4.Height = TreeView1.Height
    End Sub

    ''' <summary>
    ''' Asks at most once, as frmDoc.CloseDoc does, and returns False when the user cancels.
    ''' </summary>
    Private Function CloseTree() As Boolean
        Dim i As Integer

        ' Only visible trees count, so when none of the four is visible True comes back without a
        ' prompt.
        For i = 0 To 3
            If tState(fIndex, i).Visible Then
                Dim Msg As String
                Dim fTitle As String = ""

                Select Case fIndex
                    Case 0
                        fTitle = "一"
                    Case 1
                        fTitle = "二"
                End Select
                Msg = "關閉知識結構夾" & fTitle & "會清除紙夾中所有的知識結構。"
                Msg = Msg & "您確定要關閉嗎？"
                If MsgBox(Msg, vbOKCancel + vbQuestion, "關閉知識結構夾") = vbCancel Then
                    Return False
                End If
                Exit For
            End If
        Next i

        Return True
    End Function

    Private Sub tabTree_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabTree.SelectedIndexChanged
        tIndex = tabTree.SelectedIndex
        ' Picking a tab makes this folder and page current, whichever folder was current before.
        tfIndex = fIndex
        ttIndex = tIndex
        ' The entry is Nothing once its folder has been closed.
        If tlstTree(fIndex, tIndex) IsNot Nothing Then
            tlstTree(fIndex, tIndex).Select()
        End If
        Activate()
    End Sub

    ''' <summary>
    ''' Replaces the Loading... placeholder (Tag -1) that LoadTree leaves with the node's children:
    ''' its Son, then each Brother in turn, until -1.
    ''' </summary>
    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand, TreeView2.BeforeExpand, TreeView3.BeforeExpand, TreeView4.BeforeExpand
        Dim ndNew As TreeNode
        Dim ndTmp As TreeNode
        ' The tree's Tag gives the first key of the Node index, so each of the four trees reads
        ' only its own rows from the shared table.
        Dim TreeId As Integer = sender.Tag
        Dim ChildID As Integer

        ' A node whose first child is not the placeholder has already been filled, so expanding it
        ' again reads nothing.
        If e.Node.Nodes.Count = 0 OrElse CInt(e.Node.FirstNode.Tag) <> -1 Then Exit Sub
        e.Node.Nodes.Clear()

        tbTree.Index = "Node"
        ' Finds the parent's row by tree ID and node ID, and its Son field gives the first child.
        tbTree.Seek("=", TreeId, e.Node.Tag)
        ChildID = tbTree.Fields("Son").Value
        Do While ChildID <> -1
            tbTree.Seek("=", TreeId, ChildID)
            ' A child ID with no row ends the walk, so no fields are read from a row that was not
            ' found.
            If tbTree.NoMatch Then Exit Do
            ndNew = New TreeNode
            ndNew.Text = tbTree.Fields("名稱").Value
            ndNew.Tag = tbTree.Fields("節點ID").Value
            ' Only a child whose Son is above zero gets a placeholder, so only such a child shows
            ' an expand mark.
            If tbTree.Fields("Son").Value > 0 Then
                ndTmp = New TreeNode
                ndTmp.Text = "Loading..."
                ndTmp.Tag = -1
                ndNew.Nodes.Add(ndTmp)
            End If
            e.Node.Nodes.Add(ndNew)
            ' The walk follows each Brother, so children appear in the table's sibling order, and
            ' a Brother of -1 ends the loop.
            ChildID = tbTree.Fields("Brother").Value
        Loop
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick, TreeView2.NodeMouseDoubleClick, TreeView3.NodeMouseDoubleClick, TreeView4.NodeMouseDoubleClick
        ' A context template's nodes are looked up through the contexts that use the template.
        If tState(fIndex, tIndex).Style = 情境指涉範本 Then
            Call tbrDoc_Lookup()
        Else
            Call tbrDoc_Lookup2()
        End If
    End Sub
End Class
