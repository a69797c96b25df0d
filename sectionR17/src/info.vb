' A form that shows one profile; the caller must set acXc and xcPath before the form loads,
' because the Load handler wired in the constructor reads both to fill the property grid, image
' and labels.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports xcProperty
Imports Microsoft.VisualBasic

Public Class info
    Public xcPath As String
    Public acXc As xcProperty.xcProperty

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf info_Load
        AddHandler coClose.Click, AddressOf btClose_Click
    End Sub

    Private Sub info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '显示型材特性和截面图形
        xcPro.SelectedObject = acXc
        ' The image bytes are optional, so the picture box stays empty when there are none.
        If acXc.xcImage IsNot Nothing Then
            xcImage.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(acXc.xcImage))
        End If
        '系列为文件夹名,名称为不带扩展名的文件名
        xcXL.Text = System.IO.Path.GetFileName(System.IO.Path.GetDirectoryName(xcPath))
        xcName.Text = System.IO.Path.GetFileNameWithoutExtension(xcPath)
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
