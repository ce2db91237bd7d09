''' <summary>
''' Writes two keys in two sections, saves them to a temporary file, and loads that file without
''' merging into an IniFile already holding another key. Both saved values come back, while the
''' earlier key and an unknown section each yield the default.
''' </summary>
Public Class IniFileTests

    <Fact>
    Public Sub ValuesSurviveSaveAndLoadAndLoadReplacesWhatWasHeld()
        Dim Path As String = IO.Path.GetTempFileName()
        Dim Written As New IniFile
        Written.SetKeyValue("OSK", "Memory", "X*2")
        Written.SetKeyValue("SavedExpressions", "Expression0", "#1 = 2")
        Written.Save(Path)
        Dim Loaded As New IniFile
        Loaded.SetKeyValue("OSK", "UltraLarge", "True")
        Loaded.Load(Path, False)
        IO.File.Delete(Path)
        Assert.Equal("X*2", Loaded.GetKeyValue("OSK", "Memory", ""))
        Assert.Equal("#1 = 2", Loaded.GetKeyValue("SavedExpressions", "Expression0", ""))
        Assert.Equal("none", Loaded.GetKeyValue("OSK", "UltraLarge", "none"))
        Assert.Equal("none", Loaded.GetKeyValue("Missing", "Memory", "none"))
    End Sub

End Class
