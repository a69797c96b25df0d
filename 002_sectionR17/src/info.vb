Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports xcProperty
Imports Microsoft.VisualBasic

Public Class info
    ''' <summary>
    ''' Both are public fields and stay Nothing until assigned.
    ''' </summary>
    Public xcPath As String
    Public acXc As xcProperty.xcProperty

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' info_Load is attached here by hand, not through a Handles clause.
        AddHandler Me.Load, AddressOf info_Load
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
