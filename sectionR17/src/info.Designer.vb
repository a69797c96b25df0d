<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class info
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents xcName As System.Windows.Forms.ComboBox
    Friend WithEvents xcXL As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xcImage As System.Windows.Forms.PictureBox
    Friend WithEvents xcPro As System.Windows.Forms.PropertyGrid
    Friend WithEvents coClose As System.Windows.Forms.Button
    Friend WithEvents coExWord As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.xcName = New System.Windows.Forms.ComboBox
        Me.xcXL = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.xcImage = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.xcPro = New System.Windows.Forms.PropertyGrid
        Me.coClose = New System.Windows.Forms.Button
        Me.coExWord = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.xcImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.xcName)
        Me.GroupBox1.Controls.Add(Me.xcXL)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "型材"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "型材系列:"
        '
        'xcXL
        '
        Me.xcXL.FormattingEnabled = True
        Me.xcXL.Location = New System.Drawing.Point(80, 20)
        Me.xcXL.Name = "xcXL"
        Me.xcXL.Size = New System.Drawing.Size(180, 20)
        Me.xcXL.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(284, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "型材名称:"
        '
        'xcName
        '
        Me.xcName.FormattingEnabled = True
        Me.xcName.Location = New System.Drawing.Point(352, 20)
        Me.xcName.Name = "xcName"
        Me.xcName.Size = New System.Drawing.Size(196, 20)
        Me.xcName.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.xcImage)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 330)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "截面图形"
        '
        'xcImage
        '
        Me.xcImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xcImage.Name = "xcImage"
        Me.xcImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.xcImage.TabIndex = 0
        Me.xcImage.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.xcPro)
        Me.GroupBox3.Location = New System.Drawing.Point(296, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(276, 330)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "型材特性"
        '
        'xcPro
        '
        Me.xcPro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xcPro.Name = "xcPro"
        Me.xcPro.PropertySort = System.Windows.Forms.PropertySort.Categorized
        Me.xcPro.TabIndex = 0
        Me.xcPro.ToolbarVisible = False
        '
        'coExWord
        '
        Me.coExWord.Location = New System.Drawing.Point(404, 410)
        Me.coExWord.Name = "coExWord"
        Me.coExWord.Size = New System.Drawing.Size(80, 24)
        Me.coExWord.TabIndex = 3
        Me.coExWord.Text = "导出Word"
        Me.coExWord.UseVisualStyleBackColor = True
        '
        'coClose
        '
        Me.coClose.Location = New System.Drawing.Point(492, 410)
        Me.coClose.Name = "coClose"
        Me.coClose.Size = New System.Drawing.Size(80, 24)
        Me.coClose.TabIndex = 4
        Me.coClose.Text = "关闭"
        Me.coClose.UseVisualStyleBackColor = True
        '
        'info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 446)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.coExWord)
        Me.Controls.Add(Me.coClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "型材信息"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.xcImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
