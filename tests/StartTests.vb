Public Class StartTests
    <Fact>
    Public Sub SchemaGivesDefaultSettings()
        NewDb()
        Assert.Equal("N", startPos)
        Assert.False(useProxy)
        Assert.Equal("Verdana", defFont)
        Assert.Equal(10, defSize)
        Assert.False(ccMe)
        Assert.Equal(0, tryTimes)
        Assert.Equal(60, tryInterval)
        Assert.Equal(26, oboInterval)
        Assert.Equal("", defSMTP)
    End Sub

    <Fact>
    Public Sub SplashOpensWhenItsCopyFails()
        ' The runner's folder has no SQLite builds to copy, so the copy fails as in a protected folder.
        Using s As New Splash()
            Assert.Equal(Application.StartupPath, startPath)
        End Using
    End Sub

    <Fact>
    Public Sub StartRefusesAMissingOrBrokenDatabase()
        Dim db As New TSSIFL.Db.SQLiteService With {.DbFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "\amsfe.db"}
        Assert.False(db.Connect())
        Dim broken As String = Path.GetTempFileName()
        File.WriteAllText(broken, "this is not a database, only some text that fills its first page of bytes......")
        db.DbFile = broken
        Assert.False(db.Connect())
    End Sub
End Class
