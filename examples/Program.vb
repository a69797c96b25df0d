' The example: a caller's part for each of the three libraries. README.md lists its commands.
Module Program
    ''' <summary>
    ''' The first argument picks the library to exercise, and with no arguments the empty string
    ''' falls through to the usage line. Main returns 1 only for that case and 0 after any known
    ''' command.
    ''' </summary>
    Function Main(ByVal args As String()) As Integer
        Select Case If(args.Length > 0, args(0), "")
            Case "ini"
                Dim ini As New sysINI.Module.ModINI
                ' The argument order is FILE SECTION KEY VALUE, while writeINI and ReadINI take
                ' the file last. A write happens only when a VALUE is given, and the key is always
                ' read back with "" as the default.
                If args.Length > 4 Then ini.writeINI(args(2), args(3), args(4), args(1))
                Console.WriteLine(ini.ReadINI(args(2), args(3), "", args(1)))
            Case "export"
                Console.WriteLine("hasRun: " & New sectionR17.Exportdwg().hasRun)
            Case "import"
                Dim dwg As New sectionR17.ImportsDwg
                Console.WriteLine("hasRun: " & dwg.hasRun)
                ' getObjs is read only after the attach to AutoCAD succeeded.
                If dwg.hasRun Then Console.Write(dwg.getObjs)
            Case "show"
                ' The constructor does all the work, including the warning box when AutoCAD is
                ' absent, and the object is not used afterwards.
                Dim show As New sectionR17.showInfo(args(1))
            Case "layers"
                Dim dialog As New sectionR17.layerSelect
                ' The dialog reads the active document's layers in its Load handler, so myCad must
                ' be set before ShowDialog.
                dialog.myCad = CreateObject("AutoCAD.Application.17")
                Console.WriteLine(dialog.ShowDialog().ToString())
            Case "info"
                Dim dialog As New sectionR17.info
                dialog.acXc = New xcProperty.xcProperty
                If args.Length > 2 Then dialog.acXc.xcImage = IO.File.ReadAllBytes(args(2))
                dialog.xcPath = args(1)
                Console.WriteLine(dialog.ShowDialog().ToString())
            Case Else
                Console.WriteLine("usage: Example.exe ini FILE SECTION KEY [VALUE] | export | import | show ID | layers | info PATH [IMAGE]")
                Return 1
        End Select
        Return 0
    End Function
End Module
