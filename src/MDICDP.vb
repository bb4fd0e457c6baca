' Main MDI parent window. On load it makes sure the database exists in the user's documents
' folder, opens it through DAO and keeps its recordsets in shared variables, then resets the
' shared open-state arrays and indexes for two document folders and two tree folders. The menu
' handlers create, show, hide or close those child forms, reading the state arrays to decide
' whether a click opens or closes. Arrange, markup and text-format actions work on the folder and
' tab picked out by the shared indexes.
Imports Microsoft.Office.Interop.Access.Dao

Public Class MDICDP
    Private m_ChildFormNumber As Integer

    ''' <summary>
    ''' The Tag holds "關閉" while the catalog is hidden and "開啟" while it is shown. The form is only
    ''' hidden and shown, never recreated, so the same instance keeps its contents. The menu Text
    ''' always names the action the next click will take.
    ''' </summary>
    Private Sub ShowCatalog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileCatalogMenuItem.Click
        If FileCatalogMenuItem.Tag = "關閉" Then
            frmCatalog.Show()

            FileCatalogMenuItem.Tag = "開啟"
            FileCatalogMenuItem.Text = "關閉目錄夾"
        Else
            frmCatalog.Hide()

            FileCatalogMenuItem.Tag = "關閉"
            FileCatalogMenuItem.Text = "開啟目錄夾"
        End If
    End Sub

    ''' <summary>
    ''' Unlike the catalog, this form starts hidden after Load, so the first click shows it;
    ''' MdiParent is set again before every Show.
    ''' </summary>
    Private Sub ShowRetrieval(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileRetrievalMenuItem.Click
        If FileRetrievalMenuItem.Tag = "關閉" Then
            frmRetrieval.MdiParent = Me
            frmRetrieval.Show()

            FileRetrievalMenuItem.Tag = "開啟"
            FileRetrievalMenuItem.Text = "關閉檢索夾"
        Else
            frmRetrieval.Hide()

            FileRetrievalMenuItem.Tag = "關閉"
            FileRetrievalMenuItem.Text = "開啟檢索夾"
        End If
    End Sub

    Private Sub ShowDoc1(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileDocMenuItem1.Click, OpenToolStripButton.Click
        ' A fresh frmDoc is built each time slot 0 is opened. dfIndex is pointed at this slot, and
        ' the arrange and text-format handlers later read it.
        If dfState(0).Opened = 0 Then
            dfIndex = 0
            DocFolder(dfIndex) = New frmDoc
            ' A folder is made an MDI child before it is shown: under Mono, one that becomes a child
            ' only in its Load is given a new window, and the old one is painted after it has closed.
            DocFolder(dfIndex).MdiParent = Me
            DocFolder(dfIndex).Show()
        Else
            ' An open folder is closed rather than hidden, so the next open builds a new instance.
            DocFolder(0).Close()
        End If
    End Sub

    ''' <summary>
    ''' Same as ShowDoc1 for slot 1, which has no toolbar button.
    ''' </summary>
    Private Sub ShowDoc2(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileDocMenuItem2.Click
        If dfState(1).Opened = 0 Then
            dfIndex = 1
            DocFolder(dfIndex) = New frmDoc
            DocFolder(dfIndex).MdiParent = Me
            DocFolder(dfIndex).Show()
        Else
            DocFolder(1).Close()
        End If
    End Sub

    ''' <summary>
    ''' Tree folders follow the same pattern as document folders, using tfState, tfIndex and
    ''' TreeFolder.
    ''' </summary>
    Private Sub ShowTree1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileKnowledgeMenuItem1.Click
        If tfState(0).Opened = 0 Then
            tfIndex = 0
            TreeFolder(tfIndex) = New frmTree
            TreeFolder(tfIndex).MdiParent = Me
            TreeFolder(tfIndex).Show()
        Else
            TreeFolder(0).Close()
        End If
    End Sub

    Private Sub ShowTree2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileKnowledgeMenuItem2.Click
        If tfState(1).Opened = 0 Then
            tfIndex = 1
            TreeFolder(tfIndex) = New frmTree
            TreeFolder(tfIndex).MdiParent = Me
            TreeFolder(tfIndex).Show()
        Else
            TreeFolder(1).Close()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()  '結束程式
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' The copy acts on whichever control has focus inside the active MDI child.
        EditCopy(ActiveMdiChild.ActiveControl)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Visibility follows the item's Checked value as it stands when the click handler runs.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
            StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Slots are raised in order, each tree before its document folder, so the last one raised ends
    ''' on top. For example, with all four open, DocFolder(1) is in front.
    ''' </summary>
    Private Sub ShowTreeDoc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowTreeDocMenuItem.Click
        ''將所有的結構夾及文件夾都顯示在最前面
        For i As Integer = 0 To 1
            If tfState(i).Opened Then
                TreeFolder(i).BringToFront()
            End If

            If dfState(i).Opened Then
                DocFolder(i).BringToFront()
            End If
        Next
    End Sub

    Private Sub ArrangeTreeDoc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowFdArrangeMenuItem.Click
        ' ShowDialog blocks, so ArrangeMode is read only after the arrange dialog has been
        ' dismissed. The layout is applied around the most recently opened tree or document slot.
        frmArrange.ShowDialog()

        If tfState(0).Opened Or tfState(1).Opened Then
            SetTreePos(tfIndex, ArrangeMode)
        End If

        If dfState(0).Opened Or dfState(1).Opened Then
            SetDocPos(dfIndex, ArrangeMode)
        End If
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub


    Private Sub MDICDP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If another handler has already cancelled the close, the window stays and its recordsets
        ' must remain open.
        If e.Cancel Then Exit Sub

        ' The recordsets are closed before dbVALNEVIK, which owns them.
        tbDocTreeLink.Close()
        tbDocList.Close()
        tbTreeList.Close()
        dbVALNEVIK.Close()
    End Sub

    Private Sub MDICDP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 1024x768 at the screen origin becomes the restore size; the window is then maximized and
        ' shown before the slower database work starts.
        Me.Top = 0
        Me.Left = 0
        Me.Height = 768
        Me.Width = 1024
        Me.WindowState = FormWindowState.Maximized

        Me.Show()

        ' This must run first because it sets ValnevikDbFile, which the next lines open.
        createValnevikFile()

        ' Passing a table name to OpenRecordset gives a table-type recordset, which is why each
        ' Index can be set. Index picks the named index that Seek uses on that recordset.
        dbEngine = New Microsoft.Office.Interop.Access.Dao.DBEngine
        dbVALNEVIK = dbEngine.OpenDatabase(ValnevikDbFile)
        tbTreeList = dbVALNEVIK.OpenRecordset("知識結構")
        tbTreeList.Index = "primarykey"
        tbDocList = dbVALNEVIK.OpenRecordset("文件")
        tbDocList.Index = "primarykey"
        tbDocFile = dbVALNEVIK.OpenRecordset("文件檔名")
        tbDocFile.Index = "File"
        tbDocTreeLink = dbVALNEVIK.OpenRecordset("文件和知識結構的連結")

        tbTree = dbVALNEVIK.OpenRecordset("樹狀結構")

        tbMarkup = dbVALNEVIK.OpenRecordset("文件標誌")
        tbMarkup.Index = "Node"

        ' An index of -1 means no folder has been opened yet. The formatting handlers test dfIndex
        ' >= 0, so they do nothing until a document folder exists.
        Dim tf As Integer, td As Integer
        dfState(0).Opened = False
        dfState(1).Opened = False

        dfIndex = -1
        dtIndex = 0

        tfState(0).Opened = False
        tfState(1).Opened = False

        tfIndex = -1
        ttIndex = 0

        ' Each of the two folders has four tab entries, so this clears the whole 2x4 grid for both
        ' dState and tState.
        For tf = 0 To 1
            For td = 0 To 3
                dState(tf, td).Caption = ""
                dState(tf, td).Visible = False
                tState(tf, td).Caption = ""
                tState(tf, td).Visible = False
            Next
        Next

        rtIndex = -1

        ' The catalog starts visible, so its Tag and Text are set to the shown state, while the
        ' retrieval form starts in the hidden state.
        frmCatalog.Show()
        FileCatalogMenuItem.Tag = "開啟"
        FileCatalogMenuItem.Text = "關閉目錄夾"

        FileRetrievalMenuItem.Tag = "關閉"
        FileRetrievalMenuItem.Text = "開啟檢索夾"
    End Sub

    Private Sub MDICDP_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Usable child area inside the borders. For example, a 1000x700 client with a 24-pixel
        ' menu, 22-pixel status bar and 25-pixel toolbar gives 996 wide and 700-24-4-22-25 = 625
        ' high.
        valnevikWidth = Me.ClientSize.Width - 4
        valnevikHeight = Me.ClientSize.Height - MenuStrip.Height - 4
        If Me.StatusStrip.Visible Then valnevikHeight -= StatusStrip.Height
        If Me.ToolStrip.Visible Then valnevikHeight -= ToolStrip.Height
    End Sub

    Private Sub WindowsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowsMenu.Click
        ' Enabled state is recomputed on each click, so it reflects the folders that are open at
        ' that moment.
        If tfState(0).Opened Or tfState(1).Opened Or dfState(0).Opened Or dfState(1).Opened Then
            WindowTreeDocMenuItem.Enabled = True
            WindowFdArrangeMenuItem.Enabled = True
        Else

            WindowTreeDocMenuItem.Enabled = False
            WindowFdArrangeMenuItem.Enabled = False
        End If
    End Sub

    Private Sub createValnevikFile()
        ' The template is copied from the program folder only when the user's file is missing, so
        ' an existing database is never overwritten. The folder is created first if needed, since
        ' File.Copy needs it.
        Dim MyDocuments As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        ValnevikDocuments = MyDocuments & "\VALNEVIK 檔案"
        ValnevikDbFile = ValnevikDocuments & "\valnevik.accdb"

        If Not System.IO.File.Exists(ValnevikDbFile) Then
            If Not System.IO.Directory.Exists(ValnevikDocuments) Then System.IO.Directory.CreateDirectory(ValnevikDocuments)
            System.IO.File.Copy(Application.StartupPath & "\valnevik.accdb", ValnevikDbFile)
        End If
    End Sub

    Private Sub mnuLoadTextFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadTextFile.Click
        frmDocLoad.Show()
    End Sub

    Private Sub EditMarkup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMarkup.Click
        ' Markup works on the current tree and document slots and tabs named by the four indexes.
        MarkupTree(tfIndex, ttIndex, dfIndex, dtIndex)
    End Sub

    Private Sub AllowEdited_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowEdited.Click
        ' Only opened document folders are touched; the text boxes of closed slots are left as
        ' they are.
        EditMarkup.Enabled = AllowEdited.Checked

        For itf As Integer = 0 To 1
            For itd As Integer = 0 To 3
                If dfState(itf).Opened Then
                    atxDoc(itf, itd).ReadOnly = Not AllowEdited.Checked
                End If
            Next
        Next

    End Sub

    Private Sub ddMarkupColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddMarkupColor.Click
        ' The chosen color is kept as the swatch's BackColor; a cancelled dialog leaves the
        ' previous color unchanged.
        If valnevikColorDialog.ShowDialog() <> DialogResult.Cancel Then
            txtMarkupColor.BackColor = valnevikColorDialog.Color
        End If
    End Sub

    Private Sub ddFontSize_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ddFontSize.DropDownItemClicked
        ' Nothing happens when the current size is picked again. Otherwise the item text is
        ' converted with CInt, for example "12" gives a 12-point font in the box's own family, and
        ' it is applied to the selection.
        If e.ClickedItem.Text <> ddFontSize.Text Then
            ddFontSize.Text = e.ClickedItem.Text

            If dfIndex >= 0 AndAlso dState(dfIndex, dtIndex).Visible Then
                atxDoc(dfIndex, dtIndex).SelectionFont = New Font(atxDoc(dfIndex, dtIndex).Font.FontFamily _
                                    , CInt(ddFontSize.Text))
            End If

        End If
    End Sub

    Private Sub ddTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddTextColor.Click
        ' A click reapplies the swatch color without asking; choosing a new color happens when the
        ' dropdown opens.
        If dfIndex >= 0 AndAlso dState(dfIndex, dtIndex).Visible Then
            atxDoc(dfIndex, dtIndex).SelectionColor = txtTextColor.BackColor
        End If
    End Sub

    Private Sub ddTextColor_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddTextColor.DropDownOpening
        If valnevikColorDialog.ShowDialog() <> DialogResult.Cancel Then
            txtTextColor.BackColor = valnevikColorDialog.Color
            If dfIndex >= 0 AndAlso dState(dfIndex, dtIndex).Visible Then
                atxDoc(dfIndex, dtIndex).SelectionColor = txtTextColor.BackColor
            End If
        End If
    End Sub

    Private Sub mnuFirstLineIndented_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirstLineIndented.Click
        ' The check mark is toggled by hand on each click.
        mnuFirstLineIndented.Checked = Not mnuFirstLineIndented.Checked
    End Sub

    Private Sub DocumentMenu_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocumentMenu.DropDownOpening
        ' Loading a text file is allowed only while some document tab is visible.
        If NoDocVisible() Then
            mnuLoadTextFile.Enabled = False
        Else
            mnuLoadTextFile.Enabled = True
        End If
    End Sub

End Class
