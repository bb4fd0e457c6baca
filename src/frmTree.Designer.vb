<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTree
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
        Me.tabTree = New System.Windows.Forms.TabControl()
        Me.tabTree1 = New System.Windows.Forms.TabPage()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.tabTree2 = New System.Windows.Forms.TabPage()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.tabTree3 = New System.Windows.Forms.TabPage()
        Me.TreeView3 = New System.Windows.Forms.TreeView()
        Me.tabTree4 = New System.Windows.Forms.TabPage()
        Me.TreeView4 = New System.Windows.Forms.TreeView()
        Me.tabTree.SuspendLayout()
        Me.tabTree1.SuspendLayout()
        Me.tabTree2.SuspendLayout()
        Me.tabTree3.SuspendLayout()
        Me.tabTree4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabTree
        '
        Me.tabTree.Controls.Add(Me.tabTree1)
        Me.tabTree.Controls.Add(Me.tabTree2)
        Me.tabTree.Controls.Add(Me.tabTree3)
        Me.tabTree.Controls.Add(Me.tabTree4)
        Me.tabTree.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.tabTree.Location = New System.Drawing.Point(12, 12)
        Me.tabTree.Name = "tabTree"
        Me.tabTree.SelectedIndex = 0
        Me.tabTree.Size = New System.Drawing.Size(307, 350)
        Me.tabTree.TabIndex = 0
        '
        'tabTree1
        '
        Me.tabTree1.Controls.Add(Me.TreeView1)
        Me.tabTree1.Location = New System.Drawing.Point(4, 26)
        Me.tabTree1.Name = "tabTree1"
        Me.tabTree1.Size = New System.Drawing.Size(299, 320)
        Me.tabTree1.TabIndex = 0
        Me.tabTree1.Text = "1"
        Me.tabTree1.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.TreeView1.ItemHeight = 24
        Me.TreeView1.Location = New System.Drawing.Point(6, 6)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(121, 97)
        Me.TreeView1.TabIndex = 0
        '
        'tabTree2
        '
        Me.tabTree2.Controls.Add(Me.TreeView2)
        Me.tabTree2.Location = New System.Drawing.Point(4, 26)
        Me.tabTree2.Name = "tabTree2"
        Me.tabTree2.Size = New System.Drawing.Size(299, 320)
        Me.tabTree2.TabIndex = 1
        Me.tabTree2.Text = "2"
        Me.tabTree2.UseVisualStyleBackColor = True
        '
        'TreeView2
        '
        Me.TreeView2.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.TreeView2.ItemHeight = 24
        Me.TreeView2.Location = New System.Drawing.Point(6, 6)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.Size = New System.Drawing.Size(121, 97)
        Me.TreeView2.TabIndex = 0
        '
        'tabTree3
        '
        Me.tabTree3.Controls.Add(Me.TreeView3)
        Me.tabTree3.Location = New System.Drawing.Point(4, 26)
        Me.tabTree3.Name = "tabTree3"
        Me.tabTree3.Size = New System.Drawing.Size(299, 320)
        Me.tabTree3.TabIndex = 2
        Me.tabTree3.Text = "3"
        Me.tabTree3.UseVisualStyleBackColor = True
        '
        'TreeView3
        '
        Me.TreeView3.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.TreeView3.ItemHeight = 24
        Me.TreeView3.Location = New System.Drawing.Point(6, 6)
        Me.TreeView3.Name = "TreeView3"
        Me.TreeView3.Size = New System.Drawing.Size(121, 97)
        Me.TreeView3.TabIndex = 0
        '
        'tabTree4
        '
        Me.tabTree4.Controls.Add(Me.TreeView4)
        Me.tabTree4.Location = New System.Drawing.Point(4, 26)
        Me.tabTree4.Name = "tabTree4"
        Me.tabTree4.Size = New System.Drawing.Size(299, 320)
        Me.tabTree4.TabIndex = 3
        Me.tabTree4.Text = "4"
        Me.tabTree4.UseVisualStyleBackColor = True
        '
        'TreeView4
        '
        Me.TreeView4.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.TreeView4.ItemHeight = 24
        Me.TreeView4.Location = New System.Drawing.Point(6, 6)
        Me.TreeView4.Name = "TreeView4"
        Me.TreeView4.Size = New System.Drawing.Size(121, 97)
        Me.TreeView4.TabIndex = 0
        '
        'frmTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(331, 374)
        Me.Controls.Add(Me.tabTree)
        Me.Name = "frmTree"
        Me.Text = "知識結構夾"
        Me.tabTree.ResumeLayout(False)
        Me.tabTree1.ResumeLayout(False)
        Me.tabTree2.ResumeLayout(False)
        Me.tabTree3.ResumeLayout(False)
        Me.tabTree4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabTree As System.Windows.Forms.TabControl
    Friend WithEvents tabTree1 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents tabTree2 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents tabTree3 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView3 As System.Windows.Forms.TreeView
    Friend WithEvents tabTree4 As System.Windows.Forms.TabPage
    Friend WithEvents TreeView4 As System.Windows.Forms.TreeView
End Class
