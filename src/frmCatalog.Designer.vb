Partial Class frmCatalog
    Inherits System.Windows.Forms.Form

    'NOTE: 以下的程序為 Windows Form 設計工具所需要的
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabCat = New System.Windows.Forms.TabControl()
        Me.tabTree = New System.Windows.Forms.TabPage()
        Me.tabTreelist = New System.Windows.Forms.TabControl()
        Me.tabTreeName = New System.Windows.Forms.TabPage()
        Me.lstTree = New System.Windows.Forms.ListBox()
        Me.tabSubTree = New System.Windows.Forms.TabControl()
        Me.tabSubTree_TreeFolder = New System.Windows.Forms.TabPage()
        Me.lblFdTree2 = New System.Windows.Forms.Label()
        Me.lblFdTree1 = New System.Windows.Forms.Label()
        Me.optFdTree2_4 = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_3 = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_2 = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdTreeExtract = New System.Windows.Forms.Button()
        Me.cmdTreePut = New System.Windows.Forms.Button()
        Me.optFdTree1_4 = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_3 = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_2 = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_1 = New System.Windows.Forms.RadioButton()
        Me.picFdTree1 = New System.Windows.Forms.PictureBox()
        Me.tabSubTree_Add = New System.Windows.Forms.TabPage()
        Me.cmdAddTree = New System.Windows.Forms.Button()
        Me.txtAddTreeName = New System.Windows.Forms.TextBox()
        Me.lblAddTreeName = New System.Windows.Forms.Label()
        Me.txtTreeName_SubTreeAdd = New System.Windows.Forms.TextBox()
        Me.lblTreeName_SubTreeAdd = New System.Windows.Forms.Label()
        Me.tabSubTree_Link = New System.Windows.Forms.TabPage()
        Me.txtTreeName_SubTreeLink = New System.Windows.Forms.TextBox()
        Me.lblTreeName_SubTreeLink = New System.Windows.Forms.Label()
        Me.cmdDeleteDocLink = New System.Windows.Forms.Button()
        Me.lstTreeLinkDoc = New System.Windows.Forms.ListBox()
        Me.lblDocName_SubTreeLink = New System.Windows.Forms.Label()
        Me.tabSubTree_Rename = New System.Windows.Forms.TabPage()
        Me.cmdRenameTree = New System.Windows.Forms.Button()
        Me.txtRenameTreeName = New System.Windows.Forms.TextBox()
        Me.lblRenameTreeName = New System.Windows.Forms.Label()
        Me.txtTreeName_SubTreeRename = New System.Windows.Forms.TextBox()
        Me.lblTreeName_SubTreeRename = New System.Windows.Forms.Label()
        Me.tabSubTree_Delete = New System.Windows.Forms.TabPage()
        Me.txtDeleteTreeComment = New System.Windows.Forms.TextBox()
        Me.cmdDeleteTree = New System.Windows.Forms.Button()
        Me.txtTreeName_SubTreeDelete = New System.Windows.Forms.TextBox()
        Me.lblTreeName_SubTreeDelete = New System.Windows.Forms.Label()
        Me.tabDictionary = New System.Windows.Forms.TabPage()
        Me.tabDictionarylist = New System.Windows.Forms.TabControl()
        Me.tabDictionaryName = New System.Windows.Forms.TabPage()
        Me.lstDictionary = New System.Windows.Forms.ListBox()
        Me.tabSubDictionary = New System.Windows.Forms.TabControl()
        Me.tabSubDic_TreeFolder = New System.Windows.Forms.TabPage()
        Me.lblFdTree2_Dic = New System.Windows.Forms.Label()
        Me.lblFdTree1_Dic = New System.Windows.Forms.Label()
        Me.optFdTree2_4_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_3_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_2_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_1_Dic = New System.Windows.Forms.RadioButton()
        Me.picFdTree2_Dic = New System.Windows.Forms.PictureBox()
        Me.cmdDicExtract = New System.Windows.Forms.Button()
        Me.cmdDicPut = New System.Windows.Forms.Button()
        Me.optFdTree1_4_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_3_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_2_Dic = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_1_Dic = New System.Windows.Forms.RadioButton()
        Me.picFdTree1_Dic = New System.Windows.Forms.PictureBox()
        Me.tabSubDic_Add = New System.Windows.Forms.TabPage()
        Me.cmdAddDictionary = New System.Windows.Forms.Button()
        Me.txtAddDicName = New System.Windows.Forms.TextBox()
        Me.lblAddDicName = New System.Windows.Forms.Label()
        Me.txtDicName_SubDicAdd = New System.Windows.Forms.TextBox()
        Me.lblDicName_SubDicAdd = New System.Windows.Forms.Label()
        Me.tabSubDic_Link = New System.Windows.Forms.TabPage()
        Me.txtDicName_SubDicLink = New System.Windows.Forms.TextBox()
        Me.lblDicName_SubDicLink = New System.Windows.Forms.Label()
        Me.cmdDeleteDocLink_Dic = New System.Windows.Forms.Button()
        Me.lstDicLinkDoc = New System.Windows.Forms.ListBox()
        Me.lblDocName_SubDicLink = New System.Windows.Forms.Label()
        Me.tabSubDic_Rename = New System.Windows.Forms.TabPage()
        Me.cmdRenameDictionary = New System.Windows.Forms.Button()
        Me.txtRenameDicName = New System.Windows.Forms.TextBox()
        Me.lblRenameDicName = New System.Windows.Forms.Label()
        Me.txtDicName_SubDicRename = New System.Windows.Forms.TextBox()
        Me.lblDicName_SubDicRename = New System.Windows.Forms.Label()
        Me.tabSubDic_Delete = New System.Windows.Forms.TabPage()
        Me.txtDeleteDicComment = New System.Windows.Forms.TextBox()
        Me.cmdDeleteDictionary = New System.Windows.Forms.Button()
        Me.txtDicName_SubDicDelete = New System.Windows.Forms.TextBox()
        Me.lblDicName_SubDicDelete = New System.Windows.Forms.Label()
        Me.tabContextReference = New System.Windows.Forms.TabPage()
        Me.tabContextList = New System.Windows.Forms.TabControl()
        Me.tabContextName = New System.Windows.Forms.TabPage()
        Me.lstContext = New System.Windows.Forms.ListBox()
        Me.tabContextTemplate = New System.Windows.Forms.TabPage()
        Me.lstContextTemplate = New System.Windows.Forms.ListBox()
        Me.tabSubContext = New System.Windows.Forms.TabControl()
        Me.tabSubContext_TreeFolder = New System.Windows.Forms.TabPage()
        Me.lblFdTree2_Context = New System.Windows.Forms.Label()
        Me.lblFdTree1_Context = New System.Windows.Forms.Label()
        Me.optFdTree2_4_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_3_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_2_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree2_1_Context = New System.Windows.Forms.RadioButton()
        Me.picFdTree2_Context = New System.Windows.Forms.PictureBox()
        Me.cmdContextExtract = New System.Windows.Forms.Button()
        Me.cmdContextPut = New System.Windows.Forms.Button()
        Me.optFdTree1_4_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_3_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_2_Context = New System.Windows.Forms.RadioButton()
        Me.optFdTree1_1_Context = New System.Windows.Forms.RadioButton()
        Me.picFdTree1_Context = New System.Windows.Forms.PictureBox()
        Me.tabSubContext_Add = New System.Windows.Forms.TabPage()
        Me.txtContextName_SubContextTemplateAdd = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextTemplateAdd = New System.Windows.Forms.Label()
        Me.cmdAddContext = New System.Windows.Forms.Button()
        Me.txtAddContextName = New System.Windows.Forms.TextBox()
        Me.lblAddContextName = New System.Windows.Forms.Label()
        Me.txtContextName_SubContextAdd = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextAdd = New System.Windows.Forms.Label()
        Me.tabSubContext_Link = New System.Windows.Forms.TabPage()
        Me.lstContextLink = New System.Windows.Forms.ListBox()
        Me.txtContextName_SubContextTemplateLink = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextTemplateLink = New System.Windows.Forms.Label()
        Me.txtContextName_SubContextLink = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextLink = New System.Windows.Forms.Label()
        Me.cmdDeleteDocLink_Context = New System.Windows.Forms.Button()
        Me.lstContextLinkDoc = New System.Windows.Forms.ListBox()
        Me.lblDocName_SubContextLink = New System.Windows.Forms.Label()
        Me.tabSubContext_Rename = New System.Windows.Forms.TabPage()
        Me.cmdRenameContext = New System.Windows.Forms.Button()
        Me.txtRenameContextName = New System.Windows.Forms.TextBox()
        Me.lblRenameContextName = New System.Windows.Forms.Label()
        Me.txtContextName_SubContextRename = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextRename = New System.Windows.Forms.Label()
        Me.tabSubContext_Delete = New System.Windows.Forms.TabPage()
        Me.txtDeleteContextComment = New System.Windows.Forms.TextBox()
        Me.cmdDeleteContext = New System.Windows.Forms.Button()
        Me.txtContextName_SubContextDelete = New System.Windows.Forms.TextBox()
        Me.lblContextName_SubContextDelete = New System.Windows.Forms.Label()
        Me.tabDoc = New System.Windows.Forms.TabPage()
        Me.tabSubDoc = New System.Windows.Forms.TabControl()
        Me.tabSubDoc_DocFolder = New System.Windows.Forms.TabPage()
        Me.lblFdDoc2 = New System.Windows.Forms.Label()
        Me.lblFdDoc1 = New System.Windows.Forms.Label()
        Me.optFdDoc2_4 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc2_3 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc2_2 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc2_1 = New System.Windows.Forms.RadioButton()
        Me.picFdDoc2 = New System.Windows.Forms.PictureBox()
        Me.cmdDocExtract = New System.Windows.Forms.Button()
        Me.cmdDocPut = New System.Windows.Forms.Button()
        Me.optFdDoc1_4 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc1_3 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc1_2 = New System.Windows.Forms.RadioButton()
        Me.optFdDoc1_1 = New System.Windows.Forms.RadioButton()
        Me.picFdDoc1 = New System.Windows.Forms.PictureBox()
        Me.tabSubDoc_Add = New System.Windows.Forms.TabPage()
        Me.txtAddDocComment = New System.Windows.Forms.TextBox()
        Me.cmdAddDoc = New System.Windows.Forms.Button()
        Me.txtAddDocName = New System.Windows.Forms.TextBox()
        Me.lblAddDocName = New System.Windows.Forms.Label()
        Me.txtDocName_SubDocAdd = New System.Windows.Forms.TextBox()
        Me.lblDocName_SubDocAdd = New System.Windows.Forms.Label()
        Me.tabSubDoc_File = New System.Windows.Forms.TabPage()
        Me.txtDocName_SubDocFile = New System.Windows.Forms.TextBox()
        Me.lblDocName_SubDocFile = New System.Windows.Forms.Label()
        Me.cmdFileDownward = New System.Windows.Forms.Button()
        Me.cmdFileUpward = New System.Windows.Forms.Button()
        Me.cmdFileExtract = New System.Windows.Forms.Button()
        Me.cmdFileRename = New System.Windows.Forms.Button()
        Me.cmdFilePut = New System.Windows.Forms.Button()
        Me.lstTextFile = New System.Windows.Forms.ListBox()
        Me.lblFileList = New System.Windows.Forms.Label()
        Me.cmdGetFileName = New System.Windows.Forms.Button()
        Me.txtFileName_SubDocFile = New System.Windows.Forms.TextBox()
        Me.lblFileName_SubDocFile = New System.Windows.Forms.Label()
        Me.tabSubDoc_Link = New System.Windows.Forms.TabPage()
        Me.txtDocName_SubDocLink = New System.Windows.Forms.TextBox()
        Me.lblDocName_SubDocLink = New System.Windows.Forms.Label()
        Me.cmdDeleteTreeLink = New System.Windows.Forms.Button()
        Me.lstDocLinkTree = New System.Windows.Forms.ListBox()
        Me.lblTreeName_SubDocLink = New System.Windows.Forms.Label()
        Me.tabSubDoc_Raname = New System.Windows.Forms.TabPage()
        Me.cmdRenameDoc = New System.Windows.Forms.Button()
        Me.txtRenameDocName = New System.Windows.Forms.TextBox()
        Me.lblRenameDocName = New System.Windows.Forms.Label()
        Me.txtDocName_SubDocRename = New System.Windows.Forms.TextBox()
        Me.lblDocName_SubDocRename = New System.Windows.Forms.Label()
        Me.tabSubDoc_Delete = New System.Windows.Forms.TabPage()
        Me.txtDeleteDocComment = New System.Windows.Forms.TextBox()
        Me.cmdDeleteDoc = New System.Windows.Forms.Button()
        Me.txtDocName_SubDocDelete = New System.Windows.Forms.TextBox()
        Me.lblDocName_SubDocDelete = New System.Windows.Forms.Label()
        Me.tabDocList = New System.Windows.Forms.TabControl()
        Me.tabDocName = New System.Windows.Forms.TabPage()
        Me.lstDoc = New System.Windows.Forms.ListBox()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.tabCat.SuspendLayout()
        Me.tabTree.SuspendLayout()
        Me.tabTreelist.SuspendLayout()
        Me.tabTreeName.SuspendLayout()
        Me.tabSubTree.SuspendLayout()
        Me.tabSubTree_TreeFolder.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFdTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSubTree_Add.SuspendLayout()
        Me.tabSubTree_Link.SuspendLayout()
        Me.tabSubTree_Rename.SuspendLayout()
        Me.tabSubTree_Delete.SuspendLayout()
        Me.tabDictionary.SuspendLayout()
        Me.tabDictionarylist.SuspendLayout()
        Me.tabDictionaryName.SuspendLayout()
        Me.tabSubDictionary.SuspendLayout()
        Me.tabSubDic_TreeFolder.SuspendLayout()
        CType(Me.picFdTree2_Dic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFdTree1_Dic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSubDic_Add.SuspendLayout()
        Me.tabSubDic_Link.SuspendLayout()
        Me.tabSubDic_Rename.SuspendLayout()
        Me.tabSubDic_Delete.SuspendLayout()
        Me.tabContextReference.SuspendLayout()
        Me.tabContextList.SuspendLayout()
        Me.tabContextName.SuspendLayout()
        Me.tabContextTemplate.SuspendLayout()
        Me.tabSubContext.SuspendLayout()
        Me.tabSubContext_TreeFolder.SuspendLayout()
        CType(Me.picFdTree2_Context, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFdTree1_Context, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSubContext_Add.SuspendLayout()
        Me.tabSubContext_Link.SuspendLayout()
        Me.tabSubContext_Rename.SuspendLayout()
        Me.tabSubContext_Delete.SuspendLayout()
        Me.tabDoc.SuspendLayout()
        Me.tabSubDoc.SuspendLayout()
        Me.tabSubDoc_DocFolder.SuspendLayout()
        CType(Me.picFdDoc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFdDoc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSubDoc_Add.SuspendLayout()
        Me.tabSubDoc_File.SuspendLayout()
        Me.tabSubDoc_Link.SuspendLayout()
        Me.tabSubDoc_Raname.SuspendLayout()
        Me.tabSubDoc_Delete.SuspendLayout()
        Me.tabDocList.SuspendLayout()
        Me.tabDocName.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCat
        '
        Me.tabCat.Controls.Add(Me.tabTree)
        Me.tabCat.Controls.Add(Me.tabDictionary)
        Me.tabCat.Controls.Add(Me.tabContextReference)
        Me.tabCat.Controls.Add(Me.tabDoc)
        Me.tabCat.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.tabCat.Location = New System.Drawing.Point(1, 12)
        Me.tabCat.Name = "tabCat"
        Me.tabCat.SelectedIndex = 0
        Me.tabCat.Size = New System.Drawing.Size(700, 441)
        Me.tabCat.TabIndex = 0
        '
        'tabTree
        '
        Me.tabTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabTree.Controls.Add(Me.tabTreelist)
        Me.tabTree.Controls.Add(Me.tabSubTree)
        Me.tabTree.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.tabTree.Location = New System.Drawing.Point(4, 26)
        Me.tabTree.Name = "tabTree"
        Me.tabTree.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTree.Size = New System.Drawing.Size(692, 411)
        Me.tabTree.TabIndex = 0
        Me.tabTree.Text = "文章結構"
        '
        'tabTreelist
        '
        Me.tabTreelist.Controls.Add(Me.tabTreeName)
        Me.tabTreelist.Location = New System.Drawing.Point(7, 16)
        Me.tabTreelist.Name = "tabTreelist"
        Me.tabTreelist.SelectedIndex = 0
        Me.tabTreelist.Size = New System.Drawing.Size(239, 389)
        Me.tabTreelist.TabIndex = 1
        '
        'tabTreeName
        '
        Me.tabTreeName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabTreeName.Controls.Add(Me.lstTree)
        Me.tabTreeName.Location = New System.Drawing.Point(4, 26)
        Me.tabTreeName.Name = "tabTreeName"
        Me.tabTreeName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTreeName.Size = New System.Drawing.Size(231, 359)
        Me.tabTreeName.TabIndex = 0
        Me.tabTreeName.Text = "文章結構名稱"
        '
        'lstTree
        '
        Me.lstTree.FormattingEnabled = True
        Me.lstTree.HorizontalScrollbar = True
        Me.lstTree.ItemHeight = 16
        Me.lstTree.Location = New System.Drawing.Point(6, 10)
        Me.lstTree.Name = "lstTree"
        Me.lstTree.Size = New System.Drawing.Size(219, 340)
        Me.lstTree.TabIndex = 1
        '
        'tabSubTree
        '
        Me.tabSubTree.Controls.Add(Me.tabSubTree_TreeFolder)
        Me.tabSubTree.Controls.Add(Me.tabSubTree_Add)
        Me.tabSubTree.Controls.Add(Me.tabSubTree_Link)
        Me.tabSubTree.Controls.Add(Me.tabSubTree_Rename)
        Me.tabSubTree.Controls.Add(Me.tabSubTree_Delete)
        Me.tabSubTree.Location = New System.Drawing.Point(253, 20)
        Me.tabSubTree.Name = "tabSubTree"
        Me.tabSubTree.SelectedIndex = 0
        Me.tabSubTree.Size = New System.Drawing.Size(412, 385)
        Me.tabSubTree.TabIndex = 1
        '
        'tabSubTree_TreeFolder
        '
        Me.tabSubTree_TreeFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubTree_TreeFolder.Controls.Add(Me.lblFdTree2)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.lblFdTree1)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree2_4)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree2_3)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree2_2)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree2_1)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.PictureBox1)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.cmdTreeExtract)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.cmdTreePut)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree1_4)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree1_3)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree1_2)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.optFdTree1_1)
        Me.tabSubTree_TreeFolder.Controls.Add(Me.picFdTree1)
        Me.tabSubTree_TreeFolder.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTree_TreeFolder.Name = "tabSubTree_TreeFolder"
        Me.tabSubTree_TreeFolder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubTree_TreeFolder.Size = New System.Drawing.Size(404, 355)
        Me.tabSubTree_TreeFolder.TabIndex = 0
        Me.tabSubTree_TreeFolder.Text = "知識結構夾"
        '
        'lblFdTree2
        '
        Me.lblFdTree2.AutoSize = True
        Me.lblFdTree2.Location = New System.Drawing.Point(12, 182)
        Me.lblFdTree2.Name = "lblFdTree2"
        Me.lblFdTree2.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree2.TabIndex = 13
        Me.lblFdTree2.Text = "知識結構夾二"
        '
        'lblFdTree1
        '
        Me.lblFdTree1.AutoSize = True
        Me.lblFdTree1.Location = New System.Drawing.Point(12, 18)
        Me.lblFdTree1.Name = "lblFdTree1"
        Me.lblFdTree1.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree1.TabIndex = 12
        Me.lblFdTree1.Text = "知識結構夾一"
        '
        'optFdTree2_4
        '
        Me.optFdTree2_4.AutoSize = True
        Me.optFdTree2_4.BackColor = System.Drawing.Color.White
        Me.optFdTree2_4.Location = New System.Drawing.Point(26, 298)
        Me.optFdTree2_4.Name = "optFdTree2_4"
        Me.optFdTree2_4.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_4.TabIndex = 10
        Me.optFdTree2_4.TabStop = True
        Me.optFdTree2_4.Text = "4."
        Me.optFdTree2_4.UseVisualStyleBackColor = False
        '
        'optFdTree2_3
        '
        Me.optFdTree2_3.AutoSize = True
        Me.optFdTree2_3.BackColor = System.Drawing.Color.White
        Me.optFdTree2_3.Location = New System.Drawing.Point(26, 272)
        Me.optFdTree2_3.Name = "optFdTree2_3"
        Me.optFdTree2_3.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_3.TabIndex = 9
        Me.optFdTree2_3.TabStop = True
        Me.optFdTree2_3.Text = "3."
        Me.optFdTree2_3.UseVisualStyleBackColor = False
        '
        'optFdTree2_2
        '
        Me.optFdTree2_2.AutoSize = True
        Me.optFdTree2_2.BackColor = System.Drawing.Color.White
        Me.optFdTree2_2.Location = New System.Drawing.Point(26, 246)
        Me.optFdTree2_2.Name = "optFdTree2_2"
        Me.optFdTree2_2.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_2.TabIndex = 8
        Me.optFdTree2_2.TabStop = True
        Me.optFdTree2_2.Text = "2."
        Me.optFdTree2_2.UseVisualStyleBackColor = False
        '
        'optFdTree2_1
        '
        Me.optFdTree2_1.AutoSize = True
        Me.optFdTree2_1.BackColor = System.Drawing.Color.White
        Me.optFdTree2_1.Location = New System.Drawing.Point(26, 220)
        Me.optFdTree2_1.Name = "optFdTree2_1"
        Me.optFdTree2_1.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_1.TabIndex = 7
        Me.optFdTree2_1.TabStop = True
        Me.optFdTree2_1.Text = "1."
        Me.optFdTree2_1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(15, 211)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(305, 117)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'cmdTreeExtract
        '
        Me.cmdTreeExtract.Enabled = False
        Me.cmdTreeExtract.Location = New System.Drawing.Point(337, 94)
        Me.cmdTreeExtract.Name = "cmdTreeExtract"
        Me.cmdTreeExtract.Size = New System.Drawing.Size(51, 24)
        Me.cmdTreeExtract.TabIndex = 6
        Me.cmdTreeExtract.Text = "取出"
        Me.cmdTreeExtract.UseVisualStyleBackColor = True
        '
        'cmdTreePut
        '
        Me.cmdTreePut.Location = New System.Drawing.Point(337, 46)
        Me.cmdTreePut.Name = "cmdTreePut"
        Me.cmdTreePut.Size = New System.Drawing.Size(51, 24)
        Me.cmdTreePut.TabIndex = 5
        Me.cmdTreePut.Text = "放入"
        Me.cmdTreePut.UseVisualStyleBackColor = True
        '
        'optFdTree1_4
        '
        Me.optFdTree1_4.AutoSize = True
        Me.optFdTree1_4.BackColor = System.Drawing.Color.White
        Me.optFdTree1_4.Location = New System.Drawing.Point(26, 133)
        Me.optFdTree1_4.Name = "optFdTree1_4"
        Me.optFdTree1_4.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_4.TabIndex = 3
        Me.optFdTree1_4.TabStop = True
        Me.optFdTree1_4.Text = "4."
        Me.optFdTree1_4.UseVisualStyleBackColor = False
        '
        'optFdTree1_3
        '
        Me.optFdTree1_3.AutoSize = True
        Me.optFdTree1_3.BackColor = System.Drawing.Color.White
        Me.optFdTree1_3.Location = New System.Drawing.Point(26, 107)
        Me.optFdTree1_3.Name = "optFdTree1_3"
        Me.optFdTree1_3.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_3.TabIndex = 2
        Me.optFdTree1_3.TabStop = True
        Me.optFdTree1_3.Text = "3."
        Me.optFdTree1_3.UseVisualStyleBackColor = False
        '
        'optFdTree1_2
        '
        Me.optFdTree1_2.AutoSize = True
        Me.optFdTree1_2.BackColor = System.Drawing.Color.White
        Me.optFdTree1_2.Location = New System.Drawing.Point(26, 81)
        Me.optFdTree1_2.Name = "optFdTree1_2"
        Me.optFdTree1_2.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_2.TabIndex = 1
        Me.optFdTree1_2.TabStop = True
        Me.optFdTree1_2.Text = "2."
        Me.optFdTree1_2.UseVisualStyleBackColor = False
        '
        'optFdTree1_1
        '
        Me.optFdTree1_1.AutoSize = True
        Me.optFdTree1_1.BackColor = System.Drawing.Color.White
        Me.optFdTree1_1.Location = New System.Drawing.Point(26, 55)
        Me.optFdTree1_1.Name = "optFdTree1_1"
        Me.optFdTree1_1.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_1.TabIndex = 0
        Me.optFdTree1_1.TabStop = True
        Me.optFdTree1_1.Text = "1."
        Me.optFdTree1_1.UseVisualStyleBackColor = False
        '
        'picFdTree1
        '
        Me.picFdTree1.BackColor = System.Drawing.Color.White
        Me.picFdTree1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdTree1.Location = New System.Drawing.Point(15, 46)
        Me.picFdTree1.Name = "picFdTree1"
        Me.picFdTree1.Size = New System.Drawing.Size(305, 117)
        Me.picFdTree1.TabIndex = 4
        Me.picFdTree1.TabStop = False
        '
        'tabSubTree_Add
        '
        Me.tabSubTree_Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubTree_Add.Controls.Add(Me.cmdAddTree)
        Me.tabSubTree_Add.Controls.Add(Me.txtAddTreeName)
        Me.tabSubTree_Add.Controls.Add(Me.lblAddTreeName)
        Me.tabSubTree_Add.Controls.Add(Me.txtTreeName_SubTreeAdd)
        Me.tabSubTree_Add.Controls.Add(Me.lblTreeName_SubTreeAdd)
        Me.tabSubTree_Add.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTree_Add.Name = "tabSubTree_Add"
        Me.tabSubTree_Add.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubTree_Add.Size = New System.Drawing.Size(404, 355)
        Me.tabSubTree_Add.TabIndex = 1
        Me.tabSubTree_Add.Text = "新增"
        '
        'cmdAddTree
        '
        Me.cmdAddTree.Enabled = False
        Me.cmdAddTree.Location = New System.Drawing.Point(310, 46)
        Me.cmdAddTree.Name = "cmdAddTree"
        Me.cmdAddTree.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddTree.TabIndex = 4
        Me.cmdAddTree.Text = "新增"
        Me.cmdAddTree.UseVisualStyleBackColor = True
        '
        'txtAddTreeName
        '
        Me.txtAddTreeName.Location = New System.Drawing.Point(37, 123)
        Me.txtAddTreeName.Name = "txtAddTreeName"
        Me.txtAddTreeName.Size = New System.Drawing.Size(255, 27)
        Me.txtAddTreeName.TabIndex = 3
        '
        'lblAddTreeName
        '
        Me.lblAddTreeName.AutoSize = True
        Me.lblAddTreeName.Location = New System.Drawing.Point(34, 95)
        Me.lblAddTreeName.Name = "lblAddTreeName"
        Me.lblAddTreeName.Size = New System.Drawing.Size(152, 16)
        Me.lblAddTreeName.TabIndex = 2
        Me.lblAddTreeName.Text = "新增的文章結構名稱"
        '
        'txtTreeName_SubTreeAdd
        '
        Me.txtTreeName_SubTreeAdd.Location = New System.Drawing.Point(37, 46)
        Me.txtTreeName_SubTreeAdd.Name = "txtTreeName_SubTreeAdd"
        Me.txtTreeName_SubTreeAdd.ReadOnly = True
        Me.txtTreeName_SubTreeAdd.Size = New System.Drawing.Size(255, 27)
        Me.txtTreeName_SubTreeAdd.TabIndex = 1
        '
        'lblTreeName_SubTreeAdd
        '
        Me.lblTreeName_SubTreeAdd.AutoSize = True
        Me.lblTreeName_SubTreeAdd.Location = New System.Drawing.Point(34, 18)
        Me.lblTreeName_SubTreeAdd.Name = "lblTreeName_SubTreeAdd"
        Me.lblTreeName_SubTreeAdd.Size = New System.Drawing.Size(152, 16)
        Me.lblTreeName_SubTreeAdd.TabIndex = 0
        Me.lblTreeName_SubTreeAdd.Text = "目前的文章結構名稱"
        '
        'tabSubTree_Link
        '
        Me.tabSubTree_Link.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubTree_Link.Controls.Add(Me.txtTreeName_SubTreeLink)
        Me.tabSubTree_Link.Controls.Add(Me.lblTreeName_SubTreeLink)
        Me.tabSubTree_Link.Controls.Add(Me.cmdDeleteDocLink)
        Me.tabSubTree_Link.Controls.Add(Me.lstTreeLinkDoc)
        Me.tabSubTree_Link.Controls.Add(Me.lblDocName_SubTreeLink)
        Me.tabSubTree_Link.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTree_Link.Name = "tabSubTree_Link"
        Me.tabSubTree_Link.Size = New System.Drawing.Size(404, 355)
        Me.tabSubTree_Link.TabIndex = 2
        Me.tabSubTree_Link.Text = "連結"
        '
        'txtTreeName_SubTreeLink
        '
        Me.txtTreeName_SubTreeLink.Location = New System.Drawing.Point(20, 48)
        Me.txtTreeName_SubTreeLink.Name = "txtTreeName_SubTreeLink"
        Me.txtTreeName_SubTreeLink.ReadOnly = True
        Me.txtTreeName_SubTreeLink.Size = New System.Drawing.Size(255, 27)
        Me.txtTreeName_SubTreeLink.TabIndex = 30
        '
        'lblTreeName_SubTreeLink
        '
        Me.lblTreeName_SubTreeLink.AutoSize = True
        Me.lblTreeName_SubTreeLink.Location = New System.Drawing.Point(17, 20)
        Me.lblTreeName_SubTreeLink.Name = "lblTreeName_SubTreeLink"
        Me.lblTreeName_SubTreeLink.Size = New System.Drawing.Size(152, 16)
        Me.lblTreeName_SubTreeLink.TabIndex = 29
        Me.lblTreeName_SubTreeLink.Text = "目前的文章結構名稱"
        '
        'cmdDeleteDocLink
        '
        Me.cmdDeleteDocLink.Enabled = False
        Me.cmdDeleteDocLink.Location = New System.Drawing.Point(290, 131)
        Me.cmdDeleteDocLink.Name = "cmdDeleteDocLink"
        Me.cmdDeleteDocLink.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteDocLink.TabIndex = 28
        Me.cmdDeleteDocLink.Text = "刪除"
        Me.cmdDeleteDocLink.UseVisualStyleBackColor = True
        '
        'lstTreeLinkDoc
        '
        Me.lstTreeLinkDoc.FormattingEnabled = True
        Me.lstTreeLinkDoc.ItemHeight = 16
        Me.lstTreeLinkDoc.Location = New System.Drawing.Point(20, 131)
        Me.lstTreeLinkDoc.Name = "lstTreeLinkDoc"
        Me.lstTreeLinkDoc.Size = New System.Drawing.Size(252, 212)
        Me.lstTreeLinkDoc.TabIndex = 27
        '
        'lblDocName_SubTreeLink
        '
        Me.lblDocName_SubTreeLink.AutoSize = True
        Me.lblDocName_SubTreeLink.Location = New System.Drawing.Point(17, 100)
        Me.lblDocName_SubTreeLink.Name = "lblDocName_SubTreeLink"
        Me.lblDocName_SubTreeLink.Size = New System.Drawing.Size(168, 16)
        Me.lblDocName_SubTreeLink.TabIndex = 26
        Me.lblDocName_SubTreeLink.Text = "目前已連結的文件名稱"
        '
        'tabSubTree_Rename
        '
        Me.tabSubTree_Rename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubTree_Rename.Controls.Add(Me.cmdRenameTree)
        Me.tabSubTree_Rename.Controls.Add(Me.txtRenameTreeName)
        Me.tabSubTree_Rename.Controls.Add(Me.lblRenameTreeName)
        Me.tabSubTree_Rename.Controls.Add(Me.txtTreeName_SubTreeRename)
        Me.tabSubTree_Rename.Controls.Add(Me.lblTreeName_SubTreeRename)
        Me.tabSubTree_Rename.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTree_Rename.Name = "tabSubTree_Rename"
        Me.tabSubTree_Rename.Size = New System.Drawing.Size(404, 355)
        Me.tabSubTree_Rename.TabIndex = 3
        Me.tabSubTree_Rename.Text = "更名"
        '
        'cmdRenameTree
        '
        Me.cmdRenameTree.Enabled = False
        Me.cmdRenameTree.Location = New System.Drawing.Point(294, 45)
        Me.cmdRenameTree.Name = "cmdRenameTree"
        Me.cmdRenameTree.Size = New System.Drawing.Size(75, 23)
        Me.cmdRenameTree.TabIndex = 9
        Me.cmdRenameTree.Text = "更名"
        Me.cmdRenameTree.UseVisualStyleBackColor = True
        '
        'txtRenameTreeName
        '
        Me.txtRenameTreeName.Location = New System.Drawing.Point(21, 122)
        Me.txtRenameTreeName.Name = "txtRenameTreeName"
        Me.txtRenameTreeName.Size = New System.Drawing.Size(255, 27)
        Me.txtRenameTreeName.TabIndex = 8
        '
        'lblRenameTreeName
        '
        Me.lblRenameTreeName.AutoSize = True
        Me.lblRenameTreeName.Location = New System.Drawing.Point(18, 94)
        Me.lblRenameTreeName.Name = "lblRenameTreeName"
        Me.lblRenameTreeName.Size = New System.Drawing.Size(136, 16)
        Me.lblRenameTreeName.TabIndex = 7
        Me.lblRenameTreeName.Text = "新的文章結構名稱"
        '
        'txtTreeName_SubTreeRename
        '
        Me.txtTreeName_SubTreeRename.Location = New System.Drawing.Point(21, 45)
        Me.txtTreeName_SubTreeRename.Name = "txtTreeName_SubTreeRename"
        Me.txtTreeName_SubTreeRename.ReadOnly = True
        Me.txtTreeName_SubTreeRename.Size = New System.Drawing.Size(255, 27)
        Me.txtTreeName_SubTreeRename.TabIndex = 6
        '
        'lblTreeName_SubTreeRename
        '
        Me.lblTreeName_SubTreeRename.AutoSize = True
        Me.lblTreeName_SubTreeRename.Location = New System.Drawing.Point(18, 17)
        Me.lblTreeName_SubTreeRename.Name = "lblTreeName_SubTreeRename"
        Me.lblTreeName_SubTreeRename.Size = New System.Drawing.Size(152, 16)
        Me.lblTreeName_SubTreeRename.TabIndex = 5
        Me.lblTreeName_SubTreeRename.Text = "目前的文章結構名稱"
        '
        'tabSubTree_Delete
        '
        Me.tabSubTree_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubTree_Delete.Controls.Add(Me.txtDeleteTreeComment)
        Me.tabSubTree_Delete.Controls.Add(Me.cmdDeleteTree)
        Me.tabSubTree_Delete.Controls.Add(Me.txtTreeName_SubTreeDelete)
        Me.tabSubTree_Delete.Controls.Add(Me.lblTreeName_SubTreeDelete)
        Me.tabSubTree_Delete.Location = New System.Drawing.Point(4, 26)
        Me.tabSubTree_Delete.Name = "tabSubTree_Delete"
        Me.tabSubTree_Delete.Size = New System.Drawing.Size(404, 355)
        Me.tabSubTree_Delete.TabIndex = 4
        Me.tabSubTree_Delete.Text = "刪除"
        '
        'txtDeleteTreeComment
        '
        Me.txtDeleteTreeComment.Location = New System.Drawing.Point(18, 183)
        Me.txtDeleteTreeComment.Multiline = True
        Me.txtDeleteTreeComment.Name = "txtDeleteTreeComment"
        Me.txtDeleteTreeComment.ReadOnly = True
        Me.txtDeleteTreeComment.Size = New System.Drawing.Size(255, 87)
        Me.txtDeleteTreeComment.TabIndex = 17
        Me.txtDeleteTreeComment.Text = "刪除文章結構，同時會刪除相關的文件連結。"
        '
        'cmdDeleteTree
        '
        Me.cmdDeleteTree.Enabled = False
        Me.cmdDeleteTree.Location = New System.Drawing.Point(291, 47)
        Me.cmdDeleteTree.Name = "cmdDeleteTree"
        Me.cmdDeleteTree.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteTree.TabIndex = 12
        Me.cmdDeleteTree.Text = "刪除"
        Me.cmdDeleteTree.UseVisualStyleBackColor = True
        '
        'txtTreeName_SubTreeDelete
        '
        Me.txtTreeName_SubTreeDelete.Location = New System.Drawing.Point(18, 47)
        Me.txtTreeName_SubTreeDelete.Name = "txtTreeName_SubTreeDelete"
        Me.txtTreeName_SubTreeDelete.ReadOnly = True
        Me.txtTreeName_SubTreeDelete.Size = New System.Drawing.Size(255, 27)
        Me.txtTreeName_SubTreeDelete.TabIndex = 11
        '
        'lblTreeName_SubTreeDelete
        '
        Me.lblTreeName_SubTreeDelete.AutoSize = True
        Me.lblTreeName_SubTreeDelete.Location = New System.Drawing.Point(15, 19)
        Me.lblTreeName_SubTreeDelete.Name = "lblTreeName_SubTreeDelete"
        Me.lblTreeName_SubTreeDelete.Size = New System.Drawing.Size(152, 16)
        Me.lblTreeName_SubTreeDelete.TabIndex = 10
        Me.lblTreeName_SubTreeDelete.Text = "目前的文章結構名稱"
        '
        'tabDictionary
        '
        Me.tabDictionary.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabDictionary.Controls.Add(Me.tabDictionarylist)
        Me.tabDictionary.Controls.Add(Me.tabSubDictionary)
        Me.tabDictionary.Location = New System.Drawing.Point(4, 26)
        Me.tabDictionary.Name = "tabDictionary"
        Me.tabDictionary.Size = New System.Drawing.Size(692, 411)
        Me.tabDictionary.TabIndex = 2
        Me.tabDictionary.Text = "字詞釋義"
        '
        'tabDictionarylist
        '
        Me.tabDictionarylist.Controls.Add(Me.tabDictionaryName)
        Me.tabDictionarylist.Location = New System.Drawing.Point(7, 16)
        Me.tabDictionarylist.Name = "tabDictionarylist"
        Me.tabDictionarylist.SelectedIndex = 0
        Me.tabDictionarylist.Size = New System.Drawing.Size(239, 389)
        Me.tabDictionarylist.TabIndex = 3
        '
        'tabDictionaryName
        '
        Me.tabDictionaryName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabDictionaryName.Controls.Add(Me.lstDictionary)
        Me.tabDictionaryName.Location = New System.Drawing.Point(4, 26)
        Me.tabDictionaryName.Name = "tabDictionaryName"
        Me.tabDictionaryName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDictionaryName.Size = New System.Drawing.Size(231, 359)
        Me.tabDictionaryName.TabIndex = 0
        Me.tabDictionaryName.Text = "字詞釋義名稱"
        '
        'lstDictionary
        '
        Me.lstDictionary.FormattingEnabled = True
        Me.lstDictionary.HorizontalScrollbar = True
        Me.lstDictionary.ItemHeight = 16
        Me.lstDictionary.Location = New System.Drawing.Point(6, 10)
        Me.lstDictionary.Name = "lstDictionary"
        Me.lstDictionary.Size = New System.Drawing.Size(219, 340)
        Me.lstDictionary.TabIndex = 1
        '
        'tabSubDictionary
        '
        Me.tabSubDictionary.Controls.Add(Me.tabSubDic_TreeFolder)
        Me.tabSubDictionary.Controls.Add(Me.tabSubDic_Add)
        Me.tabSubDictionary.Controls.Add(Me.tabSubDic_Link)
        Me.tabSubDictionary.Controls.Add(Me.tabSubDic_Rename)
        Me.tabSubDictionary.Controls.Add(Me.tabSubDic_Delete)
        Me.tabSubDictionary.Location = New System.Drawing.Point(253, 20)
        Me.tabSubDictionary.Name = "tabSubDictionary"
        Me.tabSubDictionary.SelectedIndex = 0
        Me.tabSubDictionary.Size = New System.Drawing.Size(412, 385)
        Me.tabSubDictionary.TabIndex = 2
        '
        'tabSubDic_TreeFolder
        '
        Me.tabSubDic_TreeFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDic_TreeFolder.Controls.Add(Me.lblFdTree2_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.lblFdTree1_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree2_4_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree2_3_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree2_2_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree2_1_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.picFdTree2_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.cmdDicExtract)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.cmdDicPut)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree1_4_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree1_3_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree1_2_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.optFdTree1_1_Dic)
        Me.tabSubDic_TreeFolder.Controls.Add(Me.picFdTree1_Dic)
        Me.tabSubDic_TreeFolder.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDic_TreeFolder.Name = "tabSubDic_TreeFolder"
        Me.tabSubDic_TreeFolder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubDic_TreeFolder.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDic_TreeFolder.TabIndex = 0
        Me.tabSubDic_TreeFolder.Text = "知識結構夾"
        '
        'lblFdTree2_Dic
        '
        Me.lblFdTree2_Dic.AutoSize = True
        Me.lblFdTree2_Dic.Location = New System.Drawing.Point(12, 182)
        Me.lblFdTree2_Dic.Name = "lblFdTree2_Dic"
        Me.lblFdTree2_Dic.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree2_Dic.TabIndex = 13
        Me.lblFdTree2_Dic.Text = "知識結構夾二"
        '
        'lblFdTree1_Dic
        '
        Me.lblFdTree1_Dic.AutoSize = True
        Me.lblFdTree1_Dic.Location = New System.Drawing.Point(12, 18)
        Me.lblFdTree1_Dic.Name = "lblFdTree1_Dic"
        Me.lblFdTree1_Dic.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree1_Dic.TabIndex = 12
        Me.lblFdTree1_Dic.Text = "知識結構夾一"
        '
        'optFdTree2_4_Dic
        '
        Me.optFdTree2_4_Dic.AutoSize = True
        Me.optFdTree2_4_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree2_4_Dic.Location = New System.Drawing.Point(26, 298)
        Me.optFdTree2_4_Dic.Name = "optFdTree2_4_Dic"
        Me.optFdTree2_4_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_4_Dic.TabIndex = 10
        Me.optFdTree2_4_Dic.TabStop = True
        Me.optFdTree2_4_Dic.Text = "4."
        Me.optFdTree2_4_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree2_3_Dic
        '
        Me.optFdTree2_3_Dic.AutoSize = True
        Me.optFdTree2_3_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree2_3_Dic.Location = New System.Drawing.Point(26, 272)
        Me.optFdTree2_3_Dic.Name = "optFdTree2_3_Dic"
        Me.optFdTree2_3_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_3_Dic.TabIndex = 9
        Me.optFdTree2_3_Dic.TabStop = True
        Me.optFdTree2_3_Dic.Text = "3."
        Me.optFdTree2_3_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree2_2_Dic
        '
        Me.optFdTree2_2_Dic.AutoSize = True
        Me.optFdTree2_2_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree2_2_Dic.Location = New System.Drawing.Point(26, 246)
        Me.optFdTree2_2_Dic.Name = "optFdTree2_2_Dic"
        Me.optFdTree2_2_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_2_Dic.TabIndex = 8
        Me.optFdTree2_2_Dic.TabStop = True
        Me.optFdTree2_2_Dic.Text = "2."
        Me.optFdTree2_2_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree2_1_Dic
        '
        Me.optFdTree2_1_Dic.AutoSize = True
        Me.optFdTree2_1_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree2_1_Dic.Location = New System.Drawing.Point(26, 220)
        Me.optFdTree2_1_Dic.Name = "optFdTree2_1_Dic"
        Me.optFdTree2_1_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_1_Dic.TabIndex = 7
        Me.optFdTree2_1_Dic.TabStop = True
        Me.optFdTree2_1_Dic.Text = "1."
        Me.optFdTree2_1_Dic.UseVisualStyleBackColor = False
        '
        'picFdTree2_Dic
        '
        Me.picFdTree2_Dic.BackColor = System.Drawing.Color.White
        Me.picFdTree2_Dic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdTree2_Dic.Location = New System.Drawing.Point(15, 211)
        Me.picFdTree2_Dic.Name = "picFdTree2_Dic"
        Me.picFdTree2_Dic.Size = New System.Drawing.Size(305, 117)
        Me.picFdTree2_Dic.TabIndex = 11
        Me.picFdTree2_Dic.TabStop = False
        '
        'cmdDicExtract
        '
        Me.cmdDicExtract.Enabled = False
        Me.cmdDicExtract.Location = New System.Drawing.Point(337, 94)
        Me.cmdDicExtract.Name = "cmdDicExtract"
        Me.cmdDicExtract.Size = New System.Drawing.Size(51, 24)
        Me.cmdDicExtract.TabIndex = 6
        Me.cmdDicExtract.Text = "取出"
        Me.cmdDicExtract.UseVisualStyleBackColor = True
        '
        'cmdDicPut
        '
        Me.cmdDicPut.Location = New System.Drawing.Point(337, 46)
        Me.cmdDicPut.Name = "cmdDicPut"
        Me.cmdDicPut.Size = New System.Drawing.Size(51, 24)
        Me.cmdDicPut.TabIndex = 5
        Me.cmdDicPut.Text = "放入"
        Me.cmdDicPut.UseVisualStyleBackColor = True
        '
        'optFdTree1_4_Dic
        '
        Me.optFdTree1_4_Dic.AutoSize = True
        Me.optFdTree1_4_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree1_4_Dic.Location = New System.Drawing.Point(26, 133)
        Me.optFdTree1_4_Dic.Name = "optFdTree1_4_Dic"
        Me.optFdTree1_4_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_4_Dic.TabIndex = 3
        Me.optFdTree1_4_Dic.TabStop = True
        Me.optFdTree1_4_Dic.Text = "4."
        Me.optFdTree1_4_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree1_3_Dic
        '
        Me.optFdTree1_3_Dic.AutoSize = True
        Me.optFdTree1_3_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree1_3_Dic.Location = New System.Drawing.Point(26, 107)
        Me.optFdTree1_3_Dic.Name = "optFdTree1_3_Dic"
        Me.optFdTree1_3_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_3_Dic.TabIndex = 2
        Me.optFdTree1_3_Dic.TabStop = True
        Me.optFdTree1_3_Dic.Text = "3."
        Me.optFdTree1_3_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree1_2_Dic
        '
        Me.optFdTree1_2_Dic.AutoSize = True
        Me.optFdTree1_2_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree1_2_Dic.Location = New System.Drawing.Point(26, 81)
        Me.optFdTree1_2_Dic.Name = "optFdTree1_2_Dic"
        Me.optFdTree1_2_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_2_Dic.TabIndex = 1
        Me.optFdTree1_2_Dic.TabStop = True
        Me.optFdTree1_2_Dic.Text = "2."
        Me.optFdTree1_2_Dic.UseVisualStyleBackColor = False
        '
        'optFdTree1_1_Dic
        '
        Me.optFdTree1_1_Dic.AutoSize = True
        Me.optFdTree1_1_Dic.BackColor = System.Drawing.Color.White
        Me.optFdTree1_1_Dic.Location = New System.Drawing.Point(26, 55)
        Me.optFdTree1_1_Dic.Name = "optFdTree1_1_Dic"
        Me.optFdTree1_1_Dic.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_1_Dic.TabIndex = 0
        Me.optFdTree1_1_Dic.TabStop = True
        Me.optFdTree1_1_Dic.Text = "1."
        Me.optFdTree1_1_Dic.UseVisualStyleBackColor = False
        '
        'picFdTree1_Dic
        '
        Me.picFdTree1_Dic.BackColor = System.Drawing.Color.White
        Me.picFdTree1_Dic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdTree1_Dic.Location = New System.Drawing.Point(15, 46)
        Me.picFdTree1_Dic.Name = "picFdTree1_Dic"
        Me.picFdTree1_Dic.Size = New System.Drawing.Size(305, 117)
        Me.picFdTree1_Dic.TabIndex = 4
        Me.picFdTree1_Dic.TabStop = False
        '
        'tabSubDic_Add
        '
        Me.tabSubDic_Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDic_Add.Controls.Add(Me.cmdAddDictionary)
        Me.tabSubDic_Add.Controls.Add(Me.txtAddDicName)
        Me.tabSubDic_Add.Controls.Add(Me.lblAddDicName)
        Me.tabSubDic_Add.Controls.Add(Me.txtDicName_SubDicAdd)
        Me.tabSubDic_Add.Controls.Add(Me.lblDicName_SubDicAdd)
        Me.tabSubDic_Add.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDic_Add.Name = "tabSubDic_Add"
        Me.tabSubDic_Add.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubDic_Add.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDic_Add.TabIndex = 1
        Me.tabSubDic_Add.Text = "新增"
        '
        'cmdAddDictionary
        '
        Me.cmdAddDictionary.Enabled = False
        Me.cmdAddDictionary.Location = New System.Drawing.Point(310, 46)
        Me.cmdAddDictionary.Name = "cmdAddDictionary"
        Me.cmdAddDictionary.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddDictionary.TabIndex = 4
        Me.cmdAddDictionary.Text = "新增"
        Me.cmdAddDictionary.UseVisualStyleBackColor = True
        '
        'txtAddDicName
        '
        Me.txtAddDicName.Location = New System.Drawing.Point(37, 123)
        Me.txtAddDicName.Name = "txtAddDicName"
        Me.txtAddDicName.Size = New System.Drawing.Size(255, 27)
        Me.txtAddDicName.TabIndex = 3
        '
        'lblAddDicName
        '
        Me.lblAddDicName.AutoSize = True
        Me.lblAddDicName.Location = New System.Drawing.Point(34, 95)
        Me.lblAddDicName.Name = "lblAddDicName"
        Me.lblAddDicName.Size = New System.Drawing.Size(152, 16)
        Me.lblAddDicName.TabIndex = 2
        Me.lblAddDicName.Text = "新增的字詞釋義名稱"
        '
        'txtDicName_SubDicAdd
        '
        Me.txtDicName_SubDicAdd.Location = New System.Drawing.Point(37, 46)
        Me.txtDicName_SubDicAdd.Name = "txtDicName_SubDicAdd"
        Me.txtDicName_SubDicAdd.ReadOnly = True
        Me.txtDicName_SubDicAdd.Size = New System.Drawing.Size(255, 27)
        Me.txtDicName_SubDicAdd.TabIndex = 1
        '
        'lblDicName_SubDicAdd
        '
        Me.lblDicName_SubDicAdd.AutoSize = True
        Me.lblDicName_SubDicAdd.Location = New System.Drawing.Point(34, 18)
        Me.lblDicName_SubDicAdd.Name = "lblDicName_SubDicAdd"
        Me.lblDicName_SubDicAdd.Size = New System.Drawing.Size(152, 16)
        Me.lblDicName_SubDicAdd.TabIndex = 0
        Me.lblDicName_SubDicAdd.Text = "目前的字詞釋義名稱"
        '
        'tabSubDic_Link
        '
        Me.tabSubDic_Link.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDic_Link.Controls.Add(Me.txtDicName_SubDicLink)
        Me.tabSubDic_Link.Controls.Add(Me.lblDicName_SubDicLink)
        Me.tabSubDic_Link.Controls.Add(Me.cmdDeleteDocLink_Dic)
        Me.tabSubDic_Link.Controls.Add(Me.lstDicLinkDoc)
        Me.tabSubDic_Link.Controls.Add(Me.lblDocName_SubDicLink)
        Me.tabSubDic_Link.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDic_Link.Name = "tabSubDic_Link"
        Me.tabSubDic_Link.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDic_Link.TabIndex = 2
        Me.tabSubDic_Link.Text = "連結"
        '
        'txtDicName_SubDicLink
        '
        Me.txtDicName_SubDicLink.Location = New System.Drawing.Point(20, 48)
        Me.txtDicName_SubDicLink.Name = "txtDicName_SubDicLink"
        Me.txtDicName_SubDicLink.ReadOnly = True
        Me.txtDicName_SubDicLink.Size = New System.Drawing.Size(255, 27)
        Me.txtDicName_SubDicLink.TabIndex = 30
        '
        'lblDicName_SubDicLink
        '
        Me.lblDicName_SubDicLink.AutoSize = True
        Me.lblDicName_SubDicLink.Location = New System.Drawing.Point(17, 20)
        Me.lblDicName_SubDicLink.Name = "lblDicName_SubDicLink"
        Me.lblDicName_SubDicLink.Size = New System.Drawing.Size(152, 16)
        Me.lblDicName_SubDicLink.TabIndex = 29
        Me.lblDicName_SubDicLink.Text = "目前的字詞釋義名稱"
        '
        'cmdDeleteDocLink_Dic
        '
        Me.cmdDeleteDocLink_Dic.Enabled = False
        Me.cmdDeleteDocLink_Dic.Location = New System.Drawing.Point(290, 131)
        Me.cmdDeleteDocLink_Dic.Name = "cmdDeleteDocLink_Dic"
        Me.cmdDeleteDocLink_Dic.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteDocLink_Dic.TabIndex = 28
        Me.cmdDeleteDocLink_Dic.Text = "刪除"
        Me.cmdDeleteDocLink_Dic.UseVisualStyleBackColor = True
        '
        'lstDicLinkDoc
        '
        Me.lstDicLinkDoc.FormattingEnabled = True
        Me.lstDicLinkDoc.ItemHeight = 16
        Me.lstDicLinkDoc.Location = New System.Drawing.Point(20, 131)
        Me.lstDicLinkDoc.Name = "lstDicLinkDoc"
        Me.lstDicLinkDoc.Size = New System.Drawing.Size(252, 212)
        Me.lstDicLinkDoc.TabIndex = 27
        '
        'lblDocName_SubDicLink
        '
        Me.lblDocName_SubDicLink.AutoSize = True
        Me.lblDocName_SubDicLink.Location = New System.Drawing.Point(17, 100)
        Me.lblDocName_SubDicLink.Name = "lblDocName_SubDicLink"
        Me.lblDocName_SubDicLink.Size = New System.Drawing.Size(168, 16)
        Me.lblDocName_SubDicLink.TabIndex = 26
        Me.lblDocName_SubDicLink.Text = "目前已連結的文件名稱"
        '
        'tabSubDic_Rename
        '
        Me.tabSubDic_Rename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDic_Rename.Controls.Add(Me.cmdRenameDictionary)
        Me.tabSubDic_Rename.Controls.Add(Me.txtRenameDicName)
        Me.tabSubDic_Rename.Controls.Add(Me.lblRenameDicName)
        Me.tabSubDic_Rename.Controls.Add(Me.txtDicName_SubDicRename)
        Me.tabSubDic_Rename.Controls.Add(Me.lblDicName_SubDicRename)
        Me.tabSubDic_Rename.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDic_Rename.Name = "tabSubDic_Rename"
        Me.tabSubDic_Rename.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDic_Rename.TabIndex = 3
        Me.tabSubDic_Rename.Text = "更名"
        '
        'cmdRenameDictionary
        '
        Me.cmdRenameDictionary.Enabled = False
        Me.cmdRenameDictionary.Location = New System.Drawing.Point(294, 45)
        Me.cmdRenameDictionary.Name = "cmdRenameDictionary"
        Me.cmdRenameDictionary.Size = New System.Drawing.Size(75, 23)
        Me.cmdRenameDictionary.TabIndex = 9
        Me.cmdRenameDictionary.Text = "更名"
        Me.cmdRenameDictionary.UseVisualStyleBackColor = True
        '
        'txtRenameDicName
        '
        Me.txtRenameDicName.Location = New System.Drawing.Point(21, 122)
        Me.txtRenameDicName.Name = "txtRenameDicName"
        Me.txtRenameDicName.Size = New System.Drawing.Size(255, 27)
        Me.txtRenameDicName.TabIndex = 8
        '
        'lblRenameDicName
        '
        Me.lblRenameDicName.AutoSize = True
        Me.lblRenameDicName.Location = New System.Drawing.Point(18, 94)
        Me.lblRenameDicName.Name = "lblRenameDicName"
        Me.lblRenameDicName.Size = New System.Drawing.Size(136, 16)
        Me.lblRenameDicName.TabIndex = 7
        Me.lblRenameDicName.Text = "新的字詞釋義名稱"
        '
        'txtDicName_SubDicRename
        '
        Me.txtDicName_SubDicRename.Location = New System.Drawing.Point(21, 45)
        Me.txtDicName_SubDicRename.Name = "txtDicName_SubDicRename"
        Me.txtDicName_SubDicRename.ReadOnly = True
        Me.txtDicName_SubDicRename.Size = New System.Drawing.Size(255, 27)
        Me.txtDicName_SubDicRename.TabIndex = 6
        '
        'lblDicName_SubDicRename
        '
        Me.lblDicName_SubDicRename.AutoSize = True
        Me.lblDicName_SubDicRename.Location = New System.Drawing.Point(18, 17)
        Me.lblDicName_SubDicRename.Name = "lblDicName_SubDicRename"
        Me.lblDicName_SubDicRename.Size = New System.Drawing.Size(152, 16)
        Me.lblDicName_SubDicRename.TabIndex = 5
        Me.lblDicName_SubDicRename.Text = "目前的字詞釋義名稱"
        '
        'tabSubDic_Delete
        '
        Me.tabSubDic_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDic_Delete.Controls.Add(Me.txtDeleteDicComment)
        Me.tabSubDic_Delete.Controls.Add(Me.cmdDeleteDictionary)
        Me.tabSubDic_Delete.Controls.Add(Me.txtDicName_SubDicDelete)
        Me.tabSubDic_Delete.Controls.Add(Me.lblDicName_SubDicDelete)
        Me.tabSubDic_Delete.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDic_Delete.Name = "tabSubDic_Delete"
        Me.tabSubDic_Delete.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDic_Delete.TabIndex = 4
        Me.tabSubDic_Delete.Text = "刪除"
        '
        'txtDeleteDicComment
        '
        Me.txtDeleteDicComment.Location = New System.Drawing.Point(18, 183)
        Me.txtDeleteDicComment.Multiline = True
        Me.txtDeleteDicComment.Name = "txtDeleteDicComment"
        Me.txtDeleteDicComment.ReadOnly = True
        Me.txtDeleteDicComment.Size = New System.Drawing.Size(255, 87)
        Me.txtDeleteDicComment.TabIndex = 17
        Me.txtDeleteDicComment.Text = "刪除字詞釋義，同時會刪除相關的文件連結。"
        '
        'cmdDeleteDictionary
        '
        Me.cmdDeleteDictionary.Enabled = False
        Me.cmdDeleteDictionary.Location = New System.Drawing.Point(291, 47)
        Me.cmdDeleteDictionary.Name = "cmdDeleteDictionary"
        Me.cmdDeleteDictionary.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteDictionary.TabIndex = 12
        Me.cmdDeleteDictionary.Text = "刪除"
        Me.cmdDeleteDictionary.UseVisualStyleBackColor = True
        '
        'txtDicName_SubDicDelete
        '
        Me.txtDicName_SubDicDelete.Location = New System.Drawing.Point(18, 47)
        Me.txtDicName_SubDicDelete.Name = "txtDicName_SubDicDelete"
        Me.txtDicName_SubDicDelete.ReadOnly = True
        Me.txtDicName_SubDicDelete.Size = New System.Drawing.Size(255, 27)
        Me.txtDicName_SubDicDelete.TabIndex = 11
        '
        'lblDicName_SubDicDelete
        '
        Me.lblDicName_SubDicDelete.AutoSize = True
        Me.lblDicName_SubDicDelete.Location = New System.Drawing.Point(15, 19)
        Me.lblDicName_SubDicDelete.Name = "lblDicName_SubDicDelete"
        Me.lblDicName_SubDicDelete.Size = New System.Drawing.Size(152, 16)
        Me.lblDicName_SubDicDelete.TabIndex = 10
        Me.lblDicName_SubDicDelete.Text = "目前的字詞釋義名稱"
        '
        'tabContextReference
        '
        Me.tabContextReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabContextReference.Controls.Add(Me.tabContextList)
        Me.tabContextReference.Controls.Add(Me.tabSubContext)
        Me.tabContextReference.Location = New System.Drawing.Point(4, 26)
        Me.tabContextReference.Name = "tabContextReference"
        Me.tabContextReference.Size = New System.Drawing.Size(692, 411)
        Me.tabContextReference.TabIndex = 3
        Me.tabContextReference.Text = "情境指涉"
        '
        'tabContextList
        '
        Me.tabContextList.Controls.Add(Me.tabContextName)
        Me.tabContextList.Controls.Add(Me.tabContextTemplate)
        Me.tabContextList.Location = New System.Drawing.Point(7, 16)
        Me.tabContextList.Name = "tabContextList"
        Me.tabContextList.SelectedIndex = 0
        Me.tabContextList.Size = New System.Drawing.Size(239, 389)
        Me.tabContextList.TabIndex = 3
        '
        'tabContextName
        '
        Me.tabContextName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabContextName.Controls.Add(Me.lstContext)
        Me.tabContextName.Location = New System.Drawing.Point(4, 26)
        Me.tabContextName.Name = "tabContextName"
        Me.tabContextName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabContextName.Size = New System.Drawing.Size(231, 359)
        Me.tabContextName.TabIndex = 0
        Me.tabContextName.Text = "情境指涉名稱"
        '
        'lstContext
        '
        Me.lstContext.FormattingEnabled = True
        Me.lstContext.HorizontalScrollbar = True
        Me.lstContext.ItemHeight = 16
        Me.lstContext.Location = New System.Drawing.Point(6, 10)
        Me.lstContext.Name = "lstContext"
        Me.lstContext.Size = New System.Drawing.Size(219, 340)
        Me.lstContext.TabIndex = 1
        '
        'tabContextTemplate
        '
        Me.tabContextTemplate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabContextTemplate.Controls.Add(Me.lstContextTemplate)
        Me.tabContextTemplate.Location = New System.Drawing.Point(4, 26)
        Me.tabContextTemplate.Name = "tabContextTemplate"
        Me.tabContextTemplate.Size = New System.Drawing.Size(231, 359)
        Me.tabContextTemplate.TabIndex = 1
        Me.tabContextTemplate.Text = "情境指涉範本"
        '
        'lstContextTemplate
        '
        Me.lstContextTemplate.FormattingEnabled = True
        Me.lstContextTemplate.HorizontalScrollbar = True
        Me.lstContextTemplate.ItemHeight = 16
        Me.lstContextTemplate.Location = New System.Drawing.Point(6, 9)
        Me.lstContextTemplate.Name = "lstContextTemplate"
        Me.lstContextTemplate.Size = New System.Drawing.Size(219, 340)
        Me.lstContextTemplate.TabIndex = 2
        '
        'tabSubContext
        '
        Me.tabSubContext.Controls.Add(Me.tabSubContext_TreeFolder)
        Me.tabSubContext.Controls.Add(Me.tabSubContext_Add)
        Me.tabSubContext.Controls.Add(Me.tabSubContext_Link)
        Me.tabSubContext.Controls.Add(Me.tabSubContext_Rename)
        Me.tabSubContext.Controls.Add(Me.tabSubContext_Delete)
        Me.tabSubContext.Location = New System.Drawing.Point(253, 20)
        Me.tabSubContext.Name = "tabSubContext"
        Me.tabSubContext.SelectedIndex = 0
        Me.tabSubContext.Size = New System.Drawing.Size(412, 385)
        Me.tabSubContext.TabIndex = 2
        '
        'tabSubContext_TreeFolder
        '
        Me.tabSubContext_TreeFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubContext_TreeFolder.Controls.Add(Me.lblFdTree2_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.lblFdTree1_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree2_4_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree2_3_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree2_2_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree2_1_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.picFdTree2_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.cmdContextExtract)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.cmdContextPut)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree1_4_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree1_3_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree1_2_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.optFdTree1_1_Context)
        Me.tabSubContext_TreeFolder.Controls.Add(Me.picFdTree1_Context)
        Me.tabSubContext_TreeFolder.Location = New System.Drawing.Point(4, 26)
        Me.tabSubContext_TreeFolder.Name = "tabSubContext_TreeFolder"
        Me.tabSubContext_TreeFolder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubContext_TreeFolder.Size = New System.Drawing.Size(404, 355)
        Me.tabSubContext_TreeFolder.TabIndex = 0
        Me.tabSubContext_TreeFolder.Text = "知識結構夾"
        '
        'lblFdTree2_Context
        '
        Me.lblFdTree2_Context.AutoSize = True
        Me.lblFdTree2_Context.Location = New System.Drawing.Point(12, 182)
        Me.lblFdTree2_Context.Name = "lblFdTree2_Context"
        Me.lblFdTree2_Context.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree2_Context.TabIndex = 13
        Me.lblFdTree2_Context.Text = "知識結構夾二"
        '
        'lblFdTree1_Context
        '
        Me.lblFdTree1_Context.AutoSize = True
        Me.lblFdTree1_Context.Location = New System.Drawing.Point(12, 18)
        Me.lblFdTree1_Context.Name = "lblFdTree1_Context"
        Me.lblFdTree1_Context.Size = New System.Drawing.Size(104, 16)
        Me.lblFdTree1_Context.TabIndex = 12
        Me.lblFdTree1_Context.Text = "知識結構夾一"
        '
        'optFdTree2_4_Context
        '
        Me.optFdTree2_4_Context.AutoSize = True
        Me.optFdTree2_4_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree2_4_Context.Location = New System.Drawing.Point(26, 298)
        Me.optFdTree2_4_Context.Name = "optFdTree2_4_Context"
        Me.optFdTree2_4_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_4_Context.TabIndex = 10
        Me.optFdTree2_4_Context.Text = "4."
        Me.optFdTree2_4_Context.UseVisualStyleBackColor = False
        '
        'optFdTree2_3_Context
        '
        Me.optFdTree2_3_Context.AutoSize = True
        Me.optFdTree2_3_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree2_3_Context.Location = New System.Drawing.Point(26, 272)
        Me.optFdTree2_3_Context.Name = "optFdTree2_3_Context"
        Me.optFdTree2_3_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_3_Context.TabIndex = 9
        Me.optFdTree2_3_Context.Text = "3."
        Me.optFdTree2_3_Context.UseVisualStyleBackColor = False
        '
        'optFdTree2_2_Context
        '
        Me.optFdTree2_2_Context.AutoSize = True
        Me.optFdTree2_2_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree2_2_Context.Location = New System.Drawing.Point(26, 246)
        Me.optFdTree2_2_Context.Name = "optFdTree2_2_Context"
        Me.optFdTree2_2_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_2_Context.TabIndex = 8
        Me.optFdTree2_2_Context.Text = "2."
        Me.optFdTree2_2_Context.UseVisualStyleBackColor = False
        '
        'optFdTree2_1_Context
        '
        Me.optFdTree2_1_Context.AutoSize = True
        Me.optFdTree2_1_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree2_1_Context.Location = New System.Drawing.Point(26, 220)
        Me.optFdTree2_1_Context.Name = "optFdTree2_1_Context"
        Me.optFdTree2_1_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree2_1_Context.TabIndex = 7
        Me.optFdTree2_1_Context.Text = "1."
        Me.optFdTree2_1_Context.UseVisualStyleBackColor = False
        '
        'picFdTree2_Context
        '
        Me.picFdTree2_Context.BackColor = System.Drawing.Color.White
        Me.picFdTree2_Context.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdTree2_Context.Location = New System.Drawing.Point(15, 211)
        Me.picFdTree2_Context.Name = "picFdTree2_Context"
        Me.picFdTree2_Context.Size = New System.Drawing.Size(305, 117)
        Me.picFdTree2_Context.TabIndex = 11
        Me.picFdTree2_Context.TabStop = False
        '
        'cmdContextExtract
        '
        Me.cmdContextExtract.Enabled = False
        Me.cmdContextExtract.Location = New System.Drawing.Point(337, 94)
        Me.cmdContextExtract.Name = "cmdContextExtract"
        Me.cmdContextExtract.Size = New System.Drawing.Size(51, 24)
        Me.cmdContextExtract.TabIndex = 6
        Me.cmdContextExtract.Text = "取出"
        Me.cmdContextExtract.UseVisualStyleBackColor = True
        '
        'cmdContextPut
        '
        Me.cmdContextPut.Location = New System.Drawing.Point(337, 46)
        Me.cmdContextPut.Name = "cmdContextPut"
        Me.cmdContextPut.Size = New System.Drawing.Size(51, 24)
        Me.cmdContextPut.TabIndex = 5
        Me.cmdContextPut.Text = "放入"
        Me.cmdContextPut.UseVisualStyleBackColor = True
        '
        'optFdTree1_4_Context
        '
        Me.optFdTree1_4_Context.AutoSize = True
        Me.optFdTree1_4_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree1_4_Context.Location = New System.Drawing.Point(26, 133)
        Me.optFdTree1_4_Context.Name = "optFdTree1_4_Context"
        Me.optFdTree1_4_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_4_Context.TabIndex = 3
        Me.optFdTree1_4_Context.Text = "4."
        Me.optFdTree1_4_Context.UseVisualStyleBackColor = False
        '
        'optFdTree1_3_Context
        '
        Me.optFdTree1_3_Context.AutoSize = True
        Me.optFdTree1_3_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree1_3_Context.Location = New System.Drawing.Point(26, 107)
        Me.optFdTree1_3_Context.Name = "optFdTree1_3_Context"
        Me.optFdTree1_3_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_3_Context.TabIndex = 2
        Me.optFdTree1_3_Context.Text = "3."
        Me.optFdTree1_3_Context.UseVisualStyleBackColor = False
        '
        'optFdTree1_2_Context
        '
        Me.optFdTree1_2_Context.AutoSize = True
        Me.optFdTree1_2_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree1_2_Context.Location = New System.Drawing.Point(26, 81)
        Me.optFdTree1_2_Context.Name = "optFdTree1_2_Context"
        Me.optFdTree1_2_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_2_Context.TabIndex = 1
        Me.optFdTree1_2_Context.Text = "2."
        Me.optFdTree1_2_Context.UseVisualStyleBackColor = False
        '
        'optFdTree1_1_Context
        '
        Me.optFdTree1_1_Context.AutoSize = True
        Me.optFdTree1_1_Context.BackColor = System.Drawing.Color.White
        Me.optFdTree1_1_Context.Location = New System.Drawing.Point(26, 55)
        Me.optFdTree1_1_Context.Name = "optFdTree1_1_Context"
        Me.optFdTree1_1_Context.Size = New System.Drawing.Size(38, 20)
        Me.optFdTree1_1_Context.TabIndex = 0
        Me.optFdTree1_1_Context.Text = "1."
        Me.optFdTree1_1_Context.UseVisualStyleBackColor = False
        '
        'picFdTree1_Context
        '
        Me.picFdTree1_Context.BackColor = System.Drawing.Color.White
        Me.picFdTree1_Context.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdTree1_Context.Location = New System.Drawing.Point(15, 46)
        Me.picFdTree1_Context.Name = "picFdTree1_Context"
        Me.picFdTree1_Context.Size = New System.Drawing.Size(305, 117)
        Me.picFdTree1_Context.TabIndex = 4
        Me.picFdTree1_Context.TabStop = False
        '
        'tabSubContext_Add
        '
        Me.tabSubContext_Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubContext_Add.Controls.Add(Me.txtContextName_SubContextTemplateAdd)
        Me.tabSubContext_Add.Controls.Add(Me.lblContextName_SubContextTemplateAdd)
        Me.tabSubContext_Add.Controls.Add(Me.cmdAddContext)
        Me.tabSubContext_Add.Controls.Add(Me.txtAddContextName)
        Me.tabSubContext_Add.Controls.Add(Me.lblAddContextName)
        Me.tabSubContext_Add.Controls.Add(Me.txtContextName_SubContextAdd)
        Me.tabSubContext_Add.Controls.Add(Me.lblContextName_SubContextAdd)
        Me.tabSubContext_Add.Location = New System.Drawing.Point(4, 26)
        Me.tabSubContext_Add.Name = "tabSubContext_Add"
        Me.tabSubContext_Add.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubContext_Add.Size = New System.Drawing.Size(404, 355)
        Me.tabSubContext_Add.TabIndex = 1
        Me.tabSubContext_Add.Text = "新增"
        '
        'txtContextName_SubContextTemplateAdd
        '
        Me.txtContextName_SubContextTemplateAdd.Location = New System.Drawing.Point(37, 208)
        Me.txtContextName_SubContextTemplateAdd.Name = "txtContextName_SubContextTemplateAdd"
        Me.txtContextName_SubContextTemplateAdd.ReadOnly = True
        Me.txtContextName_SubContextTemplateAdd.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextTemplateAdd.TabIndex = 6
        '
        'lblContextName_SubContextTemplateAdd
        '
        Me.lblContextName_SubContextTemplateAdd.AutoSize = True
        Me.lblContextName_SubContextTemplateAdd.Location = New System.Drawing.Point(34, 180)
        Me.lblContextName_SubContextTemplateAdd.Name = "lblContextName_SubContextTemplateAdd"
        Me.lblContextName_SubContextTemplateAdd.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextTemplateAdd.TabIndex = 5
        Me.lblContextName_SubContextTemplateAdd.Text = "參考的情境指涉範本"
        '
        'cmdAddContext
        '
        Me.cmdAddContext.Enabled = False
        Me.cmdAddContext.Location = New System.Drawing.Point(310, 46)
        Me.cmdAddContext.Name = "cmdAddContext"
        Me.cmdAddContext.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddContext.TabIndex = 4
        Me.cmdAddContext.Text = "新增"
        Me.cmdAddContext.UseVisualStyleBackColor = True
        '
        'txtAddContextName
        '
        Me.txtAddContextName.Location = New System.Drawing.Point(37, 123)
        Me.txtAddContextName.Name = "txtAddContextName"
        Me.txtAddContextName.Size = New System.Drawing.Size(255, 27)
        Me.txtAddContextName.TabIndex = 3
        '
        'lblAddContextName
        '
        Me.lblAddContextName.AutoSize = True
        Me.lblAddContextName.Location = New System.Drawing.Point(34, 95)
        Me.lblAddContextName.Name = "lblAddContextName"
        Me.lblAddContextName.Size = New System.Drawing.Size(152, 16)
        Me.lblAddContextName.TabIndex = 2
        Me.lblAddContextName.Text = "新增的情境指涉名稱"
        '
        'txtContextName_SubContextAdd
        '
        Me.txtContextName_SubContextAdd.Location = New System.Drawing.Point(37, 46)
        Me.txtContextName_SubContextAdd.Name = "txtContextName_SubContextAdd"
        Me.txtContextName_SubContextAdd.ReadOnly = True
        Me.txtContextName_SubContextAdd.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextAdd.TabIndex = 1
        '
        'lblContextName_SubContextAdd
        '
        Me.lblContextName_SubContextAdd.AutoSize = True
        Me.lblContextName_SubContextAdd.Location = New System.Drawing.Point(34, 18)
        Me.lblContextName_SubContextAdd.Name = "lblContextName_SubContextAdd"
        Me.lblContextName_SubContextAdd.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextAdd.TabIndex = 0
        Me.lblContextName_SubContextAdd.Text = "目前的情境指涉名稱"
        '
        'tabSubContext_Link
        '
        Me.tabSubContext_Link.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubContext_Link.Controls.Add(Me.lstContextLink)
        Me.tabSubContext_Link.Controls.Add(Me.txtContextName_SubContextTemplateLink)
        Me.tabSubContext_Link.Controls.Add(Me.lblContextName_SubContextTemplateLink)
        Me.tabSubContext_Link.Controls.Add(Me.txtContextName_SubContextLink)
        Me.tabSubContext_Link.Controls.Add(Me.lblContextName_SubContextLink)
        Me.tabSubContext_Link.Controls.Add(Me.cmdDeleteDocLink_Context)
        Me.tabSubContext_Link.Controls.Add(Me.lstContextLinkDoc)
        Me.tabSubContext_Link.Controls.Add(Me.lblDocName_SubContextLink)
        Me.tabSubContext_Link.Location = New System.Drawing.Point(4, 26)
        Me.tabSubContext_Link.Name = "tabSubContext_Link"
        Me.tabSubContext_Link.Size = New System.Drawing.Size(404, 355)
        Me.tabSubContext_Link.TabIndex = 2
        Me.tabSubContext_Link.Text = "連結"
        '
        'lstContextLink
        '
        Me.lstContextLink.FormattingEnabled = True
        Me.lstContextLink.ItemHeight = 16
        Me.lstContextLink.Location = New System.Drawing.Point(20, 131)
        Me.lstContextLink.Name = "lstContextLink"
        Me.lstContextLink.Size = New System.Drawing.Size(252, 212)
        Me.lstContextLink.TabIndex = 33
        '
        'txtContextName_SubContextTemplateLink
        '
        Me.txtContextName_SubContextTemplateLink.Location = New System.Drawing.Point(20, 131)
        Me.txtContextName_SubContextTemplateLink.Name = "txtContextName_SubContextTemplateLink"
        Me.txtContextName_SubContextTemplateLink.ReadOnly = True
        Me.txtContextName_SubContextTemplateLink.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextTemplateLink.TabIndex = 32
        '
        'lblContextName_SubContextTemplateLink
        '
        Me.lblContextName_SubContextTemplateLink.AutoSize = True
        Me.lblContextName_SubContextTemplateLink.Location = New System.Drawing.Point(17, 101)
        Me.lblContextName_SubContextTemplateLink.Name = "lblContextName_SubContextTemplateLink"
        Me.lblContextName_SubContextTemplateLink.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextTemplateLink.TabIndex = 31
        Me.lblContextName_SubContextTemplateLink.Text = "參考的情境指涉範本"
        '
        'txtContextName_SubContextLink
        '
        Me.txtContextName_SubContextLink.Location = New System.Drawing.Point(20, 48)
        Me.txtContextName_SubContextLink.Name = "txtContextName_SubContextLink"
        Me.txtContextName_SubContextLink.ReadOnly = True
        Me.txtContextName_SubContextLink.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextLink.TabIndex = 30
        '
        'lblContextName_SubContextLink
        '
        Me.lblContextName_SubContextLink.AutoSize = True
        Me.lblContextName_SubContextLink.Location = New System.Drawing.Point(17, 20)
        Me.lblContextName_SubContextLink.Name = "lblContextName_SubContextLink"
        Me.lblContextName_SubContextLink.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextLink.TabIndex = 29
        Me.lblContextName_SubContextLink.Text = "目前的情境指涉名稱"
        '
        'cmdDeleteDocLink_Context
        '
        Me.cmdDeleteDocLink_Context.Enabled = False
        Me.cmdDeleteDocLink_Context.Location = New System.Drawing.Point(295, 195)
        Me.cmdDeleteDocLink_Context.Name = "cmdDeleteDocLink_Context"
        Me.cmdDeleteDocLink_Context.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteDocLink_Context.TabIndex = 28
        Me.cmdDeleteDocLink_Context.Text = "刪除"
        Me.cmdDeleteDocLink_Context.UseVisualStyleBackColor = True
        '
        'lstContextLinkDoc
        '
        Me.lstContextLinkDoc.FormattingEnabled = True
        Me.lstContextLinkDoc.ItemHeight = 16
        Me.lstContextLinkDoc.Location = New System.Drawing.Point(20, 195)
        Me.lstContextLinkDoc.Name = "lstContextLinkDoc"
        Me.lstContextLinkDoc.Size = New System.Drawing.Size(252, 148)
        Me.lstContextLinkDoc.TabIndex = 27
        '
        'lblDocName_SubContextLink
        '
        Me.lblDocName_SubContextLink.AutoSize = True
        Me.lblDocName_SubContextLink.Location = New System.Drawing.Point(17, 168)
        Me.lblDocName_SubContextLink.Name = "lblDocName_SubContextLink"
        Me.lblDocName_SubContextLink.Size = New System.Drawing.Size(168, 16)
        Me.lblDocName_SubContextLink.TabIndex = 26
        Me.lblDocName_SubContextLink.Text = "目前已連結的文件名稱"
        '
        'tabSubContext_Rename
        '
        Me.tabSubContext_Rename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubContext_Rename.Controls.Add(Me.cmdRenameContext)
        Me.tabSubContext_Rename.Controls.Add(Me.txtRenameContextName)
        Me.tabSubContext_Rename.Controls.Add(Me.lblRenameContextName)
        Me.tabSubContext_Rename.Controls.Add(Me.txtContextName_SubContextRename)
        Me.tabSubContext_Rename.Controls.Add(Me.lblContextName_SubContextRename)
        Me.tabSubContext_Rename.Location = New System.Drawing.Point(4, 26)
        Me.tabSubContext_Rename.Name = "tabSubContext_Rename"
        Me.tabSubContext_Rename.Size = New System.Drawing.Size(404, 355)
        Me.tabSubContext_Rename.TabIndex = 3
        Me.tabSubContext_Rename.Text = "更名"
        '
        'cmdRenameContext
        '
        Me.cmdRenameContext.Enabled = False
        Me.cmdRenameContext.Location = New System.Drawing.Point(294, 45)
        Me.cmdRenameContext.Name = "cmdRenameContext"
        Me.cmdRenameContext.Size = New System.Drawing.Size(75, 23)
        Me.cmdRenameContext.TabIndex = 9
        Me.cmdRenameContext.Text = "更名"
        Me.cmdRenameContext.UseVisualStyleBackColor = True
        '
        'txtRenameContextName
        '
        Me.txtRenameContextName.Location = New System.Drawing.Point(21, 122)
        Me.txtRenameContextName.Name = "txtRenameContextName"
        Me.txtRenameContextName.Size = New System.Drawing.Size(255, 27)
        Me.txtRenameContextName.TabIndex = 8
        '
        'lblRenameContextName
        '
        Me.lblRenameContextName.AutoSize = True
        Me.lblRenameContextName.Location = New System.Drawing.Point(18, 94)
        Me.lblRenameContextName.Name = "lblRenameContextName"
        Me.lblRenameContextName.Size = New System.Drawing.Size(136, 16)
        Me.lblRenameContextName.TabIndex = 7
        Me.lblRenameContextName.Text = "新的情境指涉名稱"
        '
        'txtContextName_SubContextRename
        '
        Me.txtContextName_SubContextRename.Location = New System.Drawing.Point(21, 45)
        Me.txtContextName_SubContextRename.Name = "txtContextName_SubContextRename"
        Me.txtContextName_SubContextRename.ReadOnly = True
        Me.txtContextName_SubContextRename.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextRename.TabIndex = 6
        '
        'lblContextName_SubContextRename
        '
        Me.lblContextName_SubContextRename.AutoSize = True
        Me.lblContextName_SubContextRename.Location = New System.Drawing.Point(18, 17)
        Me.lblContextName_SubContextRename.Name = "lblContextName_SubContextRename"
        Me.lblContextName_SubContextRename.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextRename.TabIndex = 5
        Me.lblContextName_SubContextRename.Text = "目前的情境指涉名稱"
        '
        'tabSubContext_Delete
        '
        Me.tabSubContext_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubContext_Delete.Controls.Add(Me.txtDeleteContextComment)
        Me.tabSubContext_Delete.Controls.Add(Me.cmdDeleteContext)
        Me.tabSubContext_Delete.Controls.Add(Me.txtContextName_SubContextDelete)
        Me.tabSubContext_Delete.Controls.Add(Me.lblContextName_SubContextDelete)
        Me.tabSubContext_Delete.Location = New System.Drawing.Point(4, 26)
        Me.tabSubContext_Delete.Name = "tabSubContext_Delete"
        Me.tabSubContext_Delete.Size = New System.Drawing.Size(404, 355)
        Me.tabSubContext_Delete.TabIndex = 4
        Me.tabSubContext_Delete.Text = "刪除"
        '
        'txtDeleteContextComment
        '
        Me.txtDeleteContextComment.Location = New System.Drawing.Point(18, 183)
        Me.txtDeleteContextComment.Multiline = True
        Me.txtDeleteContextComment.Name = "txtDeleteContextComment"
        Me.txtDeleteContextComment.ReadOnly = True
        Me.txtDeleteContextComment.Size = New System.Drawing.Size(255, 87)
        Me.txtDeleteContextComment.TabIndex = 17
        Me.txtDeleteContextComment.Text = "刪除情境指涉，同時會刪除相關的文件連結。"
        '
        'cmdDeleteContext
        '
        Me.cmdDeleteContext.Enabled = False
        Me.cmdDeleteContext.Location = New System.Drawing.Point(291, 47)
        Me.cmdDeleteContext.Name = "cmdDeleteContext"
        Me.cmdDeleteContext.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteContext.TabIndex = 12
        Me.cmdDeleteContext.Text = "刪除"
        Me.cmdDeleteContext.UseVisualStyleBackColor = True
        '
        'txtContextName_SubContextDelete
        '
        Me.txtContextName_SubContextDelete.Location = New System.Drawing.Point(18, 47)
        Me.txtContextName_SubContextDelete.Name = "txtContextName_SubContextDelete"
        Me.txtContextName_SubContextDelete.ReadOnly = True
        Me.txtContextName_SubContextDelete.Size = New System.Drawing.Size(255, 27)
        Me.txtContextName_SubContextDelete.TabIndex = 11
        '
        'lblContextName_SubContextDelete
        '
        Me.lblContextName_SubContextDelete.AutoSize = True
        Me.lblContextName_SubContextDelete.Location = New System.Drawing.Point(15, 19)
        Me.lblContextName_SubContextDelete.Name = "lblContextName_SubContextDelete"
        Me.lblContextName_SubContextDelete.Size = New System.Drawing.Size(152, 16)
        Me.lblContextName_SubContextDelete.TabIndex = 10
        Me.lblContextName_SubContextDelete.Text = "目前的情境指涉名稱"
        '
        'tabDoc
        '
        Me.tabDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabDoc.Controls.Add(Me.tabSubDoc)
        Me.tabDoc.Controls.Add(Me.tabDocList)
        Me.tabDoc.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.tabDoc.Location = New System.Drawing.Point(4, 26)
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDoc.Size = New System.Drawing.Size(692, 411)
        Me.tabDoc.TabIndex = 1
        Me.tabDoc.Text = "文件"
        '
        'tabSubDoc
        '
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_DocFolder)
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_Add)
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_File)
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_Link)
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_Raname)
        Me.tabSubDoc.Controls.Add(Me.tabSubDoc_Delete)
        Me.tabSubDoc.Location = New System.Drawing.Point(253, 19)
        Me.tabSubDoc.Name = "tabSubDoc"
        Me.tabSubDoc.SelectedIndex = 0
        Me.tabSubDoc.Size = New System.Drawing.Size(412, 385)
        Me.tabSubDoc.TabIndex = 3
        '
        'tabSubDoc_DocFolder
        '
        Me.tabSubDoc_DocFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_DocFolder.Controls.Add(Me.lblFdDoc2)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.lblFdDoc1)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc2_4)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc2_3)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc2_2)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc2_1)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.picFdDoc2)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.cmdDocExtract)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.cmdDocPut)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc1_4)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc1_3)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc1_2)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.optFdDoc1_1)
        Me.tabSubDoc_DocFolder.Controls.Add(Me.picFdDoc1)
        Me.tabSubDoc_DocFolder.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_DocFolder.Name = "tabSubDoc_DocFolder"
        Me.tabSubDoc_DocFolder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubDoc_DocFolder.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_DocFolder.TabIndex = 0
        Me.tabSubDoc_DocFolder.Text = "文件夾"
        '
        'lblFdDoc2
        '
        Me.lblFdDoc2.AutoSize = True
        Me.lblFdDoc2.Location = New System.Drawing.Point(14, 186)
        Me.lblFdDoc2.Name = "lblFdDoc2"
        Me.lblFdDoc2.Size = New System.Drawing.Size(72, 16)
        Me.lblFdDoc2.TabIndex = 27
        Me.lblFdDoc2.Text = "文件夾二"
        '
        'lblFdDoc1
        '
        Me.lblFdDoc1.AutoSize = True
        Me.lblFdDoc1.Location = New System.Drawing.Point(14, 22)
        Me.lblFdDoc1.Name = "lblFdDoc1"
        Me.lblFdDoc1.Size = New System.Drawing.Size(72, 16)
        Me.lblFdDoc1.TabIndex = 26
        Me.lblFdDoc1.Text = "文件夾一"
        '
        'optFdDoc2_4
        '
        Me.optFdDoc2_4.AutoSize = True
        Me.optFdDoc2_4.BackColor = System.Drawing.Color.White
        Me.optFdDoc2_4.Location = New System.Drawing.Point(28, 302)
        Me.optFdDoc2_4.Name = "optFdDoc2_4"
        Me.optFdDoc2_4.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc2_4.TabIndex = 24
        Me.optFdDoc2_4.Text = "4."
        Me.optFdDoc2_4.UseVisualStyleBackColor = False
        '
        'optFdDoc2_3
        '
        Me.optFdDoc2_3.AutoSize = True
        Me.optFdDoc2_3.BackColor = System.Drawing.Color.White
        Me.optFdDoc2_3.Location = New System.Drawing.Point(28, 276)
        Me.optFdDoc2_3.Name = "optFdDoc2_3"
        Me.optFdDoc2_3.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc2_3.TabIndex = 23
        Me.optFdDoc2_3.Text = "3."
        Me.optFdDoc2_3.UseVisualStyleBackColor = False
        '
        'optFdDoc2_2
        '
        Me.optFdDoc2_2.AutoSize = True
        Me.optFdDoc2_2.BackColor = System.Drawing.Color.White
        Me.optFdDoc2_2.Location = New System.Drawing.Point(28, 250)
        Me.optFdDoc2_2.Name = "optFdDoc2_2"
        Me.optFdDoc2_2.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc2_2.TabIndex = 22
        Me.optFdDoc2_2.Text = "2."
        Me.optFdDoc2_2.UseVisualStyleBackColor = False
        '
        'optFdDoc2_1
        '
        Me.optFdDoc2_1.AutoSize = True
        Me.optFdDoc2_1.BackColor = System.Drawing.Color.White
        Me.optFdDoc2_1.Location = New System.Drawing.Point(28, 224)
        Me.optFdDoc2_1.Name = "optFdDoc2_1"
        Me.optFdDoc2_1.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc2_1.TabIndex = 21
        Me.optFdDoc2_1.Text = "1."
        Me.optFdDoc2_1.UseVisualStyleBackColor = False
        '
        'picFdDoc2
        '
        Me.picFdDoc2.BackColor = System.Drawing.Color.White
        Me.picFdDoc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdDoc2.Location = New System.Drawing.Point(17, 215)
        Me.picFdDoc2.Name = "picFdDoc2"
        Me.picFdDoc2.Size = New System.Drawing.Size(305, 117)
        Me.picFdDoc2.TabIndex = 25
        Me.picFdDoc2.TabStop = False
        '
        'cmdDocExtract
        '
        Me.cmdDocExtract.Enabled = False
        Me.cmdDocExtract.Location = New System.Drawing.Point(339, 98)
        Me.cmdDocExtract.Name = "cmdDocExtract"
        Me.cmdDocExtract.Size = New System.Drawing.Size(51, 24)
        Me.cmdDocExtract.TabIndex = 20
        Me.cmdDocExtract.Text = "取出"
        Me.cmdDocExtract.UseVisualStyleBackColor = True
        '
        'cmdDocPut
        '
        Me.cmdDocPut.Enabled = False
        Me.cmdDocPut.Location = New System.Drawing.Point(339, 50)
        Me.cmdDocPut.Name = "cmdDocPut"
        Me.cmdDocPut.Size = New System.Drawing.Size(51, 24)
        Me.cmdDocPut.TabIndex = 19
        Me.cmdDocPut.Text = "放入"
        Me.cmdDocPut.UseVisualStyleBackColor = True
        '
        'optFdDoc1_4
        '
        Me.optFdDoc1_4.AutoSize = True
        Me.optFdDoc1_4.BackColor = System.Drawing.Color.White
        Me.optFdDoc1_4.Location = New System.Drawing.Point(28, 137)
        Me.optFdDoc1_4.Name = "optFdDoc1_4"
        Me.optFdDoc1_4.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc1_4.TabIndex = 17
        Me.optFdDoc1_4.Text = "4."
        Me.optFdDoc1_4.UseVisualStyleBackColor = False
        '
        'optFdDoc1_3
        '
        Me.optFdDoc1_3.AutoSize = True
        Me.optFdDoc1_3.BackColor = System.Drawing.Color.White
        Me.optFdDoc1_3.Location = New System.Drawing.Point(28, 111)
        Me.optFdDoc1_3.Name = "optFdDoc1_3"
        Me.optFdDoc1_3.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc1_3.TabIndex = 16
        Me.optFdDoc1_3.Text = "3."
        Me.optFdDoc1_3.UseVisualStyleBackColor = False
        '
        'optFdDoc1_2
        '
        Me.optFdDoc1_2.AutoSize = True
        Me.optFdDoc1_2.BackColor = System.Drawing.Color.White
        Me.optFdDoc1_2.Location = New System.Drawing.Point(28, 85)
        Me.optFdDoc1_2.Name = "optFdDoc1_2"
        Me.optFdDoc1_2.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc1_2.TabIndex = 15
        Me.optFdDoc1_2.Text = "2."
        Me.optFdDoc1_2.UseVisualStyleBackColor = False
        '
        'optFdDoc1_1
        '
        Me.optFdDoc1_1.AutoSize = True
        Me.optFdDoc1_1.BackColor = System.Drawing.Color.White
        Me.optFdDoc1_1.Location = New System.Drawing.Point(28, 59)
        Me.optFdDoc1_1.Name = "optFdDoc1_1"
        Me.optFdDoc1_1.Size = New System.Drawing.Size(38, 20)
        Me.optFdDoc1_1.TabIndex = 14
        Me.optFdDoc1_1.Text = "1."
        Me.optFdDoc1_1.UseVisualStyleBackColor = False
        '
        'picFdDoc1
        '
        Me.picFdDoc1.BackColor = System.Drawing.Color.White
        Me.picFdDoc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFdDoc1.Location = New System.Drawing.Point(17, 50)
        Me.picFdDoc1.Name = "picFdDoc1"
        Me.picFdDoc1.Size = New System.Drawing.Size(305, 117)
        Me.picFdDoc1.TabIndex = 18
        Me.picFdDoc1.TabStop = False
        '
        'tabSubDoc_Add
        '
        Me.tabSubDoc_Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_Add.Controls.Add(Me.txtAddDocComment)
        Me.tabSubDoc_Add.Controls.Add(Me.cmdAddDoc)
        Me.tabSubDoc_Add.Controls.Add(Me.txtAddDocName)
        Me.tabSubDoc_Add.Controls.Add(Me.lblAddDocName)
        Me.tabSubDoc_Add.Controls.Add(Me.txtDocName_SubDocAdd)
        Me.tabSubDoc_Add.Controls.Add(Me.lblDocName_SubDocAdd)
        Me.tabSubDoc_Add.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_Add.Name = "tabSubDoc_Add"
        Me.tabSubDoc_Add.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSubDoc_Add.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_Add.TabIndex = 1
        Me.tabSubDoc_Add.Text = "新增"
        '
        'txtAddDocComment
        '
        Me.txtAddDocComment.Location = New System.Drawing.Point(22, 199)
        Me.txtAddDocComment.Multiline = True
        Me.txtAddDocComment.Name = "txtAddDocComment"
        Me.txtAddDocComment.ReadOnly = True
        Me.txtAddDocComment.Size = New System.Drawing.Size(255, 87)
        Me.txtAddDocComment.TabIndex = 16
        Me.txtAddDocComment.Text = "新增文件後，可於〔檔案〕夾中描述文件相關的本文檔案(utf8)。"
        '
        'cmdAddDoc
        '
        Me.cmdAddDoc.Enabled = False
        Me.cmdAddDoc.Location = New System.Drawing.Point(295, 45)
        Me.cmdAddDoc.Name = "cmdAddDoc"
        Me.cmdAddDoc.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddDoc.TabIndex = 14
        Me.cmdAddDoc.Text = "新增"
        Me.cmdAddDoc.UseVisualStyleBackColor = True
        '
        'txtAddDocName
        '
        Me.txtAddDocName.Location = New System.Drawing.Point(22, 122)
        Me.txtAddDocName.Name = "txtAddDocName"
        Me.txtAddDocName.Size = New System.Drawing.Size(255, 27)
        Me.txtAddDocName.TabIndex = 13
        '
        'lblAddDocName
        '
        Me.lblAddDocName.AutoSize = True
        Me.lblAddDocName.Location = New System.Drawing.Point(19, 94)
        Me.lblAddDocName.Name = "lblAddDocName"
        Me.lblAddDocName.Size = New System.Drawing.Size(120, 16)
        Me.lblAddDocName.TabIndex = 12
        Me.lblAddDocName.Text = "新增的文件名稱"
        '
        'txtDocName_SubDocAdd
        '
        Me.txtDocName_SubDocAdd.Location = New System.Drawing.Point(22, 45)
        Me.txtDocName_SubDocAdd.Name = "txtDocName_SubDocAdd"
        Me.txtDocName_SubDocAdd.ReadOnly = True
        Me.txtDocName_SubDocAdd.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName_SubDocAdd.TabIndex = 11
        '
        'lblDocName_SubDocAdd
        '
        Me.lblDocName_SubDocAdd.AutoSize = True
        Me.lblDocName_SubDocAdd.Location = New System.Drawing.Point(19, 17)
        Me.lblDocName_SubDocAdd.Name = "lblDocName_SubDocAdd"
        Me.lblDocName_SubDocAdd.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName_SubDocAdd.TabIndex = 10
        Me.lblDocName_SubDocAdd.Text = "目前的文件名稱"
        '
        'tabSubDoc_File
        '
        Me.tabSubDoc_File.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_File.Controls.Add(Me.txtDocName_SubDocFile)
        Me.tabSubDoc_File.Controls.Add(Me.lblDocName_SubDocFile)
        Me.tabSubDoc_File.Controls.Add(Me.cmdFileDownward)
        Me.tabSubDoc_File.Controls.Add(Me.cmdFileUpward)
        Me.tabSubDoc_File.Controls.Add(Me.cmdFileExtract)
        Me.tabSubDoc_File.Controls.Add(Me.cmdFileRename)
        Me.tabSubDoc_File.Controls.Add(Me.cmdFilePut)
        Me.tabSubDoc_File.Controls.Add(Me.lstTextFile)
        Me.tabSubDoc_File.Controls.Add(Me.lblFileList)
        Me.tabSubDoc_File.Controls.Add(Me.cmdGetFileName)
        Me.tabSubDoc_File.Controls.Add(Me.txtFileName_SubDocFile)
        Me.tabSubDoc_File.Controls.Add(Me.lblFileName_SubDocFile)
        Me.tabSubDoc_File.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_File.Name = "tabSubDoc_File"
        Me.tabSubDoc_File.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_File.TabIndex = 5
        Me.tabSubDoc_File.Text = "檔案"
        '
        'txtDocName_SubDocFile
        '
        Me.txtDocName_SubDocFile.Location = New System.Drawing.Point(22, 38)
        Me.txtDocName_SubDocFile.Name = "txtDocName_SubDocFile"
        Me.txtDocName_SubDocFile.ReadOnly = True
        Me.txtDocName_SubDocFile.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName_SubDocFile.TabIndex = 26
        '
        'lblDocName_SubDocFile
        '
        Me.lblDocName_SubDocFile.AutoSize = True
        Me.lblDocName_SubDocFile.Location = New System.Drawing.Point(19, 16)
        Me.lblDocName_SubDocFile.Name = "lblDocName_SubDocFile"
        Me.lblDocName_SubDocFile.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName_SubDocFile.TabIndex = 25
        Me.lblDocName_SubDocFile.Text = "目前的文件名稱"
        '
        'cmdFileDownward
        '
        Me.cmdFileDownward.Enabled = False
        Me.cmdFileDownward.Location = New System.Drawing.Point(292, 305)
        Me.cmdFileDownward.Name = "cmdFileDownward"
        Me.cmdFileDownward.Size = New System.Drawing.Size(75, 23)
        Me.cmdFileDownward.TabIndex = 24
        Me.cmdFileDownward.Text = "下移"
        Me.cmdFileDownward.UseVisualStyleBackColor = True
        '
        'cmdFileUpward
        '
        Me.cmdFileUpward.Enabled = False
        Me.cmdFileUpward.Location = New System.Drawing.Point(292, 267)
        Me.cmdFileUpward.Name = "cmdFileUpward"
        Me.cmdFileUpward.Size = New System.Drawing.Size(75, 23)
        Me.cmdFileUpward.TabIndex = 23
        Me.cmdFileUpward.Text = "上移"
        Me.cmdFileUpward.UseVisualStyleBackColor = True
        '
        'cmdFileExtract
        '
        Me.cmdFileExtract.Enabled = False
        Me.cmdFileExtract.Location = New System.Drawing.Point(292, 232)
        Me.cmdFileExtract.Name = "cmdFileExtract"
        Me.cmdFileExtract.Size = New System.Drawing.Size(75, 23)
        Me.cmdFileExtract.TabIndex = 22
        Me.cmdFileExtract.Text = "取出"
        Me.cmdFileExtract.UseVisualStyleBackColor = True
        '
        'cmdFileRename
        '
        Me.cmdFileRename.Enabled = False
        Me.cmdFileRename.Location = New System.Drawing.Point(292, 197)
        Me.cmdFileRename.Name = "cmdFileRename"
        Me.cmdFileRename.Size = New System.Drawing.Size(75, 23)
        Me.cmdFileRename.TabIndex = 21
        Me.cmdFileRename.Text = "更名"
        Me.cmdFileRename.UseVisualStyleBackColor = True
        '
        'cmdFilePut
        '
        Me.cmdFilePut.Enabled = False
        Me.cmdFilePut.Location = New System.Drawing.Point(292, 163)
        Me.cmdFilePut.Name = "cmdFilePut"
        Me.cmdFilePut.Size = New System.Drawing.Size(75, 23)
        Me.cmdFilePut.TabIndex = 20
        Me.cmdFilePut.Text = "放入"
        Me.cmdFilePut.UseVisualStyleBackColor = True
        '
        'lstTextFile
        '
        Me.lstTextFile.FormattingEnabled = True
        Me.lstTextFile.ItemHeight = 16
        Me.lstTextFile.Location = New System.Drawing.Point(22, 163)
        Me.lstTextFile.Name = "lstTextFile"
        Me.lstTextFile.Size = New System.Drawing.Size(252, 164)
        Me.lstTextFile.TabIndex = 19
        '
        'lblFileList
        '
        Me.lblFileList.AutoSize = True
        Me.lblFileList.Location = New System.Drawing.Point(19, 137)
        Me.lblFileList.Name = "lblFileList"
        Me.lblFileList.Size = New System.Drawing.Size(232, 16)
        Me.lblFileList.TabIndex = 18
        Me.lblFileList.Text = "組成文件的文字檔案名稱及次序"
        '
        'cmdGetFileName
        '
        Me.cmdGetFileName.Enabled = False
        Me.cmdGetFileName.Location = New System.Drawing.Point(292, 99)
        Me.cmdGetFileName.Name = "cmdGetFileName"
        Me.cmdGetFileName.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetFileName.TabIndex = 17
        Me.cmdGetFileName.Text = "檔名"
        Me.cmdGetFileName.UseVisualStyleBackColor = True
        '
        'txtFileName_SubDocFile
        '
        Me.txtFileName_SubDocFile.Location = New System.Drawing.Point(22, 98)
        Me.txtFileName_SubDocFile.Name = "txtFileName_SubDocFile"
        Me.txtFileName_SubDocFile.ReadOnly = True
        Me.txtFileName_SubDocFile.Size = New System.Drawing.Size(255, 27)
        Me.txtFileName_SubDocFile.TabIndex = 16
        '
        'lblFileName_SubDocFile
        '
        Me.lblFileName_SubDocFile.AutoSize = True
        Me.lblFileName_SubDocFile.Location = New System.Drawing.Point(19, 72)
        Me.lblFileName_SubDocFile.Name = "lblFileName_SubDocFile"
        Me.lblFileName_SubDocFile.Size = New System.Drawing.Size(216, 16)
        Me.lblFileName_SubDocFile.TabIndex = 15
        Me.lblFileName_SubDocFile.Text = "待放入或更新的文字檔案名稱"
        '
        'tabSubDoc_Link
        '
        Me.tabSubDoc_Link.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_Link.Controls.Add(Me.txtDocName_SubDocLink)
        Me.tabSubDoc_Link.Controls.Add(Me.lblDocName_SubDocLink)
        Me.tabSubDoc_Link.Controls.Add(Me.cmdDeleteTreeLink)
        Me.tabSubDoc_Link.Controls.Add(Me.lstDocLinkTree)
        Me.tabSubDoc_Link.Controls.Add(Me.lblTreeName_SubDocLink)
        Me.tabSubDoc_Link.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_Link.Name = "tabSubDoc_Link"
        Me.tabSubDoc_Link.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_Link.TabIndex = 2
        Me.tabSubDoc_Link.Text = "連結"
        '
        'txtDocName_SubDocLink
        '
        Me.txtDocName_SubDocLink.Location = New System.Drawing.Point(31, 44)
        Me.txtDocName_SubDocLink.Name = "txtDocName_SubDocLink"
        Me.txtDocName_SubDocLink.ReadOnly = True
        Me.txtDocName_SubDocLink.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName_SubDocLink.TabIndex = 35
        '
        'lblDocName_SubDocLink
        '
        Me.lblDocName_SubDocLink.AutoSize = True
        Me.lblDocName_SubDocLink.Location = New System.Drawing.Point(28, 16)
        Me.lblDocName_SubDocLink.Name = "lblDocName_SubDocLink"
        Me.lblDocName_SubDocLink.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName_SubDocLink.TabIndex = 34
        Me.lblDocName_SubDocLink.Text = "目前的文件名稱"
        '
        'cmdDeleteTreeLink
        '
        Me.cmdDeleteTreeLink.Enabled = False
        Me.cmdDeleteTreeLink.Location = New System.Drawing.Point(301, 127)
        Me.cmdDeleteTreeLink.Name = "cmdDeleteTreeLink"
        Me.cmdDeleteTreeLink.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteTreeLink.TabIndex = 33
        Me.cmdDeleteTreeLink.Text = "刪除"
        Me.cmdDeleteTreeLink.UseVisualStyleBackColor = True
        '
        'lstDocLinkTree
        '
        Me.lstDocLinkTree.FormattingEnabled = True
        Me.lstDocLinkTree.ItemHeight = 16
        Me.lstDocLinkTree.Location = New System.Drawing.Point(31, 127)
        Me.lstDocLinkTree.Name = "lstDocLinkTree"
        Me.lstDocLinkTree.Size = New System.Drawing.Size(252, 212)
        Me.lstDocLinkTree.TabIndex = 32
        '
        'lblTreeName_SubDocLink
        '
        Me.lblTreeName_SubDocLink.AutoSize = True
        Me.lblTreeName_SubDocLink.Location = New System.Drawing.Point(28, 96)
        Me.lblTreeName_SubDocLink.Name = "lblTreeName_SubDocLink"
        Me.lblTreeName_SubDocLink.Size = New System.Drawing.Size(200, 16)
        Me.lblTreeName_SubDocLink.TabIndex = 31
        Me.lblTreeName_SubDocLink.Text = "目前已連結的知識結構名稱"
        '
        'tabSubDoc_Raname
        '
        Me.tabSubDoc_Raname.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_Raname.Controls.Add(Me.cmdRenameDoc)
        Me.tabSubDoc_Raname.Controls.Add(Me.txtRenameDocName)
        Me.tabSubDoc_Raname.Controls.Add(Me.lblRenameDocName)
        Me.tabSubDoc_Raname.Controls.Add(Me.txtDocName_SubDocRename)
        Me.tabSubDoc_Raname.Controls.Add(Me.lblDocName_SubDocRename)
        Me.tabSubDoc_Raname.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_Raname.Name = "tabSubDoc_Raname"
        Me.tabSubDoc_Raname.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_Raname.TabIndex = 3
        Me.tabSubDoc_Raname.Text = "更名"
        '
        'cmdRenameDoc
        '
        Me.cmdRenameDoc.Enabled = False
        Me.cmdRenameDoc.Location = New System.Drawing.Point(291, 43)
        Me.cmdRenameDoc.Name = "cmdRenameDoc"
        Me.cmdRenameDoc.Size = New System.Drawing.Size(75, 23)
        Me.cmdRenameDoc.TabIndex = 14
        Me.cmdRenameDoc.Text = "更名"
        Me.cmdRenameDoc.UseVisualStyleBackColor = True
        '
        'txtRenameDocName
        '
        Me.txtRenameDocName.Location = New System.Drawing.Point(18, 120)
        Me.txtRenameDocName.Name = "txtRenameDocName"
        Me.txtRenameDocName.Size = New System.Drawing.Size(255, 27)
        Me.txtRenameDocName.TabIndex = 13
        '
        'lblRenameDocName
        '
        Me.lblRenameDocName.AutoSize = True
        Me.lblRenameDocName.Location = New System.Drawing.Point(15, 92)
        Me.lblRenameDocName.Name = "lblRenameDocName"
        Me.lblRenameDocName.Size = New System.Drawing.Size(104, 16)
        Me.lblRenameDocName.TabIndex = 12
        Me.lblRenameDocName.Text = "新的文件名稱"
        '
        'txtDocName_SubDocRename
        '
        Me.txtDocName_SubDocRename.Location = New System.Drawing.Point(18, 43)
        Me.txtDocName_SubDocRename.Name = "txtDocName_SubDocRename"
        Me.txtDocName_SubDocRename.ReadOnly = True
        Me.txtDocName_SubDocRename.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName_SubDocRename.TabIndex = 11
        '
        'lblDocName_SubDocRename
        '
        Me.lblDocName_SubDocRename.AutoSize = True
        Me.lblDocName_SubDocRename.Location = New System.Drawing.Point(15, 15)
        Me.lblDocName_SubDocRename.Name = "lblDocName_SubDocRename"
        Me.lblDocName_SubDocRename.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName_SubDocRename.TabIndex = 10
        Me.lblDocName_SubDocRename.Text = "目前的文件名稱"
        '
        'tabSubDoc_Delete
        '
        Me.tabSubDoc_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabSubDoc_Delete.Controls.Add(Me.txtDeleteDocComment)
        Me.tabSubDoc_Delete.Controls.Add(Me.cmdDeleteDoc)
        Me.tabSubDoc_Delete.Controls.Add(Me.txtDocName_SubDocDelete)
        Me.tabSubDoc_Delete.Controls.Add(Me.lblDocName_SubDocDelete)
        Me.tabSubDoc_Delete.Location = New System.Drawing.Point(4, 26)
        Me.tabSubDoc_Delete.Name = "tabSubDoc_Delete"
        Me.tabSubDoc_Delete.Size = New System.Drawing.Size(404, 355)
        Me.tabSubDoc_Delete.TabIndex = 4
        Me.tabSubDoc_Delete.Text = "刪除"
        '
        'txtDeleteDocComment
        '
        Me.txtDeleteDocComment.Location = New System.Drawing.Point(21, 184)
        Me.txtDeleteDocComment.Multiline = True
        Me.txtDeleteDocComment.Name = "txtDeleteDocComment"
        Me.txtDeleteDocComment.ReadOnly = True
        Me.txtDeleteDocComment.Size = New System.Drawing.Size(255, 87)
        Me.txtDeleteDocComment.TabIndex = 21
        Me.txtDeleteDocComment.Text = "刪除文件，同時會刪除相關的知識結構連結。"
        '
        'cmdDeleteDoc
        '
        Me.cmdDeleteDoc.Enabled = False
        Me.cmdDeleteDoc.Location = New System.Drawing.Point(294, 48)
        Me.cmdDeleteDoc.Name = "cmdDeleteDoc"
        Me.cmdDeleteDoc.Size = New System.Drawing.Size(75, 23)
        Me.cmdDeleteDoc.TabIndex = 20
        Me.cmdDeleteDoc.Text = "刪除"
        Me.cmdDeleteDoc.UseVisualStyleBackColor = True
        '
        'txtDocName_SubDocDelete
        '
        Me.txtDocName_SubDocDelete.Location = New System.Drawing.Point(21, 48)
        Me.txtDocName_SubDocDelete.Name = "txtDocName_SubDocDelete"
        Me.txtDocName_SubDocDelete.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName_SubDocDelete.TabIndex = 19
        '
        'lblDocName_SubDocDelete
        '
        Me.lblDocName_SubDocDelete.AutoSize = True
        Me.lblDocName_SubDocDelete.Location = New System.Drawing.Point(18, 20)
        Me.lblDocName_SubDocDelete.Name = "lblDocName_SubDocDelete"
        Me.lblDocName_SubDocDelete.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName_SubDocDelete.TabIndex = 18
        Me.lblDocName_SubDocDelete.Text = "目前的文件名稱"
        '
        'tabDocList
        '
        Me.tabDocList.Controls.Add(Me.tabDocName)
        Me.tabDocList.Location = New System.Drawing.Point(7, 16)
        Me.tabDocList.Name = "tabDocList"
        Me.tabDocList.SelectedIndex = 0
        Me.tabDocList.Size = New System.Drawing.Size(239, 389)
        Me.tabDocList.TabIndex = 2
        '
        'tabDocName
        '
        Me.tabDocName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tabDocName.Controls.Add(Me.lstDoc)
        Me.tabDocName.Location = New System.Drawing.Point(4, 26)
        Me.tabDocName.Name = "tabDocName"
        Me.tabDocName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDocName.Size = New System.Drawing.Size(231, 359)
        Me.tabDocName.TabIndex = 0
        Me.tabDocName.Text = "文件名稱"
        '
        'lstDoc
        '
        Me.lstDoc.FormattingEnabled = True
        Me.lstDoc.HorizontalScrollbar = True
        Me.lstDoc.ItemHeight = 16
        Me.lstDoc.Location = New System.Drawing.Point(6, 10)
        Me.lstDoc.Name = "lstDoc"
        Me.lstDoc.Size = New System.Drawing.Size(219, 340)
        Me.lstDoc.TabIndex = 1
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.FileName = "OpenFileDialog1"
        '
        'frmCatalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 457)
        Me.Controls.Add(Me.tabCat)
        Me.Name = "frmCatalog"
        Me.Text = "目錄夾"
        Me.tabCat.ResumeLayout(False)
        Me.tabTree.ResumeLayout(False)
        Me.tabTreelist.ResumeLayout(False)
        Me.tabTreeName.ResumeLayout(False)
        Me.tabSubTree.ResumeLayout(False)
        Me.tabSubTree_TreeFolder.ResumeLayout(False)
        Me.tabSubTree_TreeFolder.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFdTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSubTree_Add.ResumeLayout(False)
        Me.tabSubTree_Add.PerformLayout()
        Me.tabSubTree_Link.ResumeLayout(False)
        Me.tabSubTree_Link.PerformLayout()
        Me.tabSubTree_Rename.ResumeLayout(False)
        Me.tabSubTree_Rename.PerformLayout()
        Me.tabSubTree_Delete.ResumeLayout(False)
        Me.tabSubTree_Delete.PerformLayout()
        Me.tabDictionary.ResumeLayout(False)
        Me.tabDictionarylist.ResumeLayout(False)
        Me.tabDictionaryName.ResumeLayout(False)
        Me.tabSubDictionary.ResumeLayout(False)
        Me.tabSubDic_TreeFolder.ResumeLayout(False)
        Me.tabSubDic_TreeFolder.PerformLayout()
        CType(Me.picFdTree2_Dic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFdTree1_Dic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSubDic_Add.ResumeLayout(False)
        Me.tabSubDic_Add.PerformLayout()
        Me.tabSubDic_Link.ResumeLayout(False)
        Me.tabSubDic_Link.PerformLayout()
        Me.tabSubDic_Rename.ResumeLayout(False)
        Me.tabSubDic_Rename.PerformLayout()
        Me.tabSubDic_Delete.ResumeLayout(False)
        Me.tabSubDic_Delete.PerformLayout()
        Me.tabContextReference.ResumeLayout(False)
        Me.tabContextList.ResumeLayout(False)
        Me.tabContextName.ResumeLayout(False)
        Me.tabContextTemplate.ResumeLayout(False)
        Me.tabSubContext.ResumeLayout(False)
        Me.tabSubContext_TreeFolder.ResumeLayout(False)
        Me.tabSubContext_TreeFolder.PerformLayout()
        CType(Me.picFdTree2_Context, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFdTree1_Context, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSubContext_Add.ResumeLayout(False)
        Me.tabSubContext_Add.PerformLayout()
        Me.tabSubContext_Link.ResumeLayout(False)
        Me.tabSubContext_Link.PerformLayout()
        Me.tabSubContext_Rename.ResumeLayout(False)
        Me.tabSubContext_Rename.PerformLayout()
        Me.tabSubContext_Delete.ResumeLayout(False)
        Me.tabSubContext_Delete.PerformLayout()
        Me.tabDoc.ResumeLayout(False)
        Me.tabSubDoc.ResumeLayout(False)
        Me.tabSubDoc_DocFolder.ResumeLayout(False)
        Me.tabSubDoc_DocFolder.PerformLayout()
        CType(Me.picFdDoc2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFdDoc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSubDoc_Add.ResumeLayout(False)
        Me.tabSubDoc_Add.PerformLayout()
        Me.tabSubDoc_File.ResumeLayout(False)
        Me.tabSubDoc_File.PerformLayout()
        Me.tabSubDoc_Link.ResumeLayout(False)
        Me.tabSubDoc_Link.PerformLayout()
        Me.tabSubDoc_Raname.ResumeLayout(False)
        Me.tabSubDoc_Raname.PerformLayout()
        Me.tabSubDoc_Delete.ResumeLayout(False)
        Me.tabSubDoc_Delete.PerformLayout()
        Me.tabDocList.ResumeLayout(False)
        Me.tabDocName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
