' Polls a set of folders for email definition files and queues a send whenever one of a file's
' schedules falls on the current minute. Each pass reads the folder list from the emails table and
' walks each folder and its subfolders. For each .xml, .txt, .cfg or .ini file not flagged by
' SelfService.FileChecker, it reads Schedule and Subject. Each schedule entry is matched against
' the clock by its kind, optionally repeating every N minutes. A match adds a queuelog row in
' state Q unless that file already has a row for the same minute.
Imports System.IO
Imports System.Xml
Imports System.Data.SQLite
Imports TSSIFL.Utility
Imports Starksoft

Module Searcher

    ''' <summary>
    ''' Does not return until the loop sees an abort request, so the caller has to run it on its own
    ''' thread.
    ''' </summary>
    Public Sub Start()
        ' Outside a folder ending in Debug, any runtime error resumes at the next statement; in a
        ' Debug run, errors are raised normally.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim files() As FileInfo
        Dim di As DirectoryInfo
        Dim Schedule As String = String.Empty
        Dim Schedules() As String
        Dim folder As String = String.Empty
        Dim folders() As String
        Dim xDoc As New XmlDocument
        Dim dr As SQLiteDataReader
        Dim Kind As String = String.Empty
        Dim Timer As String = String.Empty
        Dim WO_F As String = String.Empty
        Dim WO() As String
        Dim ForSN As String = String.Empty
        Dim Subj As String = String.Empty
        ' The values are appended later as a plain SELECT of literals, so one string forms a
        ' complete INSERT ... SELECT for a single row.
        Dim InsertLogEx As String = "INSERT INTO queuelog(sn, plantime, starttime, endtime, account, subject, file, state, reason, times, obofailed) SELECT "

        ' Each pass checks schedules against the current minute and then sleeps 10 seconds, so a
        ' minute gets about six passes, until Shutdown aborts the thread: the error skipping above
        ' swallows the abort, so the loop itself stops on it.
        Do Until (Threading.Thread.CurrentThread.ThreadState And Threading.ThreadState.AbortRequested) <> 0

            '# Check Folders Exists
            folder = ""
            Err.Clear()
            ' The folder list is reread on each pass, so folders added to or removed from the
            ' emails table take effect within about ten seconds.
            dr = ss.RetrieveSet("SELECT folder FROM emails")
            ' A failed query skips the pass, as the reader left in dr would be read for ever.
            If Err.Number <> 0 Then Threading.Thread.Sleep(10000) : Continue Do
            With dr
                If .HasRows Then

                    '# Just Once Check
                    Do While .Read

                        '# Get Email Folder
                        folder &= .GetValue(0).ToString & "|"
                    Loop
                End If
                ' The reader is closed before the next query so each pass opens a fresh one.
                .Close()
            End With

            '# Clean Empty Folder
            If Strings.Right(folder, 1) = "|" Then folder = folder.Substring(0, folder.Length - 1)

            '# No Folder
            If folder.Length >= 1 Then
                ' Folder paths are joined with a pipe above, so a path that itself contains a pipe
                ' would be split in two here.
                folders = folder.Split("|")

                '# One Folder
                For Each f In folders

                    '# Get All Files
                    di = New System.IO.DirectoryInfo(f)
                    ' AllDirectories makes nested folders part of the search, so a definition file
                    ' anywhere below a listed folder is picked up.
                    files = di.GetFiles("*", SearchOption.AllDirectories)

                    '# One File
                    For Each f1 In files
                        ' Only these four extensions are treated as definitions; XML files are
                        ' parsed as XML and the other three as INI files.
                        If TSSIFL.Utility.General.InStrings(f1.Extension.ToLower, ".xml", ".txt", ".cfg", ".ini") Then

                            '# Check Files Status, If Unprotected
                            If SelfService.FileChecker(f1.FullName).Length > 0 Then Continue For

                            '# Load Metadata
                            If f1.Extension.ToLower = ".xml" Then
                                ' The same XmlDocument is reused for each file; Load replaces its
                                ' previous content.
                                xDoc.Load(f1.FullName)

                                '# Get Schedule Status
                                Schedule = xDoc.Item("XML_DIZ_INFO").Item("AMSFE_Email_Definition").Item("Schedule").InnerText.Trim

                                '# Get Subject
                                Subj = xDoc.Item("XML_DIZ_INFO").Item("AMSFE_Email_Definition").Item("Subject").InnerText.Trim
                            Else

                                '# Get Schedule Status
                                Schedule = TSSIFL.Utility.TFile.ReadIni(f1.FullName, "AMSFE_Email_File", "Schedule").Trim

                                '# Get Subject
                                Subj = TSSIFL.Utility.TFile.ReadIni(f1.FullName, "AMSFE_Email_File", "Subject").Trim
                            End If

                            '# Process All Schedules
                            Schedules = Schedule.Split("|")

                            '# Every Schedule From Metadata
                            For Each s In Schedules

                                '# Get Schedule Breakdown
                                Kind = s.Split(" ")(0)
                                ' Drops the kind word and the space after it, e.g. "Daily 08:30*15
                                ' 4" leaves "08:30*15 4".
                                s = s.Substring(Kind.Length + 1)

                                '# Stop Processing Past Schedules During Transition
                                Dim StopCtr As Int32 = 0
                                ' Both counters are reset for each entry, so an entry without a
                                ' star gets no repeat checks.
                                Dim DStopCtr As Int32 = 0

                                '# Complicated With Every
                                If s.IndexOf("*") > -1 Then
                                    ' For "08:30*15 4", Timer is "08:30", DStopCtr is 15 (minutes
                                    ' between repeats) and StopCtr is 4 (number of repeats). The
                                    ' entry then matches at 08:30, 08:45, 09:00, 09:15 and 09:30.
                                    Timer = s.Split("*")(0)
                                    DStopCtr = CInt(s.Split("*")(1).Split(" ")(0))
                                    StopCtr = s.Split("*")(1).Split(" ")(1)
                                Else

                                    '# Simple Timer
                                    Timer = s
                                End If

                                '# Process Schedule
                                '# Prevent Sending 19 Diff
                                ' A date or number that fails to convert below resumes into its
                                ' Then block; DoSendThis skips the schedule when Err is set.
                                Err.Clear()
                                ' Each case compares formatted text for the current minute, so a
                                ' match can only happen during that exact minute. The passes that
                                ' follow in the same minute are caught by the queuelog check at
                                ' DoSendThis.
                                Select Case Kind
                                    Case "Yearly"
                                        ' Timer has the form MM-dd HH:mm and recurs each year.
                                        If Timer = Format(Now(), "MM-dd HH:mm") Then
                                            GoTo DoSendThis    'Exact Time
                                        Else
                                            '# Stop Processing, If Past Time
                                            If StopCtr > 0 Then
                                                For index = 1 To StopCtr
                                                    ' The date is rebuilt in the current year before
                                                    ' minutes are added. For "12-31 23:50*10 2", the
                                                    ' repeats land on 01-01 00:00 and 01-01 00:10, which
                                                    ' match when the clock reads those values.
                                                    If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate(Now.Year & "-" & Timer & ":00")), "MM-dd HH:mm") = Format(Now(), "MM-dd HH:mm") Then
                                                        GoTo DoSendThis    'Add Minute(s)
                                                    End If
                                                Next
                                            End If
                                        End If

                                    Case "Specific"
                                        ' Timer has the form yyyy-MM-dd HH:mm, so it fires only in
                                        ' that one minute, plus any repeats.
                                        If Timer = Format(Now(), "yyyy-MM-dd HH:mm") Then
                                            GoTo DoSendThis    'Exact Time
                                        Else
                                            If StopCtr > 0 Then
                                                For index = 1 To StopCtr
                                                    If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate(Timer & ":00")), "yyyy-MM-dd HH:mm") = Format(Now(), "yyyy-MM-dd HH:mm") Then
                                                        GoTo DoSendThis    'Add Minute(s)
                                                    End If
                                                Next
                                            End If
                                        End If

                                    Case "Daily"
                                        If Timer = Format(Now(), "HH:mm") Then
                                            GoTo DoSendThis    'Exact Time
                                        Else
                                            If StopCtr > 0 Then
                                                For index = 1 To StopCtr
                                                    ' The fixed date serves only to parse the time;
                                                    ' because only HH:mm is compared, repeats wrap past
                                                    ' midnight, e.g. "23:50*15 2" also matches 00:05 and
                                                    ' 00:20.
                                                    If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate("2011-01-01 " & Timer & ":00")), "HH:mm") = Format(Now(), "HH:mm") Then
                                                        GoTo DoSendThis    'Add Minute(s)
                                                    End If
                                                Next
                                            End If
                                        End If

                                    Case "Weekly"
                                        ' Timer has the form "d HH:mm", where d is compared with
                                        ' DayOfWeek as an integer: 0 is Sunday and 6 is Saturday.
                                        If CInt(Timer.Split(" ")(0)) = Now.DayOfWeek Then
                                            If Timer.Split(" ")(1) = Format(Now(), "HH:mm") Then
                                                GoTo DoSendThis    'Exact Time
                                            Else
                                                If StopCtr > 0 Then
                                                    For index = 1 To StopCtr
                                                        ' The repeat checks sit inside the weekday test, so
                                                        ' they are only tried on the configured weekday.
                                                        If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate("2011-01-01 " & Timer.Split(" ")(1) & ":00")), "HH:mm") = Format(Now(), "HH:mm") Then
                                                            GoTo DoSendThis    'Add Minute(s)
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        End If

                                    Case "Monthly"

                                        '# FIXED: 10-29-2013
                                        If Timer.Split(" ")(0) = "LastDay" Then
                                            ' Form "LastDay HH:mm": it fires only when today
                                            ' equals the month's day count, e.g. the 28th or 29th
                                            ' in February.
                                            If Now.Day = DateTime.DaysInMonth(Now.Year, Now.Month) Then
                                                ' The last five characters of Timer are its HH:mm
                                                ' part, whatever comes before them.
                                                If Strings.Right(Timer, 5) = Format(Now(), "HH:mm") Then
                                                    GoTo DoSendThis    'Exact Time
                                                Else
                                                    If StopCtr > 0 Then
                                                        For index = 1 To StopCtr
                                                            If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate("2011-01-01 " & Strings.Right(Timer, 5) & ":00")), "HH:mm") = Format(Now(), "HH:mm") Then
                                                                GoTo DoSendThis    'Add Minute(s)
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            End If
                                        ElseIf TSSIFL.Utility.General.InStrings(Timer.Split(" ")(0), "First", "Second", "Third", "Fourth", "Fifth", "Last") Then
                                            ' Form "Ordinal d HH:mm", e.g. "Second 2 10:00", which
                                            ' means the second Tuesday at 10:00.
                                            If CInt(Timer.Split(" ")(1)) = Now.DayOfWeek Then
                                                ' The second pipe-separated field of the result is
                                                ' mapped to an ordinal word. When the result has
                                                ' more than three fields, ", Last" is also appended.
                                                WO = TSSIFL.Utility.TDateTime.GetWeekdayOrdinal(Now).Split("|")
                                                Select Case WO(1)
                                                    Case "1"
                                                        WO_F = "First"
                                                    Case "2"
                                                        WO_F = "Second"
                                                    Case "3"
                                                        WO_F = "Third"
                                                    Case "4"
                                                        WO_F = "Fourth"
                                                    Case "5"
                                                        WO_F = "Fifth"
                                                End Select
                                                If WO.Length > 3 Then
                                                    WO_F += ", Last"
                                                End If
                                                ' A substring test, so "Last" matches only when ",
                                                ' Last" was appended, and "First" still matches
                                                ' "First, Last".
                                                If WO_F.IndexOf(Timer.Split(" ")(0)) > -1 Then
                                                    If Strings.Right(Timer, 5) = Format(Now(), "HH:mm") Then
                                                        GoTo DoSendThis    'Exact Time
                                                    Else
                                                        If StopCtr > 0 Then
                                                            For index = 1 To StopCtr
                                                                If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate("2011-01-01 " & Strings.Right(Timer, 5) & ":00")), "HH:mm") = Format(Now(), "HH:mm") Then
                                                                    GoTo DoSendThis    'Add Minute(s)
                                                                End If
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Else
                                            ' Form "day HH:mm", e.g. "15 08:00" on the 15th of
                                            ' each month; a day such as 31 never matches in
                                            ' shorter months.
                                            If CInt(Timer.Split(" ")(0)) = Now.Day Then
                                                If Timer.Split(" ")(1) = Format(Now(), "HH:mm") Then
                                                    GoTo DoSendThis    'Exact Time
                                                Else
                                                    If StopCtr > 0 Then
                                                        For index = 1 To StopCtr
                                                            If Format(DateAdd(DateInterval.Minute, DStopCtr * index, CDate("2011-01-01 " & Timer.Split(" ")(1) & ":00")), "HH:mm") = Format(Now(), "HH:mm") Then
                                                                GoTo DoSendThis    'Add Minute(s)
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            End If
                                        End If

                                End Select
                                ' Reached when no case jumped to DoSendThis, so the entry is
                                ' skipped without queuing.
                                Continue For

                                '# Send This Queue
DoSendThis:
                                ' A date or integer conversion that failed in the matched case
                                ' leaves Err set, and the jump lands here; such entries are not
                                ' queued.
                                If Err.Number <> 0 Then Continue For

                                '# Verify By Filename and Reference SN
                                If ss.Count("queuelog", "LOWER(file) = '" & f1.FullName.ToLower.Replace("'", "''") & "' AND plantime = '" & Format(Now(), "yyyy-MM-dd HH:mm") & "'") < 1 Then
                                    ' The next serial number is one above the current maximum, or
                                    ' 1 when queuelog is empty.
                                    ForSN = ss.Retrieve1V("SELECT IFNULL(MAX(sn), 0) + 1 FROM queuelog")
                                    ' The row is added with state Q, times 0 and empty start, end,
                                    ' account, reason and obofailed fields. Single quotes in the
                                    ' subject and path are doubled to keep the SQL literals
                                    ' intact.
                                    ss.Modify(InsertLogEx & ForSN & ", '" & Format(Now(), "yyyy-MM-dd HH:mm") & "', '', '', '', '" & Subj.Replace("'", "''") & "', '" & f1.FullName.Replace("'", "''") & "', 'Q', '', 0, ''")
                                End If
                            Next

                        End If
                    Next
                Next
            End If
            ' The pause comes after a full pass, so a pass over many files pushes the next check
            ' later in the minute.
            Threading.Thread.Sleep(10000)
        Loop
    End Sub
End Module
