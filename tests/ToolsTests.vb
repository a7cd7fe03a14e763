' The email files checker, the rules it rests on, and the Queue & Log Manager.
Public Class ToolsTests
    <Fact>
    Public Sub CheckerReportsEachInvalidFile()
        NewDb()
        Dim folder As String = NewFolder(), m As New Main()
        Try
            Dim good As String = WriteIni(folder, "good.ini", "Hi", "Subject=Good", "Schedule=Daily 08:00|Weekly 1 09:30*30 3", "To=Ann|ann@example.com, bo@example.com")
            Dim recips As String = Path.Combine(folder, "list.txt")
            File.WriteAllText(recips, "ann@example.com" & vbNewLine & vbNewLine & "Bo|bo@example" & vbNewLine)
            Dim badList As String = WriteIni(folder, "list.ini", "Hi", "Subject=List", "Schedule=Daily 08:00", "CC=" & recips)
            Dim noSubject As String = WriteXml(folder, "nosub.xml", "<Subject> </Subject>", "<Schedule>Daily 08:00</Schedule>", "<To>a@example.com</To>")
            Dim noRoot As String = Path.Combine(folder, "noroot.xml")
            File.WriteAllText(noRoot, "<Other/>")
            Dim doc As String = Path.Combine(folder, "mail.doc")
            File.WriteAllText(doc, "x")
            Assert.Equal("", m.CheckEmailFiles({good}))
            Dim report As String = m.CheckEmailFiles({good, badList, noSubject, noRoot, doc})
            Assert.Equal(badList & vbNewLine & recips & ", line 3:" & vbNewLine & "'bo@example' is an invalid email address." & vbNewLine & vbNewLine &
                         noSubject & vbNewLine & "No [Subject] data found." & vbNewLine & vbNewLine &
                         noRoot & vbNewLine & "No root node <XML_DIZ_INFO> found." & vbNewLine & vbNewLine &
                         "Invalid file - '" & doc & "', AMSFE only supports xml, txt, ini and cfg files.", report)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduleAndRecipientRules()
        NewDb()
        Dim folder As String = NewFolder()
        For Each bad As String In {"Hourly 08:00", "Daily08:00", "Weekly 7 08:00", "Monthly 32 08:00", "Monthly Sixth 1 08:00", "Monthly LastDay 25:00",
                                   "Yearly 02-30 08:00", "Specific 2026-13-01 08:00", "Daily 08:00*5 2", "Daily 08:00*30 4", "Daily 08:00*30",
                                   "Weekly Mon 08:00", "Monthly First Mon 08:00"}
            Dim f As String = WriteIni(folder, "s.ini", "Hi", "Subject=S", "Schedule=" & bad, "To=a@example.com")
            Assert.Equal(f & vbNewLine & "Invalid schedule - '" & bad & "'.", FileChecker(f))
        Next
        Dim threeKinds As String = WriteIni(folder, "s.ini", "Hi", "Subject=S", "Schedule=Monthly LastDay 08:00|Yearly 02-29 08:00|Specific 2026-12-31 23:59*120 1")
        Assert.Equal(threeKinds & vbNewLine & "No [To/CC/BCC] data found.", FileChecker(threeKinds))
        Dim threeParts As String = WriteIni(folder, "s.ini", "Hi", "Subject=S", "Schedule=Daily 08:00", "BCC=Ann|Lee|ann@example.com")
        Assert.Equal(threeParts & vbNewLine & "'Ann|Lee|ann@example.com' must be formatted as 'Name|Address'.", FileChecker(threeParts))
        ' Sending drops what the checker would refuse and keeps the names.
        Dim list As Net.Mail.MailAddressCollection = GetRecipientsFromString(" Ann Lee | ann@example.com ,bad@, ,bo@example.com,A|B|c@example.com")
        Assert.Equal({"""Ann Lee"" <ann@example.com>", "bo@example.com"}, list.Select(Function(a) a.ToString()))
    End Sub

    <Fact>
    Public Sub QueueAndLogManagerListsFiltersResendsAndDeletes()
        NewDb()
        Dim m As Main = My.MyProject.Forms.Main
        Try
            Dim f As String = WriteIni(NewFolder(), "q.ini", "Hi", "Subject=Sent one", "Schedule=Daily 08:00", "To=a@example.com")
            Queue.Add(f & ".other", "Queued one")
            Queue.Add(f, "Sent one", "S", Format(Now, "yyyy-MM-dd HH:mm:ss"), 1)
            Queue.Add(f, "Failed one", "F", Format(Now, "yyyy-MM-dd HH:mm:ss"), 1)
            ss.Modify("UPDATE queuelog SET reason = 'Mailbox full' WHERE sn = 3")
            ss.Modify("UPDATE queuelog SET plantime = '2000-01-01 08:00' WHERE sn > 1")
            Dim rows As String = "", failures As String = "", texts As New List(Of String)
            Dim open As Integer = Data.SQLite.SQLiteConnection.OpenCount - Data.SQLite.SQLiteConnection.CloseCount
            WhenShown(Of QueueLogManager)(Sub(q)
                                              q.dtpF.Value = New Date(1999, 1, 1)
                                              rows = String.Join(",", q.lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & ":" & i.SubItems(7).Text))
                                              q.rbFailure.Checked = True
                                              failures = String.Join(",", q.lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                                              q.rbSuccess.Checked = True
                                              q.lv.Items(0).Selected = True
                                              texts = Answer("OK", Sub() Click(q.bResend))
                                              q.Close()
                                          End Sub, Sub() Click(m.llLog))
            ' Each reload closes its reader and the connection with it.
            Assert.Equal(open, Data.SQLite.SQLiteConnection.OpenCount - Data.SQLite.SQLiteConnection.CloseCount)
            Assert.Equal("Queued one:Queue,Sent one:Success,Failed one:Failure", rows)
            Assert.Equal("Failed one", failures)
            Assert.Equal({"This email had been sent (partial) successfully, are you sure you want to resend it?", "This email has been added to the queue again."}, texts)
            Assert.Equal("1", ss.Retrieve1V("SELECT COUNT(*) FROM queuelog WHERE sn = 4 AND state = 'Q' AND subject = 'Sent one'"))
        Finally
            m.Dispose()
        End Try
    End Sub
End Class
