<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDICDP
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDICDP))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileCatalogMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileKnowledgeMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileKnowledgeMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileDocMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileDocMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileRetrievalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMarkup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllowEdited = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KnowlegeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadTextFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFirstLineIndented = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowTreeDocMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowFdArrangeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ddMarkupColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.txtMarkupColor = New System.Windows.Forms.ToolStripTextBox()
        Me.ddFontSize = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ddTextColor = New System.Windows.Forms.ToolStripSplitButton()
        Me.txtTextColor = New System.Windows.Forms.ToolStripTextBox()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.valnevikColorDialog = New System.Windows.Forms.ColorDialog()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.KnowlegeMenu, Me.DocumentMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(741, 28)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileCatalogMenuItem, Me.FileKnowledgeMenuItem1, Me.FileKnowledgeMenuItem2, Me.FileDocMenuItem1, Me.FileDocMenuItem2, Me.FileRetrievalMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(71, 24)
        Me.FileMenu.Text = "檔案(&F)"
        '
        'FileCatalogMenuItem
        '
        Me.FileCatalogMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileCatalogMenuItem.Name = "FileCatalogMenuItem"
        Me.FileCatalogMenuItem.Size = New System.Drawing.Size(206, 24)
        Me.FileCatalogMenuItem.Text = "開啟目錄夾"
        '
        'FileKnowledgeMenuItem1
        '
        Me.FileKnowledgeMenuItem1.Name = "FileKnowledgeMenuItem1"
        Me.FileKnowledgeMenuItem1.Size = New System.Drawing.Size(206, 24)
        Me.FileKnowledgeMenuItem1.Text = "開啟知識結構夾一"
        '
        'FileKnowledgeMenuItem2
        '
        Me.FileKnowledgeMenuItem2.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileKnowledgeMenuItem2.Name = "FileKnowledgeMenuItem2"
        Me.FileKnowledgeMenuItem2.Size = New System.Drawing.Size(206, 24)
        Me.FileKnowledgeMenuItem2.Text = "開啟知識結構夾二"
        '
        'FileDocMenuItem1
        '
        Me.FileDocMenuItem1.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileDocMenuItem1.Name = "FileDocMenuItem1"
        Me.FileDocMenuItem1.Size = New System.Drawing.Size(206, 24)
        Me.FileDocMenuItem1.Text = "開啟文件夾一"
        '
        'FileDocMenuItem2
        '
        Me.FileDocMenuItem2.ImageTransparentColor = System.Drawing.Color.Black
        Me.FileDocMenuItem2.Name = "FileDocMenuItem2"
        Me.FileDocMenuItem2.Size = New System.Drawing.Size(206, 24)
        Me.FileDocMenuItem2.Text = "開啟文件夾二"
        '
        'FileRetrievalMenuItem
        '
        Me.FileRetrievalMenuItem.Name = "FileRetrievalMenuItem"
        Me.FileRetrievalMenuItem.Size = New System.Drawing.Size(206, 24)
        Me.FileRetrievalMenuItem.Text = "開啟檢索夾"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(203, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(206, 24)
        Me.ExitToolStripMenuItem.Text = "結束(&X)"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.EditMarkup, Me.ToolStripSeparator3, Me.AllowEdited})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(72, 24)
        Me.EditMenu.Text = "編輯(&E)"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(254, 24)
        Me.UndoToolStripMenuItem.Text = "復原(&U)"
        Me.UndoToolStripMenuItem.Visible = False
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(254, 24)
        Me.RedoToolStripMenuItem.Text = "取消復原(&R)"
        Me.RedoToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(251, 6)
        Me.ToolStripSeparator6.Visible = False
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(254, 24)
        Me.CutToolStripMenuItem.Text = "剪下(&T)"
        Me.CutToolStripMenuItem.Visible = False
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(254, 24)
        Me.CopyToolStripMenuItem.Text = "複製(&C)"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(254, 24)
        Me.PasteToolStripMenuItem.Text = "貼上(&P)"
        Me.PasteToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(251, 6)
        '
        'EditMarkup
        '
        Me.EditMarkup.Enabled = False
        Me.EditMarkup.Name = "EditMarkup"
        Me.EditMarkup.Size = New System.Drawing.Size(254, 24)
        Me.EditMarkup.Text = "標誌"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(251, 6)
        '
        'AllowEdited
        '
        Me.AllowEdited.CheckOnClick = True
        Me.AllowEdited.Name = "AllowEdited"
        Me.AllowEdited.Size = New System.Drawing.Size(254, 24)
        Me.AllowEdited.Text = "允許編輯知識結構或文件"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(74, 24)
        Me.ViewMenu.Text = "檢視(&V)"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(145, 24)
        Me.ToolBarToolStripMenuItem.Text = "工具列(&T)"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(145, 24)
        Me.StatusBarToolStripMenuItem.Text = "狀態列(&S)"
        '
        'KnowlegeMenu
        '
        Me.KnowlegeMenu.Name = "KnowlegeMenu"
        Me.KnowlegeMenu.Size = New System.Drawing.Size(107, 24)
        Me.KnowlegeMenu.Text = "知識結構(&H)"
        '
        'DocumentMenu
        '
        Me.DocumentMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadTextFile, Me.mnuFirstLineIndented})
        Me.DocumentMenu.Name = "DocumentMenu"
        Me.DocumentMenu.Size = New System.Drawing.Size(75, 24)
        Me.DocumentMenu.Text = "文件(&D)"
        '
        'mnuLoadTextFile
        '
        Me.mnuLoadTextFile.Enabled = False
        Me.mnuLoadTextFile.Name = "mnuLoadTextFile"
        Me.mnuLoadTextFile.Size = New System.Drawing.Size(206, 24)
        Me.mnuLoadTextFile.Text = "載入本文..."
        '
        'mnuFirstLineIndented
        '
        Me.mnuFirstLineIndented.Checked = True
        Me.mnuFirstLineIndented.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFirstLineIndented.Name = "mnuFirstLineIndented"
        Me.mnuFirstLineIndented.Size = New System.Drawing.Size(206, 24)
        Me.mnuFirstLineIndented.Text = "本文段落首行縮排"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(72, 24)
        Me.ToolsMenu.Text = "工具(&T)"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(133, 24)
        Me.OptionsToolStripMenuItem.Text = "選項(&O)"
        Me.OptionsToolStripMenuItem.Visible = False
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindowTreeDocMenuItem, Me.WindowFdArrangeMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(79, 24)
        Me.WindowsMenu.Text = "視窗(&W)"
        '
        'WindowTreeDocMenuItem
        '
        Me.WindowTreeDocMenuItem.Name = "WindowTreeDocMenuItem"
        Me.WindowTreeDocMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.WindowTreeDocMenuItem.Text = "顯示開啟中的結構夾及文件夾"
        '
        'WindowFdArrangeMenuItem
        '
        Me.WindowFdArrangeMenuItem.Name = "WindowFdArrangeMenuItem"
        Me.WindowFdArrangeMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.WindowFdArrangeMenuItem.Text = "排列結構夾及文件夾"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(75, 24)
        Me.HelpMenu.Text = "說明(&H)"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(196, 24)
        Me.ContentsToolStripMenuItem.Text = "內容(&C)"
        Me.ContentsToolStripMenuItem.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(196, 24)
        Me.IndexToolStripMenuItem.Text = "索引(&I)"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(196, 24)
        Me.SearchToolStripMenuItem.Text = "搜尋(&S)"
        Me.SearchToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(193, 6)
        Me.ToolStripSeparator8.Visible = False
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(196, 24)
        Me.AboutToolStripMenuItem.Text = "關於(&A)..."
        Me.AboutToolStripMenuItem.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripButton, Me.ToolStripSeparator1, Me.ddMarkupColor, Me.txtMarkupColor, Me.ddFontSize, Me.ddTextColor, Me.txtTextColor})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 28)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(741, 27)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 24)
        Me.OpenToolStripButton.Text = "開啟"
        Me.OpenToolStripButton.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ddMarkupColor
        '
        Me.ddMarkupColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ddMarkupColor.Image = CType(resources.GetObject("ddMarkupColor.Image"), System.Drawing.Image)
        Me.ddMarkupColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ddMarkupColor.Name = "ddMarkupColor"
        Me.ddMarkupColor.Size = New System.Drawing.Size(29, 24)
        Me.ddMarkupColor.ToolTipText = "變更標誌色彩"
        '
        'txtMarkupColor
        '
        Me.txtMarkupColor.AutoSize = False
        Me.txtMarkupColor.BackColor = System.Drawing.Color.Khaki
        Me.txtMarkupColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMarkupColor.Name = "txtMarkupColor"
        Me.txtMarkupColor.ReadOnly = True
        Me.txtMarkupColor.Size = New System.Drawing.Size(3, 22)
        '
        'ddFontSize
        '
        Me.ddFontSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ddFontSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.ddFontSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ddFontSize.Name = "ddFontSize"
        Me.ddFontSize.Size = New System.Drawing.Size(43, 24)
        Me.ddFontSize.Text = "14"
        Me.ddFontSize.ToolTipText = "變更字型大小"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem1.Text = "12"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem2.Text = "14"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem3.Text = "16"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem4.Text = "18"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem5.Text = "20"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem6.Text = "22"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(96, 24)
        Me.ToolStripMenuItem7.Text = "24"
        '
        'ddTextColor
        '
        Me.ddTextColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ddTextColor.Image = CType(resources.GetObject("ddTextColor.Image"), System.Drawing.Image)
        Me.ddTextColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ddTextColor.Name = "ddTextColor"
        Me.ddTextColor.Size = New System.Drawing.Size(32, 24)
        Me.ddTextColor.Text = "A"
        Me.ddTextColor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ddTextColor.ToolTipText = "變更文字色彩"
        '
        'txtTextColor
        '
        Me.txtTextColor.AutoSize = False
        Me.txtTextColor.BackColor = System.Drawing.Color.Red
        Me.txtTextColor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTextColor.Name = "txtTextColor"
        Me.txtTextColor.Size = New System.Drawing.Size(3, 22)
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 470)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(741, 25)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(41, 20)
        Me.ToolStripStatusLabel.Text = "狀態"
        '
        'MDICDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(741, 495)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDICDP"
        Me.Text = "中文文獻處理2.0(開發中)"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowTreeDocMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowFdArrangeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileKnowledgeMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileKnowledgeMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileCatalogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileDocMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileDocMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KnowlegeMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllowEdited As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadTextFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMarkup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddMarkupColor As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ddTextColor As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents txtMarkupColor As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ddFontSize As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents txtTextColor As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents valnevikColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFirstLineIndented As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileRetrievalMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
