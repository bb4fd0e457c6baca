<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoc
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
        Me.tabDoc = New System.Windows.Forms.TabControl()
        Me.tabDoc1 = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LookupTreeOrDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetrievalTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Markup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyText = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FixInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabDoc2 = New System.Windows.Forms.TabPage()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.tabDoc3 = New System.Windows.Forms.TabPage()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.tabDoc4 = New System.Windows.Forms.TabPage()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.lstTextFile = New System.Windows.Forms.ListBox()
        Me.tabDoc.SuspendLayout()
        Me.tabDoc1.SuspendLayout()
        Me.ContextMenuDoc.SuspendLayout()
        Me.tabDoc2.SuspendLayout()
        Me.tabDoc3.SuspendLayout()
        Me.tabDoc4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabDoc
        '
        Me.tabDoc.Controls.Add(Me.tabDoc1)
        Me.tabDoc.Controls.Add(Me.tabDoc2)
        Me.tabDoc.Controls.Add(Me.tabDoc3)
        Me.tabDoc.Controls.Add(Me.tabDoc4)
        Me.tabDoc.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.tabDoc.Location = New System.Drawing.Point(12, 12)
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.SelectedIndex = 0
        Me.tabDoc.Size = New System.Drawing.Size(383, 386)
        Me.tabDoc.TabIndex = 0
        '
        'tabDoc1
        '
        Me.tabDoc1.BackColor = System.Drawing.Color.White
        Me.tabDoc1.Controls.Add(Me.RichTextBox1)
        Me.tabDoc1.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.tabDoc1.Location = New System.Drawing.Point(4, 26)
        Me.tabDoc1.Name = "tabDoc1"
        Me.tabDoc1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDoc1.Size = New System.Drawing.Size(375, 356)
        Me.tabDoc1.TabIndex = 0
        Me.tabDoc1.Text = "1"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuDoc
        Me.RichTextBox1.Font = New System.Drawing.Font("新細明體", 14.0!)
        Me.RichTextBox1.Location = New System.Drawing.Point(20, 26)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(236, 216)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'ContextMenuDoc
        '
        Me.ContextMenuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LookupTreeOrDoc, Me.RetrievalTree, Me.ToolStripSeparator1, Me.Markup, Me.ToolStripSeparator2, Me.CopyText, Me.PasteText, Me.ToolStripSeparator3, Me.FixInsert, Me.FixDelete})
        Me.ContextMenuDoc.Name = "ContextMenuDoc"
        Me.ContextMenuDoc.Size = New System.Drawing.Size(255, 190)
        '
        'LookupTreeOrDoc
        '
        Me.LookupTreeOrDoc.Name = "LookupTreeOrDoc"
        Me.LookupTreeOrDoc.Size = New System.Drawing.Size(254, 24)
        Me.LookupTreeOrDoc.Text = "查閱知識結構或文件"
        '
        'RetrievalTree
        '
        Me.RetrievalTree.Name = "RetrievalTree"
        Me.RetrievalTree.Size = New System.Drawing.Size(254, 24)
        Me.RetrievalTree.Text = "檢索知識結構"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(251, 6)
        '
        'Markup
        '
        Me.Markup.Name = "Markup"
        Me.Markup.Size = New System.Drawing.Size(254, 24)
        Me.Markup.Text = "標誌"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(251, 6)
        '
        'CopyText
        '
        Me.CopyText.Name = "CopyText"
        Me.CopyText.Size = New System.Drawing.Size(254, 24)
        Me.CopyText.Text = "複製"
        '
        'PasteText
        '
        Me.PasteText.Name = "PasteText"
        Me.PasteText.Size = New System.Drawing.Size(254, 24)
        Me.PasteText.Text = "貼上"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(251, 6)
        '
        'FixInsert
        '
        Me.FixInsert.Name = "FixInsert"
        Me.FixInsert.Size = New System.Drawing.Size(254, 24)
        Me.FixInsert.Text = "增補選取文字並修正標誌"
        '
        'FixDelete
        '
        Me.FixDelete.Name = "FixDelete"
        Me.FixDelete.Size = New System.Drawing.Size(254, 24)
        Me.FixDelete.Text = "刪除選取文字並修正標誌"
        '
        'tabDoc2
        '
        Me.tabDoc2.BackColor = System.Drawing.Color.White
        Me.tabDoc2.Controls.Add(Me.RichTextBox2)
        Me.tabDoc2.Location = New System.Drawing.Point(4, 26)
        Me.tabDoc2.Name = "tabDoc2"
        Me.tabDoc2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDoc2.Size = New System.Drawing.Size(375, 356)
        Me.tabDoc2.TabIndex = 1
        Me.tabDoc2.Text = "2"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox2.ContextMenuStrip = Me.ContextMenuDoc
        Me.RichTextBox2.Font = New System.Drawing.Font("新細明體", 14.0!)
        Me.RichTextBox2.Location = New System.Drawing.Point(29, 37)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(236, 216)
        Me.RichTextBox2.TabIndex = 1
        Me.RichTextBox2.Text = ""
        '
        'tabDoc3
        '
        Me.tabDoc3.BackColor = System.Drawing.Color.White
        Me.tabDoc3.Controls.Add(Me.RichTextBox3)
        Me.tabDoc3.Location = New System.Drawing.Point(4, 26)
        Me.tabDoc3.Name = "tabDoc3"
        Me.tabDoc3.Size = New System.Drawing.Size(375, 356)
        Me.tabDoc3.TabIndex = 2
        Me.tabDoc3.Text = "3"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.RichTextBox3.ContextMenuStrip = Me.ContextMenuDoc
        Me.RichTextBox3.Font = New System.Drawing.Font("新細明體", 14.0!)
        Me.RichTextBox3.Location = New System.Drawing.Point(36, 45)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(236, 216)
        Me.RichTextBox3.TabIndex = 1
        Me.RichTextBox3.Text = ""
        '
        'tabDoc4
        '
        Me.tabDoc4.BackColor = System.Drawing.Color.White
        Me.tabDoc4.Controls.Add(Me.RichTextBox4)
        Me.tabDoc4.Location = New System.Drawing.Point(4, 26)
        Me.tabDoc4.Name = "tabDoc4"
        Me.tabDoc4.Size = New System.Drawing.Size(375, 356)
        Me.tabDoc4.TabIndex = 3
        Me.tabDoc4.Text = "4"
        '
        'RichTextBox4
        '
        Me.RichTextBox4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.RichTextBox4.ContextMenuStrip = Me.ContextMenuDoc
        Me.RichTextBox4.Font = New System.Drawing.Font("新細明體", 14.0!)
        Me.RichTextBox4.Location = New System.Drawing.Point(28, 50)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(236, 216)
        Me.RichTextBox4.TabIndex = 1
        Me.RichTextBox4.Text = ""
        '
        'lstTextFile
        '
        Me.lstTextFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstTextFile.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lstTextFile.FormattingEnabled = True
        Me.lstTextFile.ItemHeight = 16
        Me.lstTextFile.Location = New System.Drawing.Point(125, 372)
        Me.lstTextFile.Name = "lstTextFile"
        Me.lstTextFile.Size = New System.Drawing.Size(82, 52)
        Me.lstTextFile.TabIndex = 1
        '
        'frmDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(427, 451)
        Me.Controls.Add(Me.lstTextFile)
        Me.Controls.Add(Me.tabDoc)
        Me.Name = "frmDoc"
        Me.Text = "文件夾"
        Me.tabDoc.ResumeLayout(False)
        Me.tabDoc1.ResumeLayout(False)
        Me.ContextMenuDoc.ResumeLayout(False)
        Me.tabDoc2.ResumeLayout(False)
        Me.tabDoc3.ResumeLayout(False)
        Me.tabDoc4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabDoc As System.Windows.Forms.TabControl
    Friend WithEvents tabDoc1 As System.Windows.Forms.TabPage
    Friend WithEvents tabDoc2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDoc3 As System.Windows.Forms.TabPage
    Friend WithEvents tabDoc4 As System.Windows.Forms.TabPage
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents lstTextFile As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenuDoc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LookupTreeOrDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Markup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FixInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RetrievalTree As System.Windows.Forms.ToolStripMenuItem
End Class
