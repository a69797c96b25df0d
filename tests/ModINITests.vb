Imports sysINI.Module

Public Class ModINITests
    ''' <summary>
    ''' One ModINI instance serves every test, and each test works on its own file from NewFile.
    ''' </summary>
    Private ini As New ModINI

    Private Function NewFile() As String
        ' A fresh GUID name gives each call a file that does not exist yet, so tests never see
        ' each other's keys.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
    End Function

    <Test>
    Public Sub ValuesWrittenIntoTwoSectionsReadBack()
        Dim iniFile As String = NewFile()
        ini.writeINI("Profile", "Path", "C:\xc\60", iniFile)
        ini.writeINI("Material", "maE", "70000", iniFile)
        ini.writeINI("Profile", "Series", "60", iniFile)
        ' Rewriting Path replaces the earlier value instead of adding a second line, which the
        ' count of "Path=" lines confirms.
        ini.writeINI("Profile", "Path", "D:\xc\80", iniFile)
        Assert.AreEqual("D:\xc\80", ini.ReadINI("Profile", "Path", "", iniFile))
        Assert.AreEqual("60", ini.ReadINI("Profile", "Series", "", iniFile))
        Assert.AreEqual("70000", ini.ReadINI("Material", "maE", "", iniFile))
        Assert.AreEqual(1, File.ReadAllLines(iniFile).Count(Function(line) line.StartsWith("Path=")))
    End Sub

    <Test>
    Public Sub NamesMatchWithoutCaseAndSpaces()
        Dim iniFile As String = NewFile()
        ' The wanted section and key are padded with spaces and differ in case, and an earlier
        ' section holds a key of the same name, so the read must pick the right section.
        File.WriteAllText(iniFile, "[Other]" & vbLf & "Key=other" & vbLf & " [ Profile ] " & vbLf & "  KEY  =  value  " & vbLf)
        Assert.AreEqual("value", ini.ReadINI("profile", "key", "", iniFile))
    End Sub

    <Test>
    Public Sub LongValuesComeBackCutShort()
        Dim iniFile As String = NewFile()
        ' 1100 characters overflow the 1024-character buffer, so ReadINI returns 1023 of them.
        ini.writeINI("Profile", "Path", New String("x"c, 1100), iniFile)
        Assert.AreEqual(New String("x"c, 1023), ini.ReadINI("Profile", "Path", "", iniFile))
    End Sub

    <Test>
    Public Sub MissingKeySectionOrFileGiveTheDefault()
        Dim iniFile As String = NewFile()
        ini.writeINI("Profile", "Path", "C:\xc", iniFile)
        Assert.AreEqual("none", ini.ReadINI("Profile", "Name", "none", iniFile))
        Assert.AreEqual("none", ini.ReadINI("Material", "Path", "none", iniFile))
        ' A file that was never written also gives the default.
        Assert.AreEqual("none", ini.ReadINI("Profile", "Path", "none", NewFile()))
    End Sub
End Class
