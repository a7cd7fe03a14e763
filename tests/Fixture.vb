' Shared set-up: a new application database from the shipped schema, opened through Declarer.ss,
' in its own start folder, with the settings read as Startup reads them.
Module Fixture
    Public Sub NewDb()
        startPath = Path.Combine(Path.GetTempPath(), "amsfe-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(startPath)
        File.WriteAllBytes(Path.Combine(startPath, "amsfe.db"), New Byte() {})
        ss.DbFile = startPath & "\amsfe.db"
        Assert.True(ss.Connect())
        ss.Modify(File.ReadAllText(Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "amsfe.sql")))
        ov = New TSSIFL.Utility.OV(ss, Nothing, "")
        ReadSettings()
    End Sub
End Module
