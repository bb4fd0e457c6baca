<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocLoad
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
        Me.txtDocName = New System.Windows.Forms.TextBox()
        Me.lblDocName = New System.Windows.Forms.Label()
        Me.lstTextFile = New System.Windows.Forms.ListBox()
        Me.lblFileList = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtDocName
        '
        Me.txtDocName.Location = New System.Drawing.Point(27, 37)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.ReadOnly = True
        Me.txtDocName.Size = New System.Drawing.Size(255, 27)
        Me.txtDocName.TabIndex = 13
        '
        'lblDocName
        '
        Me.lblDocName.AutoSize = True
        Me.lblDocName.Location = New System.Drawing.Point(24, 9)
        Me.lblDocName.Name = "lblDocName"
        Me.lblDocName.Size = New System.Drawing.Size(120, 16)
        Me.lblDocName.TabIndex = 12
        Me.lblDocName.Text = "目前的文件名稱"
        '
        'lstTextFile
        '
        Me.lstTextFile.FormattingEnabled = True
        Me.lstTextFile.ItemHeight = 16
        Me.lstTextFile.Location = New System.Drawing.Point(27, 111)
        Me.lstTextFile.Name = "lstTextFile"
        Me.lstTextFile.Size = New System.Drawing.Size(252, 164)
        Me.lstTextFile.TabIndex = 21
        '
        'lblFileList
        '
        Me.lblFileList.AutoSize = True
        Me.lblFileList.Location = New System.Drawing.Point(24, 85)
        Me.lblFileList.Name = "lblFileList"
        Me.lblFileList.Size = New System.Drawing.Size(184, 16)
        Me.lblFileList.TabIndex = 20
        Me.lblFileList.Text = "組成文件的文字檔案名稱"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(46, 295)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 22
        Me.cmdClose.Text = "關閉"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(175, 295)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(75, 23)
        Me.cmdLoad.TabIndex = 23
        Me.cmdLoad.Text = "載入"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'frmDocLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 341)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lstTextFile)
        Me.Controls.Add(Me.lblFileList)
        Me.Controls.Add(Me.txtDocName)
        Me.Controls.Add(Me.lblDocName)
        Me.Font = New System.Drawing.Font("新細明體", 12.0!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDocLoad"
        Me.Text = "載入本文"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDocName As System.Windows.Forms.TextBox
    Friend WithEvents lblDocName As System.Windows.Forms.Label
    Friend WithEvents lstTextFile As System.Windows.Forms.ListBox
    Friend WithEvents lblFileList As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
End Class
