' Searcher and Emailer as Startup starts them, against aiosmtpd, microsocks and
' tinyproxy; Shutdown.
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
        RunWorker(AddressOf Searcher.Start, 3000)
        RunWorker(AddressOf Searcher.Start, 3000)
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
            {"Daily " & n.AddMinutes(-5).ToString("HH:mm") & "|Daily " & t, True},
            {"Yearly 02-29 " & n.AddMinutes(-30).ToString("HH:mm") & "*15 1", False}}
        Dim folder As String = NewFolder(), files As New Dictionary(Of String, String)
        For Each s As String In forms.Keys
            files(s) = WriteIni(folder, "f" & files.Count & ".ini", "Hi", "Subject=" & s, "Schedule=" & s, "To=a@example.com")
        Next
        ss.Modify("INSERT INTO emails(folder) VALUES(@p0)", folder)
        RunWorker(AddressOf Searcher.Start, 5000)
        For Each s As String In forms.Keys
            Assert.True(forms(s) = (State(files(s)) <> ""), s)
        Next
    End Sub

    <Fact>
    Public Sub QueuedFileReachesTheServer()
        NewSender(2525)
        Dim folder As String = NewFolder(), subj As String = "Queued " & Guid.NewGuid().ToString("N")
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

    <Fact>
    Public Sub OneByOneSendsEachRecipientAloneAndListsFailures()
        NewSender(2527)
        oboInterval = 0
        Dim subj As String = "OBO " & Guid.NewGuid().ToString("N"), longName As String = New String("L"c, 2500)
        Dim f As String = WriteXml(NewFolder(), "obo.xml", "<Subject>" & subj & "</Subject>", "<Schedule>Daily 00:00</Schedule>",
                                   "<To>Ann Lee|ann@example.com, " & longName & "|long@example.com</To>", "<CC>carl@example.com</CC>",
                                   "<One_By_One>Y</One_By_One>", "<Content>Dear {Full Name of Recipient}</Content>")
        Queue.Add(f, subj)
        RunWorker(AddressOf Emailer.Start, 30000, Function() State(f).StartsWith("A"))
        Dim st() As String = State(f).Split("|"c)
        Assert.Equal({"A", "1"}, st.Take(2))
        Assert.NotEqual("", st(2))
        Assert.Equal({longName, "long@example.com"}, st.Skip(3))
        Dim files As String() = Directory.GetFiles(Path.Combine(Environment.GetEnvironmentVariable("AMSFE_MAILDIR"), "new")).Select(Function(x) File.ReadAllText(x)).Where(Function(x) x.Contains(subj)).ToArray()
        Assert.Equal(2, files.Length)
        Assert.Contains(files, Function(x) x.Contains("X-RcptTo: ann@example.com" & vbLf) AndAlso x.Contains("Dear Ann Lee"))
        Assert.Contains(files, Function(x) x.Contains("X-RcptTo: carl@example.com" & vbLf) AndAlso x.Contains("Dear carl"))
    End Sub

    <Fact>
    Public Sub FailedRowsAreRetriedWithinTheirLimits()
        NewSender(2525)
        tryTimes = 1
        tryInterval = 10
        Dim folder As String = NewFolder(), old As String = Format(Now.AddMinutes(-20), "yyyy-MM-dd HH:mm:ss")
        Dim due As String = WriteIni(folder, "due.ini", "Hi", "Subject=Retry due", "To=a@example.com")
        Dim recent As String = WriteIni(folder, "recent.ini", "Hi", "Subject=Retry recent", "To=a@example.com")
        Dim spent As String = WriteIni(folder, "spent.ini", "Hi", "Subject=Retry spent", "To=a@example.com")
        Queue.Add(due, "Retry due", "F", old, 1)
        Queue.Add(recent, "Retry recent", "F", Format(Now, "yyyy-MM-dd HH:mm:ss"), 1)
        Queue.Add(spent, "Retry spent", "F", old, 2)
        RunWorker(AddressOf Emailer.Start, 30000, Function() State(due).StartsWith("S"))
        Assert.Equal("S|2||", State(due))
        Assert.Equal("F|1||", State(recent))
        Assert.Equal("F|2||", State(spent))
    End Sub

    <Fact>
    Public Sub FailedSendRecordsItsReason()
        NewSender(2527)
        Dim f As String = WriteIni(NewFolder(), "big.ini", New String("x"c, 3000), "Subject=Too big", "To=a@example.com")
        Queue.Add(f, "Too big")
        RunWorker(AddressOf Emailer.Start, 30000, Function() State(f).StartsWith("F"))
        Dim st() As String = State(f).Split("|"c)
        Assert.Equal({"F", "1"}, st.Take(2))
        Assert.Contains("size", st(2).ToLower)
        Assert.Equal("", My.Settings.offers)
    End Sub

    <Fact>
    Public Sub SendsThroughTheDefaultProxyWhenSwitchedOn()
        NewSender(2525)
        useProxy = True
        Try
            For Each proxy As String() In {New String() {"1080", "s5"}, New String() {"8888", ""}}
                ss.Modify("DELETE FROM proxies")
                ss.Modify("INSERT INTO proxies(server, port, protocol, auth, user, passwd) VALUES('127.0.0.1', @p0, @p1, 'N', '', '')", proxy(0), proxy(1))
                defProxy = "127.0.0.1" & vbTab & proxy(0) & vbTab & proxy(1) & vbTab & "N" & vbTab & vbTab
                Dim subj As String = "Proxy " & proxy(0) & " " & Guid.NewGuid().ToString("N")
                Dim f As String = WriteIni(NewFolder(), "p.ini", "Via proxy", "Subject=" & subj, "To=a@example.com")
                Queue.Add(f, subj)
                RunWorker(AddressOf Emailer.Start, 30000, Function() State(f).StartsWith("S"))
                Assert.Equal("S|1||", State(f))
                Assert.NotNull(Received(subj))
            Next
            ' With only a dead proxy, nothing is sent and the user is told.
            ss.Modify("UPDATE proxies SET port = 1081")
            defProxy = defProxy.Replace("8888", "1081")
            Dim dead As String = WriteIni(NewFolder(), "d.ini", "Hi", "Subject=Dead proxy", "To=a@example.com")
            Queue.Add(dead, "Dead proxy")
            Dim texts As List(Of String) = Answer("OK", Sub() RunWorker(AddressOf Emailer.Start, 8000))
            Assert.Equal({"You have unsent emails, but there is no available proxy server for connecting to your SMTP server."}, texts)
            Assert.Equal("Q|0||", State(dead))
        Finally
            useProxy = False
        End Try
    End Sub

    <Fact>
    Public Sub HtmlContentFolderAttachmentsAndDeleteAfterSending()
        NewSender(2525)
        Dim folder As String = NewFolder(), pics As String = Path.Combine(startPath, "pics"), html As String = Path.Combine(startPath, "body.html")
        Directory.CreateDirectory(pics)
        File.WriteAllText(Path.Combine(pics, "a.txt"), "picture")
        File.WriteAllText(html, "<p>Hello {My Company}</p>")
        ss.Modify("INSERT INTO macros(name, text, category, preset) VALUES('My Company', 'ACME', 'O', 'N')")
        Dim subj As String = "HTML " & Guid.NewGuid().ToString("N")
        Dim f As String = WriteXml(folder, "h.xml", "<Subject>" & subj & "</Subject>", "<Schedule>Daily 00:00</Schedule>", "<To>a@example.com</To>",
                                   "<Mail_Type>R</Mail_Type>", "<Content>" & html & "</Content>", "<Attachments>" & pics & "*E</Attachments>", "<Delete_File_After_Sent>Y</Delete_File_After_Sent>")
        Queue.Add(f, subj)
        RunWorker(AddressOf Emailer.Start, 30000, Function() State(f).StartsWith("S"))
        Assert.Equal("S|1||", State(f))
        Dim m As String = Received(subj)
        Assert.Contains("Content-Type: text/html", m)
        Assert.Contains("Hello ACME", m)
        Assert.Contains("filename=pics.zip", m)
        Assert.True(File.Exists(Path.Combine(startPath, "pics.zip")))
        Assert.True(Directory.Exists(pics))
        Assert.Empty(Directory.GetFiles(pics))
        Assert.False(File.Exists(f))
    End Sub

    <Fact>
    Public Sub FailedQueueQueryWaitsForTheNextPass()
        NewSender(2525)
        ' Without its database file the queue query fails on every pass.
        File.Delete(Path.Combine(startPath, "amsfe.db"))
        Dim th As New Threading.Thread(AddressOf Emailer.Start) With {.IsBackground = True}
        th.Start()
        Threading.Thread.Sleep(2000)
        th.Abort()
        Assert.True(th.Join(5000))
    End Sub

    <Fact>
    Public Sub FreeLicenseStopsAtFiftyAMonth()
        NewSender(2525)
        Dim month As String = Format(Now, "yyyyMM")
        My.Settings.offers = ",201901|50," & month & "|49"
        UpdateSpent()
        Assert.Equal(",201901|50," & month & "|50", My.Settings.offers)
        Dim f As String = WriteIni(NewFolder(), "q.ini", "Hi", "Subject=Over quota", "To=a@example.com")
        Queue.Add(f, "Over quota")
        Dim texts As List(Of String) = Answer("No", Sub() RunWorker(AddressOf Emailer.Start, 5000))
        Assert.Single(texts)
        Assert.Contains("Free License and can only send up to 50 emails monthly.", texts(0))
        Assert.Equal("Q|0||", State(f))
    End Sub

    <Fact>
    Public Sub ShutdownStopsTheWorkersAndDisconnects()
        NewDb()
        searcherThread = New Threading.Thread(AddressOf Searcher.Start)
        searcherThread.Start()
        emailerThread = New Threading.Thread(AddressOf Emailer.Start)
        emailerThread.Start()
        Threading.Thread.Sleep(1000)
        Dim app As Object = Activator.CreateInstance(GetType(Declarer).Assembly.GetType("My.MyApplication"))
        app.GetType().GetMethod("Me_Shutdown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, {Nothing, EventArgs.Empty})
        Assert.True(searcherThread.Join(5000))
        Assert.True(emailerThread.Join(5000))
        Assert.Throws(Of InvalidOperationException)(Sub() ss.Retrieve1V("SELECT 1"))
    End Sub
End Class
