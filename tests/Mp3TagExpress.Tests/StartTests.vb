Public Class StartTests

    <Fact>
    Public Sub ReleaseInfoAndPathsAreMadeAtStart()
        Dim info As New ReleaseInfo()
        Dim paths As New AppPaths()
        Assert.True(Directory.Exists(paths.SettingsFolder()))
        Assert.True(Directory.Exists(paths.GetDataFolder()))
    End Sub

End Class
