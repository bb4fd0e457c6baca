<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmArrange
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TreeRect4_2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect4_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect4_2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TreeRect4_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.picArrange4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TreeRect3_2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect3_2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect3_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TreeRect3_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect2_2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect2_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TreeRect2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.DocRect1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TreeRect1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.BorArrange4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.picArrange3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.BorArrange3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.BorArrange2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.picArrange2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.picArrange1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.BorArrange1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblTree1 = New System.Windows.Forms.Label()
        Me.lblDoc1 = New System.Windows.Forms.Label()
        Me.lblDoc2 = New System.Windows.Forms.Label()
        Me.lblTree2 = New System.Windows.Forms.Label()
        Me.lblDoc3 = New System.Windows.Forms.Label()
        Me.lblTree3 = New System.Windows.Forms.Label()
        Me.lblDoc4 = New System.Windows.Forms.Label()
        Me.lblTree4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.TreeRect4_2, Me.DocRect4_1, Me.DocRect4_2, Me.TreeRect4_1, Me.picArrange4, Me.TreeRect3_2, Me.DocRect3_2, Me.DocRect3_1, Me.TreeRect3_1, Me.DocRect2_2, Me.DocRect2_1, Me.TreeRect2, Me.DocRect1, Me.TreeRect1, Me.BorArrange4, Me.picArrange3, Me.BorArrange3, Me.BorArrange2, Me.picArrange2, Me.picArrange1, Me.BorArrange1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(520, 353)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'TreeRect4_2
        '
        Me.TreeRect4_2.CornerRadius = 5
        Me.TreeRect4_2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect4_2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect4_2.Location = New System.Drawing.Point(245, 257)
        Me.TreeRect4_2.Name = "TreeRect4_2"
        Me.TreeRect4_2.Size = New System.Drawing.Size(55, 39)
        '
        'DocRect4_1
        '
        Me.DocRect4_1.CornerRadius = 5
        Me.DocRect4_1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect4_1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect4_1.Location = New System.Drawing.Point(301, 216)
        Me.DocRect4_1.Name = "DocRect4_1"
        Me.DocRect4_1.Size = New System.Drawing.Size(73, 39)
        '
        'DocRect4_2
        '
        Me.DocRect4_2.CornerRadius = 5
        Me.DocRect4_2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect4_2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect4_2.Location = New System.Drawing.Point(301, 257)
        Me.DocRect4_2.Name = "DocRect4_2"
        Me.DocRect4_2.Size = New System.Drawing.Size(73, 39)
        '
        'TreeRect4_1
        '
        Me.TreeRect4_1.CornerRadius = 5
        Me.TreeRect4_1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect4_1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect4_1.Location = New System.Drawing.Point(244, 216)
        Me.TreeRect4_1.Name = "TreeRect4_1"
        Me.TreeRect4_1.Size = New System.Drawing.Size(55, 39)
        '
        'picArrange4
        '
        Me.picArrange4.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.picArrange4.Location = New System.Drawing.Point(236, 190)
        Me.picArrange4.Name = "picArrange4"
        Me.picArrange4.Size = New System.Drawing.Size(145, 113)
        '
        'TreeRect3_2
        '
        Me.TreeRect3_2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.TreeRect3_2.CornerRadius = 5
        Me.TreeRect3_2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect3_2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect3_2.Location = New System.Drawing.Point(57, 230)
        Me.TreeRect3_2.Name = "TreeRect3_2"
        Me.TreeRect3_2.Size = New System.Drawing.Size(47, 66)
        '
        'DocRect3_2
        '
        Me.DocRect3_2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.DocRect3_2.CornerRadius = 5
        Me.DocRect3_2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect3_2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect3_2.Location = New System.Drawing.Point(106, 231)
        Me.DocRect3_2.Name = "DocRect3_2"
        Me.DocRect3_2.Size = New System.Drawing.Size(68, 66)
        '
        'DocRect3_1
        '
        Me.DocRect3_1.CornerRadius = 5
        Me.DocRect3_1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect3_1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect3_1.Location = New System.Drawing.Point(96, 217)
        Me.DocRect3_1.Name = "DocRect3_1"
        Me.DocRect3_1.Size = New System.Drawing.Size(68, 66)
        '
        'TreeRect3_1
        '
        Me.TreeRect3_1.CornerRadius = 5
        Me.TreeRect3_1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect3_1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect3_1.Location = New System.Drawing.Point(47, 218)
        Me.TreeRect3_1.Name = "TreeRect3_1"
        Me.TreeRect3_1.Size = New System.Drawing.Size(47, 73)
        '
        'DocRect2_2
        '
        Me.DocRect2_2.CornerRadius = 5
        Me.DocRect2_2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect2_2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect2_2.Location = New System.Drawing.Point(301, 104)
        Me.DocRect2_2.Name = "DocRect2_2"
        Me.DocRect2_2.Size = New System.Drawing.Size(73, 39)
        '
        'DocRect2_1
        '
        Me.DocRect2_1.CornerRadius = 5
        Me.DocRect2_1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect2_1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect2_1.Location = New System.Drawing.Point(301, 63)
        Me.DocRect2_1.Name = "DocRect2_1"
        Me.DocRect2_1.Size = New System.Drawing.Size(73, 39)
        '
        'TreeRect2
        '
        Me.TreeRect2.CornerRadius = 5
        Me.TreeRect2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect2.Location = New System.Drawing.Point(244, 63)
        Me.TreeRect2.Name = "TreeRect2"
        Me.TreeRect2.Size = New System.Drawing.Size(55, 81)
        '
        'DocRect1
        '
        Me.DocRect1.CornerRadius = 5
        Me.DocRect1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocRect1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.DocRect1.Location = New System.Drawing.Point(103, 62)
        Me.DocRect1.Name = "DocRect1"
        Me.DocRect1.Size = New System.Drawing.Size(73, 80)
        '
        'TreeRect1
        '
        Me.TreeRect1.CornerRadius = 5
        Me.TreeRect1.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeRect1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.TreeRect1.Location = New System.Drawing.Point(46, 62)
        Me.TreeRect1.Name = "TreeRect1"
        Me.TreeRect1.Size = New System.Drawing.Size(55, 81)
        '
        'BorArrange4
        '
        Me.BorArrange4.Location = New System.Drawing.Point(228, 181)
        Me.BorArrange4.Name = "BorArrange4"
        Me.BorArrange4.Size = New System.Drawing.Size(161, 129)
        '
        'picArrange3
        '
        Me.picArrange3.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.picArrange3.Location = New System.Drawing.Point(38, 189)
        Me.picArrange3.Name = "picArrange3"
        Me.picArrange3.Size = New System.Drawing.Size(145, 113)
        '
        'BorArrange3
        '
        Me.BorArrange3.Location = New System.Drawing.Point(30, 180)
        Me.BorArrange3.Name = "BorArrange3"
        Me.BorArrange3.Size = New System.Drawing.Size(161, 129)
        '
        'BorArrange2
        '
        Me.BorArrange2.Location = New System.Drawing.Point(227, 29)
        Me.BorArrange2.Name = "BorArrange2"
        Me.BorArrange2.Size = New System.Drawing.Size(161, 129)
        '
        'picArrange2
        '
        Me.picArrange2.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.picArrange2.Location = New System.Drawing.Point(235, 38)
        Me.picArrange2.Name = "picArrange2"
        Me.picArrange2.Size = New System.Drawing.Size(145, 113)
        '
        'picArrange1
        '
        Me.picArrange1.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.picArrange1.Location = New System.Drawing.Point(39, 36)
        Me.picArrange1.Name = "picArrange1"
        Me.picArrange1.Size = New System.Drawing.Size(145, 113)
        '
        'BorArrange1
        '
        Me.BorArrange1.Location = New System.Drawing.Point(31, 30)
        Me.BorArrange1.Name = "BorArrange1"
        Me.BorArrange1.Size = New System.Drawing.Size(161, 124)
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(423, 29)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 29)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "確定"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(423, 75)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 29)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblTree1
        '
        Me.lblTree1.AutoSize = True
        Me.lblTree1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTree1.Location = New System.Drawing.Point(44, 42)
        Me.lblTree1.Name = "lblTree1"
        Me.lblTree1.Size = New System.Drawing.Size(56, 16)
        Me.lblTree1.TabIndex = 3
        Me.lblTree1.Text = "知識夾"
        '
        'lblDoc1
        '
        Me.lblDoc1.AutoSize = True
        Me.lblDoc1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblDoc1.Location = New System.Drawing.Point(109, 42)
        Me.lblDoc1.Name = "lblDoc1"
        Me.lblDoc1.Size = New System.Drawing.Size(56, 16)
        Me.lblDoc1.TabIndex = 4
        Me.lblDoc1.Text = "文件夾"
        '
        'lblDoc2
        '
        Me.lblDoc2.AutoSize = True
        Me.lblDoc2.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblDoc2.Location = New System.Drawing.Point(310, 42)
        Me.lblDoc2.Name = "lblDoc2"
        Me.lblDoc2.Size = New System.Drawing.Size(56, 16)
        Me.lblDoc2.TabIndex = 6
        Me.lblDoc2.Text = "文件夾"
        '
        'lblTree2
        '
        Me.lblTree2.AutoSize = True
        Me.lblTree2.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTree2.Location = New System.Drawing.Point(245, 42)
        Me.lblTree2.Name = "lblTree2"
        Me.lblTree2.Size = New System.Drawing.Size(56, 16)
        Me.lblTree2.TabIndex = 5
        Me.lblTree2.Text = "知識夾"
        '
        'lblDoc3
        '
        Me.lblDoc3.AutoSize = True
        Me.lblDoc3.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblDoc3.Location = New System.Drawing.Point(111, 198)
        Me.lblDoc3.Name = "lblDoc3"
        Me.lblDoc3.Size = New System.Drawing.Size(56, 16)
        Me.lblDoc3.TabIndex = 8
        Me.lblDoc3.Text = "文件夾"
        '
        'lblTree3
        '
        Me.lblTree3.AutoSize = True
        Me.lblTree3.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTree3.Location = New System.Drawing.Point(46, 198)
        Me.lblTree3.Name = "lblTree3"
        Me.lblTree3.Size = New System.Drawing.Size(56, 16)
        Me.lblTree3.TabIndex = 7
        Me.lblTree3.Text = "知識夾"
        '
        'lblDoc4
        '
        Me.lblDoc4.AutoSize = True
        Me.lblDoc4.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblDoc4.Location = New System.Drawing.Point(312, 198)
        Me.lblDoc4.Name = "lblDoc4"
        Me.lblDoc4.Size = New System.Drawing.Size(56, 16)
        Me.lblDoc4.TabIndex = 10
        Me.lblDoc4.Text = "文件夾"
        '
        'lblTree4
        '
        Me.lblTree4.AutoSize = True
        Me.lblTree4.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTree4.Location = New System.Drawing.Point(247, 198)
        Me.lblTree4.Name = "lblTree4"
        Me.lblTree4.Size = New System.Drawing.Size(56, 16)
        Me.lblTree4.TabIndex = 9
        Me.lblTree4.Text = "知識夾"
        '
        'frmArrange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 353)
        Me.Controls.Add(Me.lblDoc4)
        Me.Controls.Add(Me.lblTree4)
        Me.Controls.Add(Me.lblDoc3)
        Me.Controls.Add(Me.lblTree3)
        Me.Controls.Add(Me.lblDoc2)
        Me.Controls.Add(Me.lblTree2)
        Me.Controls.Add(Me.lblDoc1)
        Me.Controls.Add(Me.lblTree1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "frmArrange"
        Me.Text = "排列視窗"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents picArrange1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents BorArrange1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents BorArrange4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents picArrange3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents BorArrange3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents BorArrange2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents picArrange2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents DocRect2_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect2_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TreeRect2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TreeRect1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lblTree1 As System.Windows.Forms.Label
    Friend WithEvents lblDoc1 As System.Windows.Forms.Label
    Friend WithEvents lblDoc2 As System.Windows.Forms.Label
    Friend WithEvents lblTree2 As System.Windows.Forms.Label
    Friend WithEvents TreeRect3_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lblDoc3 As System.Windows.Forms.Label
    Friend WithEvents lblTree3 As System.Windows.Forms.Label
    Friend WithEvents TreeRect3_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect3_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect3_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents picArrange4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TreeRect4_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect4_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents DocRect4_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TreeRect4_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lblDoc4 As System.Windows.Forms.Label
    Friend WithEvents lblTree4 As System.Windows.Forms.Label
End Class
