' Email definition files, worker threads and received mail for the tests.
Module Files
    ' Writes an .ini email file; fields are "Key=Value" lines, body goes between <BEGIN> and <END>.
    Public Function WriteIni(ByVal folder As String, ByVal name As String, ByVal body As String, ByVal ParamArray fields() As String) As String
        Dim p As String = Path.Combine(folder, name)
        File.WriteAllText(p, "[AMSFE_Email_File]" & vbNewLine & String.Join(vbNewLine, fields) & vbNewLine & "<BEGIN>" & body & "<END>" & vbNewLine)
        Return p
    End Function

    Public Function WriteXml(ByVal folder As String, ByVal name As String, ByVal ParamArray nodes() As String) As String
        Dim p As String = Path.Combine(folder, name)
        File.WriteAllText(p, "<?xml version=""1.0""?><XML_DIZ_INFO><AMSFE_Email_Definition>" & String.Join("", nodes) & "</AMSFE_Email_Definition></XML_DIZ_INFO>")
        Return p
    End Function

    Public Function NewFolder() As String
        Dim p As String = Path.Combine(startPath, "mail-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(p)
        Return p
    End Function

    ' Starts a worker as Startup does, lets it run for the given time, and stops it as Shutdown does.
    Public Sub RunWorker(ByVal worker As Threading.ThreadStart, ByVal ms As Integer, Optional ByVal until As Func(Of Boolean) = Nothing)
        Dim th As New Threading.Thread(worker)
        th.Start()
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms AndAlso (until Is Nothing OrElse Not until())
            Threading.Thread.Sleep(200)
        Loop
        th.Abort()
        th.Join()
    End Sub

    ' Waits, when the minute is about to change, for the next one, so a schedule due now stays due.
    Public Sub FreshMinute()
        If Now.Second > 45 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
    End Sub

    ' The message that aiosmtpd received with this subject, headers and body as text.
    Public Function Received(ByVal subject As String) As String
        For Each f As String In Directory.GetFiles(Path.Combine(Environment.GetEnvironmentVariable("AMSFE_MAILDIR"), "new"))
            Dim m As String = File.ReadAllText(f)
            If m.Contains("Subject: " & subject) Then Return m
        Next
        Return Nothing
    End Function

    ' A new database whose default account is sam@example.com on the local server at this port,
    ' with no email counted this month.
    Public Sub NewSender(ByVal port As Integer)
        NewDb()
        My.Settings.offers = ""
        AddSmtpAccount(port, "sam@example.com")
        defSMTP = "sam@example.com"
    End Sub

    Public Sub AddSmtpAccount(ByVal port As Integer, ByVal email As String)
        ss.Modify("INSERT INTO smtps(server, port, protocol, auth, user, passwd, dname, email) VALUES('127.0.0.1', @p0, 'N', 'N', '', '', 'Sam Sender', @p1)", port, email)
    End Sub

    Public Function State(ByVal file As String) As String
        Return ss.Retrieve1V("SELECT state || '|' || times || '|' || IFNULL(reason, '') || '|' || IFNULL(obofailed, '') FROM queuelog WHERE file = @p0", file)
    End Function
End Module

Module Queue
    Public Sub Add(ByVal file As String, ByVal subject As String, Optional ByVal state As String = "Q", Optional ByVal endtime As String = "", Optional ByVal times As Integer = 0)
        ss.Modify("INSERT INTO queuelog(sn, plantime, starttime, endtime, account, subject, file, state, reason, times, obofailed) " &
                  "VALUES((SELECT IFNULL(MAX(sn), 0) + 1 FROM queuelog), @p0, '', @p1, '', @p2, @p3, @p4, '', @p5, '')",
                  Format(Now, "yyyy-MM-dd HH:mm"), endtime, subject, file, state, times)
    End Sub
End Module
