Public Class SettingsTests
    <Fact>
    Public Sub SavedSettingReadsBack()
        AppPath = Path.Combine(Path.GetTempPath(), "nlu" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(AppPath)
        SaveSettings("UpdateVersion", "2.5")
        Assert.Equal("2.5", GetSettings("UpdateVersion", "none"))
    End Sub
End Class
