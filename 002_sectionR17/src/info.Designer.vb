<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class info
    Inherits System.Windows.Forms.Form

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
End Class
