Public Class layerSelect

    Public myCad As Autodesk.AutoCAD.Interop.AcadApplication

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The Load handler is wired here by hand, not through a Handles clause.
        AddHandler Me.Load, AddressOf layerSelect_Load
    End Sub
End Class
