''' <summary>
''' Checks the main window's commands: folder layouts and order, the tool and status bars, copy,
''' font size and colours, and the prompt on exit. Arrange queues a handler before the menu click
''' that opens the modal 排列結構夾及文件夾 box. The click does not return until the harness's timer has run
''' that handler and the box has closed. A layout is checked through the offsets of the second
''' folder of each kind from the first.
''' </summary>
Public Class WindowTests
    ''' <summary>
    ''' Picks a layout in 排列結構夾及文件夾 by a click on its sample, and answers with a button.
    ''' </summary>
    Private Sub Arrange(ByVal sample As Microsoft.VisualBasic.PowerPacks.Shape, ByVal button As String)
        OnDialog(Sub(f)
                     ' Clicks 5 pixels in from the sample's top-left corner, which is inside its
                     ' bounds, before pressing the button.
                     MouseClick(frmArrange.ShapeContainer1, sample.Bounds.Left + 5, sample.Bounds.Top + 5)
                     Press(f, button)
                 End Sub)
        Click(MDICDP.WindowsMenu)
        Click(MDICDP.WindowFdArrangeMenuItem)
    End Sub

    <Fact>
    Public Sub EachLayoutPlacesTheOpenFolders()
        RunOnLibrary(Sub()
                         ' Opens the second folder of each kind as well as the first, so that each
                         ' layout has folders to move.
                         For Each item In {MDICDP.FileKnowledgeMenuItem1, MDICDP.FileKnowledgeMenuItem2, MDICDP.FileDocMenuItem1, MDICDP.FileDocMenuItem2}
                             Click(item)
                         Next
                         Dim w = valnevikWidth, h = valnevikHeight
                         ' Each entry gives the expected offsets of folder 2 from folder 1: left
                         ' and top for the structure folders, then for the document folders.
                         ' Sample 1 stacks them and sample 2 drops the second pair by half the
                         ' height. Sample 3 cascades by 3% of the width and 5% of the height,
                         ' which is 30 and 40 for a 1000 by 800 window. Sample 4 puts both second
                         ' folders at half the height.
                         Dim layouts = {
                             (frmArrange.picArrange1, {0, 0, 0, 0}),
                             (frmArrange.picArrange2, {0, 0, 0, h \ 2}),
                             (frmArrange.picArrange3, {CInt(w * 0.03), CInt(h * 0.05), CInt(w * 0.03), CInt(h * 0.05)}),
                             (frmArrange.picArrange4, {0, CInt(h / 2), 0, h \ 2})}
                         For i = 0 To 3
                             Arrange(layouts(i).Item1, "確定")
                             Assert.Equal(i, ArrangeMode)
                             Assert.Equal(layouts(i).Item2, {TreeFolder(1).Left - TreeFolder(0).Left, TreeFolder(1).Top,
                                                             DocFolder(1).Left - DocFolder(0).Left, DocFolder(1).Top})
                             ' In every layout the document folders start at TREE_PERCENT of the
                             ' width.
                             Assert.Equal(CInt(w * TREE_PERCENT), DocFolder(0).Left)
                         Next
                         ' Cancel keeps mode 3, although the click on TreeRect1 has hidden the
                         ' fourth sample's border.
                         Arrange(frmArrange.TreeRect1, "取消")
                         Assert.Equal(3, ArrangeMode)
                         Assert.False(frmArrange.BorArrange4.Visible)

                         frmCatalog.BringToFront()
                         Click(MDICDP.WindowTreeDocMenuItem)
                         Dim order = frmCatalog.Parent.Controls
                         ' A higher child index lies further back in the z-order, so the menu item
                         ' must put the catalog behind both kinds of folder.
                         Assert.True(order.GetChildIndex(frmCatalog) > Math.Max(order.GetChildIndex(TreeFolder(0)), order.GetChildIndex(DocFolder(1))))
                     End Sub)
    End Sub

    <Fact>
    Public Sub BarsCopyFontAndColoursFollowTheirCommands()
        RunOnLibrary(Sub()
                         Click(MDICDP.ToolBarToolStripMenuItem)
                         Click(MDICDP.StatusBarToolStripMenuItem)
                         ' Each bar item toggles its bar: the first click hides it and the second
                         ' shows it again.
                         Assert.False(MDICDP.ToolStrip.Visible Or MDICDP.StatusStrip.Visible)
                         Click(MDICDP.ToolBarToolStripMenuItem)
                         Click(MDICDP.StatusBarToolStripMenuItem)
                         Assert.True(MDICDP.ToolStrip.Visible And MDICDP.StatusStrip.Visible)

                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         Dim atx = atxDoc(0, 0)
                         DocFolder(0).Activate()
                         atx.Select()
                         ' An empty selection is copied first; the clipboard must end up with the
                         ' next copy's 4 characters, 少典之子.
                         atx.Select(4, 0)
                         Click(MDICDP.CopyToolStripMenuItem)
                         atx.Select(4, 4)
                         Click(MDICDP.CopyToolStripMenuItem)
                         Assert.Equal("少典之子", Clipboard.GetText())

                         MDICDP.ddFontSize.ShowDropDown()
                         Click(MDICDP.ddFontSize.DropDownItems(3))
                         Assert.Equal("18", MDICDP.ddFontSize.Text)
                         Assert.Equal(18, CInt(atx.SelectionFont.Size))

                         ' Clicking the colour button applies its current colour, red here.
                         ' Opening the list afterwards must leave black as both the tool's colour
                         ' and the selection's colour.
                         Click(MDICDP.ddTextColor)
                         Assert.Equal(Color.Red.ToArgb(), atx.SelectionColor.ToArgb())
                         MDICDP.ddTextColor.ShowDropDown()
                         Application.DoEvents()
                         Assert.Equal(Color.Black.ToArgb(), MDICDP.txtTextColor.BackColor.ToArgb())
                         Assert.Equal(Color.Black.ToArgb(), atx.SelectionColor.ToArgb())
                         Click(MDICDP.ddMarkupColor)
                         Assert.Equal(Color.Black.ToArgb(), MDICDP.txtMarkupColor.BackColor.ToArgb())
                     End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksWhileAFolderHoldsADocument()
        RunOnLibrary(Sub()
                         PutDoc("五帝本紀", frmCatalog.optFdDoc1_1)
                         Dim main = MDICDP
                         ' The first exit prompt is answered with Cancel; the second gets the
                         ' harness's default OK.
                         Answer("Cancel")
                         Click(main.ExitToolStripMenuItem)
                         Assert.Contains("您確定要離開本系統嗎", Boxes.Single())
                         Assert.False(main.IsDisposed)
                         Assert.False(DocFolder(0).IsDisposed)
                         Click(main.ExitToolStripMenuItem)
                         Assert.Equal(2, Boxes.Count)
                         Assert.True(main.IsDisposed)
                     End Sub)
    End Sub
End Class
