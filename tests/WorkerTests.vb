' Searcher (J16) and Emailer (J17) as Startup starts them, against aiosmtpd, microsocks and
' tinyproxy; Shutdown (J18).
Public Class WorkerTests
    <Fact>
    Public Sub DueFilesAreQueuedOnce()
        NewDb()
        FreshMinute()
        Dim folder As String = NewFolder(), t As String = Now.ToString("HH:mm")
        Dim ini As String = WriteIni(folder, "due.ini", "Hi", "Subject=Due ini", "Schedule=Daily " & t, "To=a@example.com")
        Dim xml As String = WriteXml(folder, "due.xml", "<Subject>Due xml</Subject>", "<Schedule>Daily " & t & "</Schedule>", "<To>a@example.com</To>")
        Dim later As String = WriteIni(folder, "later.ini", "Hi", "Subject=Later", "Schedule=Daily " & Now.AddHours(1).ToString("HH:mm"), "To=a@example.com")
        Dim bad As String = WriteIni(folder, "bad.ini", "Hi", "Subject=Bad", "Schedule=Daily " & t, "To=not-an-address")
        ss.Modify("INSERT INTO emails(folder) VALUES(@p0)", folder)
        RunWorker(AddressOf Searcher.Start, 1500)
        RunWorker(AddressOf Searcher.Start, 1500)
        Assert.Equal("Q|0||", State(ini))
        Assert.Equal("Q|0||", State(xml))
        Assert.Equal("", State(later))
        Assert.Equal("", State(bad))
        Assert.Equal("2", ss.Retrieve1V("SELECT COUNT(*) FROM queuelog"))
        Assert.Equal("Due ini", ss.Retrieve1V("SELECT subject FROM queuelog WHERE file = @p0", ini))
    End Sub

    <Fact>
    Public Sub EveryScheduleFormIsQueuedWhenDue()
        NewDb()
        FreshMinute()
        Dim n As Date = Now, t As String = n.ToString("HH:mm"), d As Integer = n.DayOfWeek
        Dim ordinal As String = {"First", "Second", "Third", "Fourth", "Fifth"}((n.Day - 1) \ 7)
        Dim forms As New Dictionary(Of String, Boolean) From {
            {"Weekly " & d & " " & t, True},
            {"Weekly " & (d + 1) Mod 7 & " " & t, False},
            {"Monthly " & n.Day & " " & t, True},
            {"Monthly LastDay " & t, n.Day = Date.DaysInMonth(n.Year, n.Month)},
            {"Monthly " & ordinal & " " & d & " " & t, True},
            {"Monthly Last " & d & " " & t, n.AddDays(7).Month <> n.Month},
            {"Yearly " & n.ToString("MM-dd HH:mm"), True},
            {"Specific " & n.ToString("yyyy-MM-dd HH:mm"), True},
            {"Specific " & n.AddYears(-1).ToString("yyyy-MM-dd HH:mm"), False},
            {"Daily " & n.AddMinutes(-30).ToString("HH:mm") & "*15 2", True},
            {"Daily " & n.AddMinutes(-30).ToString("HH:mm") & "*10 2", False},
            {"Specific " & n.AddMinutes(-20).ToString("yyyy-MM-dd HH:mm") & "*10 2", True},
            {"Daily " & n.AddMinutes(-5).ToString("HH:mm") & "|Daily " & t, True}}
        Dim folder As String = NewFolder(), files As New Dictionary(Of String, String)
        For Each s As String In forms.Keys
            files(s) = WriteIni(folder, "f" & files.Count & ".ini", "Hi", "Subject=" & s, "Schedule=" & s, "To=a@example.com")
        Next
        ss.Modify("INSERT INTO emails(folder) VALUES(@p0)", folder)
        RunWorker(AddressOf Searcher.Start, 2000)
        For Each s As String In forms.Keys
            Assert.True(forms(s) = (State(files(s)) <> ""), s)
        Next
    End Sub

    <Fact>
    Public Sub QueuedFileReachesTheServer()
        NewDb()
        My.Settings.offers = ""
        AddSmtpAccount(2525, "sam@example.com")
        defSMTP = "sam@example.com"
        Dim folder As String = NewFolder(), subj As String = "J17 " & Guid.NewGuid().ToString("N")
        Dim bcc As String = Path.Combine(folder, "bcc.txt"), notes As String = Path.Combine(folder, "notes.txt")
        File.WriteAllText(bcc, "Bo Bcc|bo@example.com" & vbNewLine & vbNewLine & "bee@example.com")
        File.WriteAllText(notes, "attached notes")
        Dim f As String = WriteIni(folder, "send.ini", "Hello {First Name of Recipient}", "Subject=" & subj, "Schedule=Daily 00:00",
                                   "To=Ann Lee|ann@example.com", "CC=carl@example.com", "BCC=" & bcc, "Priority=H", "Request_Read_Receipt=Y", "Attachments=" & notes)
        Queue.Add(f, subj)
        RunWorker(AddressOf Emailer.Start, 30000, Function() State(f).StartsWith("S"))
        Assert.Equal("S|1||", State(f))
        Assert.Equal("sam@example.com", ss.Retrieve1V("SELECT account FROM queuelog"))
        Dim m As String = Received(subj)
        Assert.Contains("X-RcptTo: ann@example.com, carl@example.com, bo@example.com, bee@example.com", m)
        Assert.Contains("To: Ann Lee <ann@example.com>", m)
        Assert.DoesNotContain("Bcc:", m)
        Assert.Contains("From: Sam Sender <sam@example.com>", m)
        Assert.Contains("Hello Ann", m)
        Assert.Contains("X-Priority: 2", m)
        Assert.Contains("Disposition-Notification-To: Sam Sender <sam@example.com>", m)
        Assert.Contains("filename=notes.txt", m)
        Assert.EndsWith("|1", My.Settings.offers)
    End Sub
End Class
