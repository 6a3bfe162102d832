Public Class SettingsTests
    <Fact>
    Public Sub SavedSettingReadsBack()
        AppPath = Path.Combine(Path.GetTempPath(), "nlu" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(AppPath)
        SaveSettings("UpdateVersion", "2.5")
        Assert.Equal("2.5", GetSettings("UpdateVersion", "none"))
        Assert.Contains("UpdateVersion=2.5", File.ReadAllText(Path.Combine(AppPath, "Settings.ini")))
    End Sub

    <Fact>
    Public Sub MissingOrEmptySettingGivesTheDefault()
        AppPath = Path.Combine(Path.GetTempPath(), "nlu" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(AppPath)
        Assert.Equal("none", GetSettings("UpdateVersion", "none"))
        SaveSettings("UpdateVersion", "")
        Assert.Equal("none", GetSettings("UpdateVersion", "none"))
    End Sub
End Class
