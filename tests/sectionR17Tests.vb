Imports sectionR17

''' <summary>
''' STA is needed for the Windows Forms dialogs and message boxes, and the timeout stops a modal
''' window that is never closed from hanging the run.
''' </summary>
<Apartment(Threading.ApartmentState.STA), Timeout(10000)>
Public Class sectionR17Tests
    <TearDown>
    Public Sub NoDrawing()
        Environment.SetEnvironmentVariable("ACAD_DRAWING", Nothing)
    End Sub

    ''' <summary>
    ''' Opens a drawing of two lines and a rectangle on two layers, as AutoCAD running.
    ''' </summary>
    Private Sub OpenDrawing()
        Dim drawing As String = Path.GetTempFileName()
        ' The document always lists layer "0" first, so this drawing yields the layers 0, 轮廓 and
        ' 标注.
        File.WriteAllLines(drawing, {"LINE 轮廓 0 0 100 0", "RECT 标注 10 10 20 30.5", "LINE 轮廓 100 0 100 50"})
        Environment.SetEnvironmentVariable("ACAD_DRAWING", drawing)
    End Sub

    ''' <summary>
    ''' Runs make and closes the first form that opens meanwhile; gives that form's caption.
    ''' </summary>
    Private Function CloseOpenedForm(ByVal make As Action) As String
        Dim caption As String = Nothing
        ' A Forms timer ticks on this thread's message loop, which the modal box pumps while make
        ' is blocked inside it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' Ticks before any form opens do nothing, and the first tick
                                    ' that finds a form stops the timer, so only one form is
                                    ' closed.
                                    If Application.OpenForms.Count = 0 Then Return
                                    closer.Stop()
                                    caption = Application.OpenForms(0).Text
                                    Application.OpenForms(0).Close()
                                End Sub
        closer.Start()
        make()
        closer.Dispose()
        ' If no form opened during make, the caption stays Nothing.
        Return caption
    End Function

    <Test>
    Public Sub AttachedImportReadsTheDrawingsShapes()
        OpenDrawing()
        Dim dwg As New ImportsDwg
        Assert.IsTrue(dwg.hasRun)
        ' Handles count from 1 in file order, so the rectangle is 2 between the two lines, and
        ' 30.5 shows that fractional coordinates come through.
        Assert.AreEqual("直线 1: (0, 0) - (100, 0)" & vbCrLf & "矩形 2: (10, 10) - (20, 30.5)" & vbCrLf & "直线 3: (100, 0) - (100, 50)" & vbCrLf, dwg.getObjs)
        Assert.IsTrue(New Exportdwg().hasRun)
    End Sub

    <Test>
    Public Sub WithoutAutoCADEachWarns()
        Dim export As Exportdwg = Nothing
        Dim import As ImportsDwg = Nothing
        Dim show As showInfo = Nothing
        Assert.AreEqual("系统提示", CloseOpenedForm(Sub() export = New Exportdwg))
        Assert.AreEqual("系统提示", CloseOpenedForm(Sub() import = New ImportsDwg))
        ' showInfo exposes no hasRun, so for it only the warning's caption is checked.
        Assert.AreEqual("系统提示", CloseOpenedForm(Sub() show = New showInfo("1")))
        Assert.IsFalse(export.hasRun)
        Assert.IsFalse(import.hasRun)
    End Sub

    Private Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    <Test>
    Public Sub InfoShowsThePropertyPictureAndPath()
        Dim picture As New MemoryStream
        ' A 4×3 PNG lets the test prove by its size that the picture was decoded from xcImage.
        Using bitmap As New Bitmap(4, 3)
            bitmap.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim xc As New xcProperty.xcProperty With {.xcImage = picture.ToArray()}
        ' From this path the series is the folder "60系列" and the name is "GR60-01" without its
        ' extension.
        Dim form As New info With {.acXc = xc, .xcPath = Path.Combine("xc", "60系列", "GR60-01.dwg")}
        Dim shown As Object() = Nothing
        ' Values are captured in Shown, after Load has filled the controls, and clicking coClose
        ' ends the modal loop so that ShowDialog returns.
        AddHandler form.Shown, Sub()
                                   shown = {Find(Of PropertyGrid)(form, "xcPro").SelectedObject, Find(Of PictureBox)(form, "xcImage").Image.Size,
                                            Find(Of ComboBox)(form, "xcXL").Text, Find(Of ComboBox)(form, "xcName").Text}
                                   Find(Of Button)(form, "coClose").PerformClick()
                               End Sub
        form.ShowDialog()
        Assert.AreEqual({xc, New Size(4, 3), "60系列", "GR60-01"}, shown)
        Assert.IsFalse(form.Visible)
    End Sub

    <Test>
    Public Sub LayerSelectListsTheDrawingsLayers()
        OpenDrawing()
        Dim form As New layerSelect With {.myCad = CreateObject("AutoCAD.Application.17")}
        Dim lists As New List(Of String())
        AddHandler form.Shown, Sub()
                                   For i As Integer = 1 To 5
                                       lists.Add(Find(Of ComboBox)(form, "ComboBox" & i).Items.Cast(Of String).ToArray())
                                   Next
                                   Find(Of Button)(form, "btOk").PerformClick()
                               End Sub
        Assert.AreEqual(DialogResult.OK, form.ShowDialog())
        ' Each of the five boxes must hold the same three names in the same order.
        Assert.AreEqual(Enumerable.Repeat({"0", "轮廓", "标注"}, 5).ToArray(), lists.ToArray())
    End Sub
End Class
