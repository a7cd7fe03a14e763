' SMTP and proxy tests against the local servers that tests/run starts, and the vendor server and
' shell stand-ins.
Public Class NetTests
    Const SMTP_OK As String = "127.0.0.1" & vbTab & "2525" & vbTab & "N" & vbTab & "N" & vbTab & vbTab & vbTab & "Me" & vbTab & "me@example.com" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab
    Const SOCKS As String = "127.0.0.1" & vbTab & "1080" & vbTab & "s5" & vbTab & "N" & vbTab & vbTab
    Const HTTP As String = "127.0.0.1" & vbTab & "8888" & vbTab & "" & vbTab & "N" & vbTab & vbTab

    <Fact>
    Public Sub SmtpTestConnectsDirectlyAndThroughProxies()
        NewDb()
        Assert.True(TestSMTP(SMTP_OK))
        Assert.True(TestSMTP(SMTP_OK, SOCKS))
        Assert.True(TestSMTP(SMTP_OK, HTTP))
        Assert.False(TestSMTP(SMTP_OK.Replace("2525", "2526")))
        Assert.False(TestSMTP(SMTP_OK, SOCKS.Replace("1080", "1081")))
        ' A record without its 14 fields is refused.
        Assert.False(TestSMTP("127.0.0.1" & vbTab & "2525"))
    End Sub

    <Fact>
    Public Sub ProxyTestReachesTheCheckHost()
        NewDb()
        Assert.True(TestProxy(SOCKS))
        Assert.True(TestProxy(HTTP))
        Assert.False(TestProxy(SOCKS.Replace("1080", "1081")))
        Assert.False(TestProxy(HTTP.Replace("8888", "8889")))
    End Sub

    <Fact>
    Public Sub LatestVersionCheckReachesTheVendorServer()
        NewDb()
        Dim texts As List(Of String) = Answer("OK", Sub() CheckLatestVer(False))
        Assert.Equal({"No available new version for upgrading."}, texts)
    End Sub

    <Fact>
    Public Sub OpenResHandsTheAddressToTheShell()
        NewDb()
        Dim log As String = Environment.GetEnvironmentVariable("AMSFE_EXPLORER_LOG")
        OpenRes("https://www.vendor.example/x?a=1&b=2")
        Threading.Thread.Sleep(1500)
        Assert.Contains("https://www.vendor.example/x?a=1&b=2", File.ReadAllText(log))
    End Sub
End Class
