''' <summary>
''' Checks GetString against one file that covers its rules. Padded section and key names match
''' without regard to case, and the first of two TitleVar keys wins. An empty value comes back as an
''' empty string. A key in another section, a missing key, a missing section and a missing file all
''' return the default.
''' </summary>
Public Class IniFileTests
    <Fact>
    Sub GetStringFollowsTheFileRules()
        Dim Folder As String = NewSetupFolder(
            "[Options]",
            "launchWhat=other.exe",
            "  [ general ]  ",
            "  titlevar  =  My App  ",
            "TitleVar=Second",
            "Empty=",
            "[GUI]",
            "IMG0=side.png")
        Dim Ini As New IniFile(Path.Combine(Folder, "ELDELOR.INI"))

        Assert.Equal("My App", Ini.GetString("General", "TitleVar", "none"))
        Assert.Equal("", Ini.GetString("GENERAL", "Empty", "none"))
        Assert.Equal("side.png", Ini.GetString("GUI", "IMG0", "none"))
        Assert.Equal("none", Ini.GetString("General", "launchWhat", "none"))
        Assert.Equal("none", Ini.GetString("General", "Missing", "none"))
        Assert.Equal("none", Ini.GetString("Missing", "TitleVar", "none"))
        Assert.Equal("none", New IniFile(Path.Combine(Folder, "MISSING.INI")).GetString("General", "TitleVar", "none"))
    End Sub
End Class
