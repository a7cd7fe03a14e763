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
End Class
