''' <summary>
''' When the form loads, it fills five combo boxes with the names of the layers in myCad's active
''' drawing. myCad must be assigned before the form is shown, and every box gets the same list in
''' the document's layer order.
''' </summary>
Public Class layerSelect

    Public myCad As Autodesk.AutoCAD.Interop.AcadApplication

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The Load handler is wired here by hand, not through a Handles clause.
        AddHandler Me.Load, AddressOf layerSelect_Load
    End Sub

    Private Sub layerSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '列出当前图形的图层
        Dim layerLists As System.Windows.Forms.ComboBox() = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5}
        For Each acLayer As Autodesk.AutoCAD.Interop.AcadLayer In myCad.ActiveDocument.Layers
            For Each layerList As System.Windows.Forms.ComboBox In layerLists
                layerList.Items.Add(acLayer.Name)
            Next
        Next
    End Sub
End Class
