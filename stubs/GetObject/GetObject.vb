' Stand-in for the run-time library's GetObject without a path: this machine's Visual Basic
' run-time has no running-object table, so GetObject(, class) always fails with error 429.
' sectionR17.vbproj compiles this module in, and its unchanged GetObject(, "AutoCAD.Application.17")
' calls bind here; they are handed on to the run-time library's GetObject with "" for the path,
' which makes the class whose ProgId fits.
Friend Module GetObjectStub
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        Return Interaction.GetObject(If(PathName, ""), [Class])
    End Function
End Module
