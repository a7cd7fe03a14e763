' Holds the application's shared helpers: default settings are set with ov.SetAppSetting and read
' back into module-wide variables, version and connection checks fetch text from URLs kept in
' My.Settings, and job files in XML or INI style are validated by FileChecker, which hands the
' schedule to ScheduleChecker and the recipients to RecipsStringChecker and RecipsFileChecker.
' Proxy and SMTP accounts travel as tab-separated strings of 6 and 14 fields. SelectProxy and
' SelectSMTP build these strings from SQL rows and try them through TestProxy and TestSMTP, while
' ConnectSMTP connects a caller's object using the same layout. ReadSettings must run before
' SelectProxy, SelectSMTP and UpdateMacros, which read defProxy and defSMTP. Unless startPath ends
' in "Debug", most members run under On Error Resume Next, so a failing statement is skipped
' rather than raised.
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Text
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports TSSIFL.Utility.TFile
Imports TSSIFL.Utility.General
Imports TSSIFL.Net.Mail.TMailMessage
Imports TSSIFL.Net.Mail.SecureProtocol

Module SelfService
    ' Description : Set app default settings
    Public Sub InitSettings()
        ' Errors are raised only when startPath ends in "Debug". From any other start location On
        ' Error Resume Next is switched on, so a setting that fails to save is skipped and the
        ' rest are still written. The same guard opens most procedures below.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Only the keys listed get defaults; DEFAULT_SMTP, DEFAULT_PROXY and CC_EMAIL are not set
        ' here. Every value is passed as text, the numbers included.
        ov.SetAppSetting("START_POS", "N")
        ov.SetAppSetting("USE_PROXY", "N")
        ov.SetAppSetting("DEFAULT_FONT", "Verdana")
        ov.SetAppSetting("DEFAULT_SIZE", "10")
        ov.SetAppSetting("CC_ME", "N")
        ov.SetAppSetting("TRY_TIMES", "0")
        ov.SetAppSetting("TRY_INTERVAL", "60")
        ov.SetAppSetting("OBO_INTERVAL", "26")
    End Sub
    ' Description : Read default settings and apply them to the application
    Public Sub ReadSettings()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' defSMTP and defProxy are later matched against stored rows by SelectSMTP, SelectProxy
        ' and UpdateMacros, so those calls depend on this sub having run first.
        defSMTP = ov.GetAppSetting("DEFAULT_SMTP")
        defProxy = ov.GetAppSetting("DEFAULT_PROXY")
        ' USE_PROXY and CC_ME become True only for exactly "Y", which matches the "N" that
        ' InitSettings writes. Any other returned text, lower-case "y" included, gives False.
        useProxy = ov.GetAppSetting("USE_PROXY") = "Y"
        defFont = ov.GetAppSetting("DEFAULT_FONT")
        defSize = ov.GetAppSetting("DEFAULT_SIZE")
        startPos = ov.GetAppSetting("START_POS")
        ccMe = ov.GetAppSetting("CC_ME") = "Y"
        ccEmail = ov.GetAppSetting("CC_EMAIL")
        ' The counts and intervals come back as text and are assigned as they are. If a target is
        ' numeric and the text does not convert, error resumption skips the assignment and the old
        ' value stays.
        tryTimes = ov.GetAppSetting("TRY_TIMES")
        tryInterval = ov.GetAppSetting("TRY_INTERVAL")
        oboInterval = ov.GetAppSetting("OBO_INTERVAL")
    End Sub
    ''' <summary>
    ''' Shown by CheckConnection when the date service cannot be reached or answers with an
    ''' unexpected length.
    ''' </summary>
    Const _NET_ERROR As String = "Cannot connect to AMS server to verify your license key and check the new version, please check the Internet connection and restart AMSFE to try again. Please note that if you get the Internet connection through a proxy server, you must set the proxy in Microsoft Internet Explorer."
    ' Description : Check the latest version at remote server
    Public Sub CheckLatestVer(Optional ByVal silent As Boolean = False)
        ' One WebClient serves the single request below. Any failure, including a non-success HTTP
        ' status, which DownloadString raises as an exception, lands in the Catch and is reported
        ' like a dropped connection.
        Dim strVer As String = String.Empty, _
            WClient As WebClient = New WebClient()
        Dim _VER_NET_ERROR As String = "Cannot connect to our server, please check your Internet connection and try again. Please note that if you get the Internet connection through a proxy server, you must set the proxy in Microsoft Internet Explorer."
        Try
            strVer = WClient.DownloadString(My.Settings.u_ver)
            ' Only replies of 3 to 9 characters count as a version; a 4-character reply is
            ' compared, while an empty reply or a long error page falls through to the network
            ' message.
            If strVer.Length > 2 And strVer.Length < 10 Then
                ' Any accepted reply other than MAIN_VER is treated as a new version. No numeric
                ' comparison is made.
                If Not strVer = MAIN_VER Then
                    ' The prompt appears whatever silent is, because silent only hides the
                    ' informational and error messages. OK opens the update notes and the
                    ' installer through OpenRes. Cancel leaves the program running with no further
                    ' message.
                    If MsgBox("New version found, please click <OK> to exit AMSFE, view the update and download the latest version, to abandon upgrading, please click <Cancel>.", vbOKCancel + vbQuestion + vbMsgBoxSetForeground) = MsgBoxResult.Ok Then
                        OpenRes(My.Settings.u_updates)
                        OpenRes(My.Settings.u_installer)
                        ' upgradeExit is set before Application.Exit starts closing forms, so it
                        ' is already True while they close.
                        upgradeExit = True
                        Application.Exit()
                    End If
                Else
                    If Not silent Then
                        MsgBox("No available new version for upgrading.", vbInformation)
                    End If
                End If
            Else
                ' A reply of the wrong length is reported with the same text as an exception, and
                ' silent suppresses both.
                If Not silent Then
                    MsgBox(_VER_NET_ERROR, vbExclamation)
                End If
            End If
        Catch ex As Exception
            If Not silent Then
                MsgBox(_VER_NET_ERROR, vbExclamation)
            End If
        End Try
    End Sub
    ' Description : Update system macros (My First Name, My Last Name, My Full Name, My Email Address)
    Public Sub UpdateMacros()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim sRet As String = String.Empty
        ' The display name and address come back as one value joined by the marker "$%^$". The row
        ' is found by a case-insensitive match of email against defSMTP, and doubling single
        ' quotes keeps an apostrophe inside the SQL literal.
        sRet = ss.Retrieve1V("SELECT dname || '$%^$' || email FROM smtps WHERE LOWER(email) = '" & defSMTP.ToLower.Replace("'", "''") & "'")
        ' A reply such as "Alpha Beta Gamma$%^$ADDR" gives nm(0) = "Alpha Beta Gamma" and nm(1) =
        ' "ADDR". If the reply has no marker, nm holds one element and any use of nm(1) raises.
        Dim nm() As String = Split(sRet, "$%^$")
        If ss.Count("macros", "'My First Name' = name") > 0 Then
            sRet = ss.Retrieve1V("SELECT text FROM macros WHERE 'My First Name' = name")
            ' A macro is filled only when its stored text is blank, so text the user already
            ' entered is left as it is.
            If sRet.Trim.Length < 1 Then
                ' The first name is the first space-separated word of the display name. A one-word
                ' name puts the same word in both the first and last name.
                ss.Modify("UPDATE macros SET text = '" & Split(nm(0), " ")(0).Replace("'", "''") & "' WHERE 'My First Name' = name")
            End If
        End If
        If ss.Count("macros", "'My Last Name' = name") > 0 Then
            sRet = ss.Retrieve1V("SELECT text FROM macros WHERE 'My Last Name' = name")
            If sRet.Trim.Length < 1 Then
                ' The last name is the final space-separated word, so "Alpha Beta Gamma" gives
                ' "Gamma" here and "Alpha" above; the middle word appears only in the full name.
                ss.Modify("UPDATE macros SET text = '" & Split(nm(0), " ")(Split(nm(0), " ").Length - 1).Replace("'", "''") & "' WHERE 'My Last Name' = name")
            End If
        End If
        If ss.Count("macros", "'My Full Name' = name") > 0 Then
            sRet = ss.Retrieve1V("SELECT text FROM macros WHERE 'My Full Name' = name")
            If sRet.Trim.Length < 1 Then
                ss.Modify("UPDATE macros SET text = '" & nm(0).Replace("'", "''") & "' WHERE 'My Full Name' = name")
            End If
        End If
        If ss.Count("macros", "'My Email Address' = name") > 0 Then
            sRet = ss.Retrieve1V("SELECT text FROM macros WHERE 'My Email Address' = name")
            If sRet.Trim.Length < 1 Then
                ' Fills the address macro from the part after the marker. If nm has no second
                ' element, this update raises and, outside Debug, is skipped.
                ss.Modify("UPDATE macros SET text = '" & nm(1).Replace("'", "''") & "' WHERE 'My Email Address' = name")
            End If
        End If
    End Sub
    ' Description : Update SMTP schedule accounts if their email address have been changed
    ' Notes       : This should have been done in the dialog with OK button clicked
    Public Sub UpdateSMTP(ByVal oldEmail As String, ByVal newEmail As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Rewrites every queuelog row whose account equals oldEmail ignoring case, so queued
        ' entries follow an account whose address changed. Quotes in both addresses are doubled
        ' for the SQL literals.
        Dim sCmd As String = "UPDATE queuelog SET account = '" & newEmail.Replace("'", "''") & "' WHERE LOWER(account) = '" & oldEmail.ToLower.Replace("'", "''") & "'"
        ss.Modify(sCmd)
    End Sub
    ' Description : Check up if proxy valid or not
    ' Parameters  : proxy - proxy job to test
    ' Return      : True - In working, False - Out work
    Public Function TestProxy(ByVal proxy As String) As Boolean
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' A proxy string has six tab-separated fields: host, port, protocol code, auth flag, user
        ' and password. This is the order SelectProxy builds from the proxies table, and any other
        ' field count is rejected without connecting.
        Dim pArr() As String = Split(proxy, vbTab)
        If pArr.Length <> 6 Then
            Return False
        End If
        Dim _smtp As New TSSIFL.Net.Mail.SMTP, rVal As Boolean = False
        ' Protocol None keeps the probe a plain connection, because only the proxy is under test.
        _smtp.Protocol = None
        _smtp.ProxyHost = pArr(0).Trim
        _smtp.ProxyPort = pArr(1)
        ' "s5" selects SOCKS5; every other code, an empty one included, falls back to an HTTP
        ' proxy.
        _smtp.ProxyProtocol = IIf(pArr(2) = "s5", Starksoft.Net.Proxy.ProxyType.Socks5, Starksoft.Net.Proxy.ProxyType.Http)
        If pArr(3) = "Y" Then
            _smtp.ProxyUser = pArr(4)
            _smtp.ProxyPasswd = pArr(5)
        End If
        ' The result depends only on whether Connect reaches a fixed web host on port 80 through
        ' the configured proxy.
        If _smtp.Connect("www.connectivity-check.example", 80) Then
            rVal = True
        End If
        ' Disconnect runs on both outcomes before the result is returned.
        _smtp.Disconnect()
        _smtp = Nothing
        Return rVal
    End Function
    ' Description : Check up if smtp valid or not
    ' Parameters  : smtpSettings - smtp settings to test
    '               proxy - selected proxy, will be skip if empty
    Public Function TestSMTP(ByVal smtpSettings As String, Optional ByVal proxy As String = "") As Boolean
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim sArr() As String, _
            isOK As Boolean = False
        ' A settings string carries 14 tab-separated fields in the column order of SelectSMTP's
        ' query: server, port, protocol, auth flag, user and password, then eight name and address
        ' fields that this test does not read.
        sArr = Split(smtpSettings, vbTab)
        If sArr.Length <> 14 Then
            Return False
        End If
        Dim _smtp As New TSSIFL.Net.Mail.SMTP
        ' "N", "S" and "T" select plain, SSL or TLS. Any other code leaves Protocol at the value
        ' the new object starts with.
        Select Case sArr(2)
            Case "N"
                _smtp.Protocol = None
            Case "S"
                _smtp.Protocol = SSL
            Case "T"
                _smtp.Protocol = TLS
        End Select
        ' An empty proxy argument means a direct connection. A malformed proxy string ends the
        ' test as failed before any server is contacted.
        If proxy.Length > 0 Then
            sArr = Split(proxy, vbTab)
            If sArr.Length <> 6 Then
                _smtp.Disconnect()
                _smtp = Nothing
                Return isOK
            End If
            _smtp.ProxyHost = sArr(0).Trim
            _smtp.ProxyPort = sArr(1)
            _smtp.ProxyProtocol = IIf(sArr(2) = "s5", Starksoft.Net.Proxy.ProxyType.Socks5, Starksoft.Net.Proxy.ProxyType.Http)
            If sArr(3) = "Y" Then
                _smtp.ProxyUser = sArr(4)
                _smtp.ProxyPasswd = sArr(5)
            End If
        End If
        ' sArr was overwritten by the proxy fields, so the settings are split again before the
        ' login and server fields are read.
        sArr = Split(smtpSettings, vbTab)
        If sArr(3) = "Y" Then
            _smtp.SMTPUser = sArr(4)
            _smtp.SMTPPasswd = sArr(5)
        End If
        ' A failed Connect leaves isOK False. Only a connection that also passes TestLogon counts
        ' as working.
        If Not _smtp.Connect(sArr(0).Trim, sArr(1)) Then
        ElseIf _smtp.TestLogon() Then
            isOK = True
        End If
        _smtp.Disconnect()
        _smtp = Nothing
        Return isOK
    End Function
    ' Description : Check the input file if validate for the application
    ' Parameters  : fileName - file to check
    ' Return      : [Empty]/Error message if error found
    Public Function FileChecker(ByVal fileName As String) As String
        ' Checks run in a fixed order, and the first failure is returned with the file's full path
        ' in front; an empty string means the file passed. Only the extension, compared in lower
        ' case, picks the format, so ".XML" is read as XML.
        Dim FI As New FileInfo(fileName), _
            errMsg As String = String.Empty, _
            errSche As String = String.Empty
        If Not FI.Exists Then
            errMsg = "File " & FI.FullName & vbNewLine & " does not exist."
        Else
            Select Case FI.Extension.ToLower
                Case ".xml"
                    ' Define xml object
                    Dim xd As New System.Xml.XmlDocument
                    ' With no resolver, DTDs and other external resources named in the file are
                    ' not fetched during loading.
                    xd.XmlResolver = Nothing
                    ' Load file
                    Try
                        xd.Load(FI.FullName)
                    Catch ex As Exception
                        errMsg = FI.FullName & vbNewLine & ex.Message
                        Return errMsg
                    End Try
                    ' Read XML_DIZ_INFO node
                    Dim xn As XmlElement = xd("XML_DIZ_INFO")
                    If xn Is Nothing Then
                        errMsg = FI.FullName & vbNewLine & "No root node <XML_DIZ_INFO> found."
                        Return errMsg
                    End If
                    ' Read AMSFE_Email_Definition node
                    Dim xe As XmlElement = xn("AMSFE_Email_Definition")
                    If xe Is Nothing Then
                        errMsg = FI.FullName & vbNewLine & "No email definition node <AMSFE_Email_Definition> found."
                        Return errMsg
                    End If
                    ' Read Subject node
                    Dim xsub As XmlElement = xe("Subject")
                    If xsub Is Nothing Then
                        errMsg = FI.FullName & vbNewLine & "No [Subject] node found."
                        Return errMsg
                    End If
                    ' Subject must exist and hold non-whitespace text. Child elements are looked
                    ' up by exact, case-sensitive name.
                    If xsub.InnerText.Trim.Length < 1 Then
                        errMsg = FI.FullName & vbNewLine & "No [Subject] data found."
                        Return errMsg
                    End If
                    ' Read Schedule node
                    xsub = xe("Schedule")
                    If xsub Is Nothing Then
                        errMsg = FI.FullName & vbNewLine & "No [Schedule] node found."
                        Return errMsg
                    End If
                    ' The trimmed schedule text is checked, and like every other error here,
                    ' ScheduleChecker's message gets the path in front.
                    errSche = ScheduleChecker(xsub.InnerText.Trim)
                    If errSche.Length > 0 Then
                        errMsg = FI.FullName & vbNewLine & errSche
                        Return errMsg
                    End If
                    ' Read To/CC/BCC nodes
                    Dim _to As String = String.Empty, _
                        _cc As String = String.Empty, _
                        _bcc As String = String.Empty
                    xsub = xe("To")
                    If xsub IsNot Nothing Then
                        _to = xsub.InnerText.Trim
                    End If
                    xsub = xe("CC")
                    If xsub IsNot Nothing Then
                        _cc = xsub.InnerText.Trim
                    End If
                    xsub = xe("BCC")
                    If xsub IsNot Nothing Then
                        _bcc = xsub.InnerText.Trim
                    End If
                    ' A missing To, CC or BCC element counts as an empty string, and
                    ' RecipsStringChecker needs at least one of the three to yield a recipient.
                    errMsg = RecipsStringChecker(_to, _cc, _bcc)
                    If errMsg.Length > 0 Then
                        errMsg = FI.FullName & vbNewLine & errMsg
                        Return errMsg
                    End If
                Case ".ini", ".txt", ".cfg"
                    ' Text-style files must have a non-blank Subject key in this section; the same
                    ' section supplies Schedule, To, CC and BCC below.
                    If ReadIni(FI.FullName, "AMSFE_Email_File", "Subject").Trim.Length < 1 Then
                        errMsg = FI.FullName & vbNewLine & "No [Subject] data found."
                        Return errMsg
                    End If
                    ' The Schedule value is passed untrimmed, which is harmless because
                    ' ScheduleChecker trims it first.
                    errSche = ScheduleChecker(ReadIni(FI.FullName, "AMSFE_Email_File", "Schedule"))
                    If errSche.Length > 0 Then
                        errMsg = FI.FullName & vbNewLine & errSche
                        Return errMsg
                    End If
                    errMsg = RecipsStringChecker(ReadIni(FI.FullName, "AMSFE_Email_File", "To").Trim, _
                                                 ReadIni(FI.FullName, "AMSFE_Email_File", "CC").Trim, _
                                                 ReadIni(FI.FullName, "AMSFE_Email_File", "BCC").Trim)
                    If errMsg.Length > 0 Then
                        errMsg = FI.FullName & vbNewLine & errMsg
                        Return errMsg
                    End If
                Case Else
                    ' Any other extension is refused, and so is an existing file that has no
                    ' extension.
                    errMsg = "Invalid file - '" & FI.FullName & "', AMSFE only supports xml, txt, ini and cfg files."
            End Select
        End If
        Return errMsg
    End Function
    ' Description : Check the recipients file
    ' Parameters  : fileName - the recipients file
    '               recips - the recipients to return
    ' Return      : The error msg
    Private Function RecipsFileChecker(ByVal fileName As String, Optional ByRef recips As String = "") As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim errMsg As String = String.Empty
        ' A missing file yields a message rather than an exception, and recips is then left
        ' unchanged.
        If Not FileExists(fileName) Then
            errMsg = "File " & fileName & vbNewLine & " does not exist."
        Else
            Dim sr As New StreamReader(fileName, Encoding.Default), _
                lineIdx As Int32, _
                lineRead As String = String.Empty
            ' Lines are decoded with Encoding.Default, the system's ANSI code page, so names saved
            ' in another encoding may read wrongly.
            Do While Not sr.EndOfStream
                ' lineIdx counts every line, blank ones included, so the number in a message
                ' matches the line a text editor shows.
                lineIdx += 1
                lineRead = sr.ReadLine
                If lineRead.Trim.Length >= 1 Then
                    ' A line without "|" must be a bare address. A line with "|" must split into
                    ' exactly two parts, name then address: "Alpha|ADDR" passes the format check,
                    ' while "Alpha|ADDR|x" gives three parts and is rejected.
                    If lineRead.IndexOf("|") < 0 Then
                        If Not CheckEmailAddress(lineRead) Then
                            errMsg = fileName & ", line " & lineIdx & ":" & vbNewLine & "'" & lineRead & "' is an invalid email address."
                            Exit Do
                        End If
                    Else
                        Dim oneRecp() As String = lineRead.Split("|")
                        If oneRecp.Length <> 2 Then
                            errMsg = fileName & ", line " & lineIdx & ":" & vbNewLine & "'" & lineRead & "' must be formatted as 'Name|Address'."
                            Exit Do
                        End If
                        ' Only the address part is validated, and it is not trimmed, so spaces
                        ' around "|" reach CheckEmailAddress as they are.
                        If Not CheckEmailAddress(oneRecp(1)) Then
                            errMsg = fileName & ", line " & lineIdx & ":" & vbNewLine & "'" & oneRecp(1) & "' is an invalid email address."
                            Exit Do
                        End If
                    End If
                    ' Each accepted line is appended with a trailing comma to the ByRef recips, so
                    ' a caller passing the same variable for several files builds one combined
                    ' list. On an error, the lines before the bad one stay appended.
                    recips &= lineRead & ","
                End If
            Loop
            sr.Close()
        End If
        Return errMsg
    End Function
    ' Description : Get recipients from file
    ' Parameters  : fileName - the recipient file
    ' Return      : MailAddressCollection
    Public Function GetRecipientsFromFile(ByVal fileName As String) As MailAddressCollection
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim mac As New MailAddressCollection
        ' Unlike RecipsFileChecker, this reader drops bad lines silently, so a missing file, or
        ' one with no valid line, yields an empty collection.
        If FileExists(fileName) Then
            Dim sr As New StreamReader(fileName, Encoding.Default), _
                lineRead As String = String.Empty
            Do While Not sr.EndOfStream
                ' Each line is trimmed, and both parts are trimmed again before use, so " Alpha |
                ' ADDR " gives address "ADDR" with display name "Alpha".
                lineRead = sr.ReadLine.Trim()
                If lineRead.Length >= 1 Then
                    If lineRead.IndexOf("|") < 0 Then
                        If CheckEmailAddress(lineRead) Then
                            mac.Add(New MailAddress(lineRead))
                        End If
                    Else
                        Dim oneRecp() As String = lineRead.Split("|")
                        If oneRecp.Length <> 2 Then
                            Continue Do
                        End If
                        If CheckEmailAddress(oneRecp(1).Trim) Then
                            ' MailAddress takes the address first and the display name second.
                            mac.Add(New MailAddress(oneRecp(1).Trim, oneRecp(0).Trim))
                        End If
                    End If
                End If
            Loop
            sr.Close()
        End If
        Return mac
    End Function
    ' Description : Check the schedule
    ' Parameters  : sche - the schedule to check
    ' Return      : [Empty]/Error message if error found
    Private Function ScheduleChecker(ByVal sche As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim errSche As String = String.Empty
        ' Trimming, collapsing "||" and stripping one leading and one trailing "|" allow loose
        ' separators: "|Daily 08:00||Weekly 1 09:00|" ends as "Daily 08:00|Weekly 1 09:00".
        sche = sche.Trim
        sche = sche.Replace("||", "|")
        If Left(sche, 1) = "|" Then
            sche = sche.Substring(1)
        End If
        If Right(sche, 1) = "|" Then
            sche = sche.Substring(0, sche.Length - 1)
        End If
        ' A schedule left empty after cleanup is an error of its own.
        If sche.Length < 1 Then
            errSche = "No [Schedule] data found."
        Else
            Dim sArr() As String = sche.Split(New Char() {"|"}), _
                oneTime As String = String.Empty, _
                oneRun As String = String.Empty, _
                num As Int32 = 0
            ' Each "|" entry is checked in turn. The first bad one ends the loop, and the message
            ' quotes it in its cleaned form.
            For Each oneSche In sArr
                ' An entry may carry a repeat part after "*", as in "Daily 08:00*30 2"; any text
                ' after a second "*" is ignored.
                If oneSche.IndexOf("*") > -1 Then
                    oneTime = oneSche.Split(New Char() {"*"})(0).Trim
                    oneRun = oneSche.Split(New Char() {"*"})(1).Trim
                Else
                    oneTime = oneSche
                    oneRun = ""
                End If
                ' An entry with no space, or with its first space at position 0, is rejected,
                ' because every kind needs a keyword followed by a space.
                If oneTime.IndexOf(" ") < 1 Then
                    GoTo BadSche
                End If
                Dim oneArr() As String = oneTime.Split(New Char() {" "})
                Select Case oneArr(0)
                    Case "Yearly"
                        ' "Yearly " is seven characters. The month-day and time after it are
                        ' prefixed with "2012-" and followed by ":00" before IsDate checks them,
                        ' and because 2012 is a leap year a February 29 entry passes.
                        If Not IsDate("2012-" & oneTime.Substring(7) & ":00") Then
                            GoTo BadSche
                        End If
                    ' Monthly has two forms. Three words give a day from 1 to 31, or "LastDay",
                    ' plus a time, as in "Monthly 15 09:00". Four words give an ordinal, a weekday
                    ' from 0 to 6 and a time, as in "Monthly Second 1 09:00".
                    Case "Monthly"
                        If oneArr.Length < 3 Or oneArr.Length > 4 Then
                            GoTo BadSche
                        End If
                        If oneArr.Length = 3 Then
                            If IsNumeric(oneArr(1)) Then
                                num = CType(oneArr(1), Integer)
                                If num < 1 Or num > 31 Then
                                    GoTo BadSche
                                End If
                                If Not IsDate(oneArr(2) & ":00") Then
                                    GoTo BadSche
                                End If
                            ElseIf oneArr(1) = "LastDay" Then
                                If Not IsDate(oneArr(2) & ":00") Then
                                    GoTo BadSche
                                End If
                            Else
                                GoTo BadSche
                            End If
                        Else
                            ' The ordinal must be one of the six words listed.
                            If Not InStrings(oneArr(1), New String() {"First", "Second", "Third", "Fourth", "Fifth", "Last"}) Then
                                GoTo BadSche
                            End If
                            If Not IsNumeric(oneArr(2)) Then GoTo BadSche
                            num = oneArr(2)
                            ' The weekday goes through implicit conversion to Int32, so a numeric
                            ' non-integer such as "2.6" becomes 3 and passes instead of being
                            ' refused.
                            If num < 0 Or num > 6 Then
                                GoTo BadSche
                            End If
                            If Not IsDate(oneArr(3) & ":00") Then
                                GoTo BadSche
                            End If
                        End If
                    ' Weekly needs exactly three words, a weekday from 0 to 6 and a time, as in
                    ' "Weekly 1 09:00".
                    Case "Weekly"
                        If oneArr.Length <> 3 Then
                            GoTo BadSche
                        End If
                        If Not IsNumeric(oneArr(1)) Then GoTo BadSche
                        num = oneArr(1)
                        If num < 0 Or num > 6 Then
                            GoTo BadSche
                        End If
                        If Not IsDate(oneArr(2) & ":00") Then
                            GoTo BadSche
                        End If
                    Case "Specific"
                        ' "Specific " is nine characters. What follows must form a full date and
                        ' time once ":00" is appended, so it has to include the date.
                        If Not IsDate(oneTime.Substring(9) & ":00") Then
                            GoTo BadSche
                        End If
                    Case "Daily"
                        ' "Daily " is six characters. The rest must be a time such as "08:00",
                        ' which ":00" turns into "08:00:00".
                        If Not IsDate(oneTime.Substring(6) & ":00") Then
                            GoTo BadSche
                        End If
                    Case Else
                        GoTo BadSche
                End Select
                ' The repeat part needs two numbers separated by a space, the first from 10 to 120
                ' and the second from 1 to 3. "30 2" passes, while "5 2" and "30 4" fail.
                If oneRun.Length > 0 Then
                    If oneRun.IndexOf(" ") < 1 Then
                        GoTo BadSche
                    Else
                        If Not IsNumeric(oneRun.Split(" ")(0)) Then
                            GoTo BadSche
                        End If
                        If Not IsNumeric(oneRun.Split(" ")(1)) Then
                            GoTo BadSche
                        End If
                        num = oneRun.Split(" ")(0)
                        If num > 120 Or num < 10 Then
                            GoTo BadSche
                        End If
                        num = oneRun.Split(" ")(1)
                        If num > 3 Or num < 1 Then
                            GoTo BadSche
                        End If
                    End If
                End If
                ' Continue For skips the label, so only entries that jumped to BadSche set
                ' errSche.
                Continue For
BadSche:
                errSche = "Invalid schedule - '" & oneSche & "'."
                Exit For
            Next
        End If
        Return errSche
    End Function
    ' Description : Check the recipient strings of to, cc, bcc definition
    ' Parameters  : toRs - recipients of to
    '               ccRs - recipients of cc
    '               bccRs - recipients of bcc
    ' Return      : [Empty]/Error message if error found
    Private Function RecipsStringChecker(ByVal toRs As String, ByVal ccRs As String, ByVal bccRs As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim errMsg As String = String.Empty, _
            errRecps As String = String.Empty, _
            recipsFileExist As Boolean = False, _
            newRecips As String = String.Empty
        ' A To, CC or BCC value that names an existing file is validated as a recipients file and
        ' then cleared, so only inline recipients reach the comma check below. The whole value is
        ' tested as one path, so a value mixing addresses and a path is checked as addresses.
        If toRs.Length > 0 Then
            If FileExists(toRs) Then
                ' errRecps is shared by all three calls and grows with every accepted line. Here
                ' it only tells whether any file supplied a recipient.
                errMsg = RecipsFileChecker(toRs, errRecps)
                If errMsg.Length > 0 Then
                    newRecips = errMsg
                    Return newRecips
                End If
                If errRecps.Length > 0 Then
                    recipsFileExist = True
                End If
                toRs = ""
            End If
        End If
        If ccRs.Length > 0 Then
            If FileExists(ccRs) Then
                errMsg = RecipsFileChecker(ccRs, errRecps)
                If errMsg.Length > 0 Then
                    newRecips = errMsg
                    Return newRecips
                End If
                If errRecps.Length > 0 Then
                    recipsFileExist = True
                End If
                ccRs = ""
            End If
        End If
        If bccRs.Length > 0 Then
            If FileExists(bccRs) Then
                errMsg = RecipsFileChecker(bccRs, errRecps)
                If errMsg.Length > 0 Then
                    newRecips = errMsg
                    Return newRecips
                End If
                If errRecps.Length > 0 Then
                    recipsFileExist = True
                End If
                bccRs = ""
            End If
        End If
        ' Inline values are joined and stray commas trimmed. To "ADDR1", a file path in CC and an
        ' empty BCC give "ADDR1,,", then "ADDR1," and finally "ADDR1". Any empty entries still
        ' left are skipped in the loop.
        errMsg = (toRs & "," & ccRs & "," & bccRs).Trim
        errMsg = errMsg.Replace(",,", ",")
        If Left(errMsg, 1) = "," Then
            errMsg = errMsg.Substring(1)
        End If
        If Right(errMsg, 1) = "," Then
            errMsg = errMsg.Substring(0, errMsg.Length - 1)
        End If
        Dim recips() As String = errMsg.Split(New Char() {","})
        ' The error needs both no inline text and no file recipients, so an existing but empty
        ' recipients file with no inline text still gives the "no data" message.
        If errMsg.Length < 1 And Not recipsFileExist Then
            newRecips = "No [To/CC/BCC] data found."
        Else
            For Each oneRecp In recips
                If oneRecp.Length < 1 Then
                    Continue For
                End If
                If oneRecp.IndexOf("|") < 0 Then
                    If Not CheckEmailAddress(oneRecp) Then
                        ' The message also mentions a missing file, because a bare entry that
                        ' fails the address check may be a mistyped path that the file test above
                        ' did not match.
                        newRecips = "'" & oneRecp & "' is an invalid email address or recipients file does not exist."
                        Exit For
                    End If
                Else
                    Dim oneAddr() As String = oneRecp.Split("|")
                    If oneAddr.Length <> 2 Then
                        newRecips = "'" & oneRecp & "' must be formatted as 'Name|Address'."
                        Exit For
                    End If
                    If Not CheckEmailAddress(oneAddr(1)) Then
                        newRecips = "'" & oneAddr(1) & "' is an invalid email address."
                        Exit For
                    End If
                End If
            Next
        End If
        Return newRecips
    End Function
    ' Description : Get recipients from a comma-separated string
    Public Function GetRecipientsFromString(ByVal s As String) As MailAddressCollection
        ' Works leniently, for sending: entries are trimmed, and invalid or wrongly shaped ones
        ' are dropped silently. "Alpha|ADDR, ADDR2" yields two addresses, the first with display
        ' name "Alpha". File paths are not expanded here.
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim mac As New MailAddressCollection, _
            recps() As String = s.Split(",")
        For Each oneRecp In recps
            oneRecp = oneRecp.Trim
            If oneRecp.Length < 1 Then
                Continue For
            End If
            If oneRecp.IndexOf("|") < 0 Then
                If CheckEmailAddress(oneRecp) Then
                    mac.Add(New MailAddress(oneRecp))
                End If
            Else
                Dim oneAddr() As String = oneRecp.Split("|")
                If oneAddr.Length <> 2 Then
                    Continue For
                End If
                If CheckEmailAddress(oneAddr(1).Trim) Then
                    mac.Add(New MailAddress(oneAddr(1).Trim, oneAddr(0).Trim))
                End If
            End If
        Next
        Return mac
    End Function
    ' Description : Show wait prompt
    ' Parameters  : prompt - prompt to show up
    Sub WaitPrompt(ByVal prompt As String)
        ' Disables the whole Main form and shows the wait cursor. Nothing in this sub turns either
        ' back, so the caller has to restore Main afterwards.
        If Not startPath Like "*Debug" Then On Error Resume Next
        With Main
            Cursor.Current = Cursors.WaitCursor
            .Enabled = False
            .lProgress.Visible = True
            .lProgress.Text = prompt
            ' The label is centred in the client area. Each half comes out as a Double and is
            ' converted to Integer for Point, so odd sizes round.
            .lProgress.Location = New Point((.ClientSize.Width - .lProgress.Width) / 2, (.ClientSize.Height - .lProgress.Height) / 2)
            Main.lProgress.BringToFront()
            ' Refresh paints at once, so the label shows even if the caller then blocks the UI
            ' thread with long work.
            .Refresh()
        End With
    End Sub
    ' Description : Select one proxy job
    ' Notes       : This function ignore the lastest proxy job was failed
    '               because that function only be called after connecting failed
    '               or the first sending retrieve.
    Public Function SelectProxy() As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim retProxy As String = String.Empty
        ' With no stored proxies the result is empty, which callers get as "no proxy".
        If ss.Count("proxies") < 1 Then
            retProxy = ""
        ElseIf TestProxy(defProxy) Then
            retProxy = defProxy
        Else
            Dim proxySql As String = String.Empty
            ' Columns are joined with x'09', a tab, so each row is one string in the six-field
            ' layout that TestProxy splits on vbTab. Comparing the alias col with defProxy leaves
            ' out the default, which has just been tested.
            proxySql = "SELECT " & _
                            "server || x'09' || " & _
                            "port || x'09' || " & _
                            "protocol || x'09' || " & _
                            "auth || x'09' || " & _
                            "user || x'09' || " & _
                            "IFNULL(passwd, '') AS col" & _
                       " FROM proxies" & _
                       " WHERE col <> '" & defProxy.Replace("'", "''") & "'"
            ' Err is cleared so the check below sees only a failure of this query.
            Err.Clear()
            Dim sdr As SQLite.SQLiteDataReader = ss.RetrieveSet(proxySql)
            ' A failed query stops here, as its missing reader would be read for ever.
            If Err.Number <> 0 Then Return retProxy
            With sdr
                If .HasRows Then
                    Do While .Read
                        ' Proxies are tested one at a time in the order the query returns them.
                        ' The first that connects is returned, with the reader closed before
                        ' returning.
                        If TestProxy(.GetValue(0).ToString) Then
                            retProxy = .GetValue(0).ToString
                            .Close()
                            Return retProxy
                        End If
                    Loop
                End If
                ' Reaching here means no other proxy connected, so the empty string is returned.
                .Close()
            End With
        End If
        Return retProxy
    End Function
    ' Description : Select one smtp job
    ' Notes       : This function ignore the lastest smtp job was failed
    '               because that function only be called after connecting failed
    '               or the first sending retrieve.
    Public Function SelectSMTP(Optional ByVal proxy As String = "") As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim smtpSql As String = _
            "SELECT " & _
            "server || x'09' || " & _
            "port || x'09' || " & _
            "protocol || x'09' || " & _
            "auth || x'09' || " & _
            "IFNULL(user, '') || x'09' || " & _
            "IFNULL(passwd, '') || x'09' || " & _
            "IFNULL(dname, '') || x'09' || " & _
            "email || x'09' || " & _
            "IFNULL(receiptname, '') || x'09' || " & _
            "IFNULL(receiptemail, '') || x'09' || " & _
            "IFNULL(sendername, '') || x'09' || " & _
            "IFNULL(senderemail, '') || x'09' || " & _
            "IFNULL(replyname, '') || x'09' || " & _
            "IFNULL(replyemail, '') " & _
            "FROM smtps"
        Dim retSMTP As String = String.Empty
        ' With no stored account the result is empty.
        If ss.Count("smtps") < 1 Then
            retSMTP = ""
        Else
            ' The default account is fetched by exact, case-sensitive address match. Unless the
            ' reply is a 14-field string, TestSMTP fails it and the remaining accounts are tried.
            Dim sRet As String = ss.Retrieve1V(smtpSql & " WHERE email = '" & defSMTP.Replace("'", "''") & "'")

            ' Every candidate is tested through the same proxy argument, so a proxy chosen by
            ' SelectProxy applies to all of them.
            If TestSMTP(sRet, proxy) Then
                retSMTP = sRet
            Else
                Err.Clear()
                Dim sdr As SQLite.SQLiteDataReader = ss.RetrieveSet(smtpSql & " WHERE email <> '" & defSMTP.Replace("'", "''") & "'")
                ' A failed query stops here, as its missing reader would be read for ever.
                If Err.Number <> 0 Then Return retSMTP
                With sdr
                    If .HasRows Then
                        Do While .Read
                            ' Accounts are tried in query order, and the first that connects and
                            ' passes the logon test wins. Each test opens and closes its own
                            ' connection.
                            If TestSMTP(.GetValue(0).ToString, proxy) Then
                                retSMTP = .GetValue(0).ToString
                                .Close()
                                Return retSMTP
                            End If
                        Loop
                    End If
                    .Close()
                End With
            End If
        End If
        Return retSMTP
    End Function
    ' Description : Connect to one smtp server
    Public Function ConnectSMTP(ByRef smtpObj As TSSIFL.Net.Mail.SMTP, ByVal smtpSettings As String, Optional ByVal proxy As String = "") As Boolean
        ' Handles the fields the same way as TestSMTP but configures the caller's object and
        ' leaves it connected on success, so the caller owns the open connection and must
        ' disconnect it.
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim sArr() As String, _
            isOK As Boolean = False
        sArr = Split(smtpSettings, vbTab)
        If sArr.Length <> 14 Then
            Return False
        End If
        Select Case sArr(2)
            Case "N"
                smtpObj.Protocol = None
            Case "S"
                smtpObj.Protocol = SSL
            Case "T"
                smtpObj.Protocol = TLS
        End Select
        If proxy.Length > 0 Then
            sArr = Split(proxy, vbTab)
            ' A malformed proxy string returns False before any connection is attempted.
            If sArr.Length <> 6 Then Return isOK
            smtpObj.ProxyHost = sArr(0).Trim
            smtpObj.ProxyPort = sArr(1)
            smtpObj.ProxyProtocol = IIf(sArr(2) = "s5", Starksoft.Net.Proxy.ProxyType.Socks5, Starksoft.Net.Proxy.ProxyType.Http)
            If sArr(3) = "Y" Then
                smtpObj.ProxyUser = sArr(4)
                smtpObj.ProxyPasswd = sArr(5)
            End If
        End If
        ' The settings are split again because sArr now holds the proxy fields.
        sArr = Split(smtpSettings, vbTab)
        If sArr(3) = "Y" Then
            smtpObj.SMTPUser = sArr(4)
            smtpObj.SMTPPasswd = sArr(5)
        End If
        If smtpObj.Connect(sArr(0).Trim, sArr(1)) Then
            isOK = True
        Else
            ' A failed Connect is followed by Disconnect, so the object is left closed for the
            ' next attempt.
            smtpObj.Disconnect()
        End If
        Return isOK
    End Function
    ' Description : Replace macros as its value
    Public Sub MacrosReplace(ByRef tmm As TSSIFL.Net.Mail.TMailMessage)
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim firstName As String = String.Empty, _
            lastName As String = String.Empty, _
            displayName As String = String.Empty, _
            _Email As String = String.Empty, _
            toEmail As MailAddress = Nothing

        With tmm
            ' Find out if user set one recipient
            If .To.Count = 1 Then
                toEmail = .To(0)
            Else
                If .To.Count < 1 Then
                    If .CC.Count = 1 Then
                        toEmail = .CC(0)
                    Else
                        If .CC.Count < 1 Then
                            If .Bcc.Count = 1 Then
                                toEmail = .Bcc(0)
                            End If
                        End If
                    End If
                End If
            End If

            ' Check up if only one recipient set
            If toEmail IsNot Nothing Then
                ' A blank display name falls back to MailAddress.User, the part of the address
                ' before "@".
                If toEmail.DisplayName.Trim.Length < 1 Then
                    displayName = toEmail.User
                Else
                    displayName = toEmail.DisplayName
                End If
                _Email = toEmail.Address
                ' "Alpha Beta Gamma" gives first name "Alpha" and last name "Gamma". A one-word
                ' name fills both with the same word.
                firstName = displayName.Split(" ")(0)
                lastName = displayName.Split(" ")(displayName.Split(" ").Length - 1)
            End If

            ' Remove line breaks from HTML body
            If .IsBodyHtml Then
                ' Only HTML bodies lose their CR-LF pairs, and plain-text bodies keep them. Lone
                ' LF characters are not removed.
                .Body = .Body.Replace(vbNewLine, "")
            End If

            If toEmail IsNot Nothing Then
                .Body = .Body.Replace("{First Name of Recipient}", firstName)
                .Subject = .Subject.Replace("{First Name of Recipient}", firstName)

                .Body = .Body.Replace("{Last Name of Recipient}", lastName)
                .Subject = .Subject.Replace("{Last Name of Recipient}", lastName)

                .Body = .Body.Replace("{Full Name of Recipient}", displayName)
                .Subject = .Subject.Replace("{Full Name of Recipient}", displayName)

                .Body = .Body.Replace("{Email Address of Recipient}", _Email)
                .Subject = .Subject.Replace("{Email Address of Recipient}", _Email)
            End If

            ' The date and time placeholders use the standard patterns D, d, T and t, so the text
            ' follows the current culture. Now is read afresh for each replacement.
            .Body = .Body.Replace("{Long Date}", Format(Now, "D"))
            .Subject = .Subject.Replace("{Long Date}", Format(Now, "D"))

            .Body = .Body.Replace("{Short Date}", Format(Now, "d"))
            .Subject = .Subject.Replace("{Short Date}", Format(Now, "d"))

            .Body = .Body.Replace("{Long Time}", Format(Now, "T"))
            .Subject = .Subject.Replace("{Long Time}", Format(Now, "T"))

            .Body = .Body.Replace("{Short Time}", Format(Now, "t"))
            .Subject = .Subject.Replace("{Short Time}", Format(Now, "t"))

            .Body = .Body.Replace("{Long Date Time}", Format(Now, "D") & " " & Format(Now, "T"))
            .Subject = .Subject.Replace("{Long Date Time}", Format(Now, "D") & " " & Format(Now, "T"))

            .Body = .Body.Replace("{Short Date Time}", Format(Now, "d") & " " & Format(Now, "t"))
            .Subject = .Subject.Replace("{Short Date Time}", Format(Now, "d") & " " & Format(Now, "t"))

            ' Replace normal macros
            Err.Clear()
            ' Only user macros (preset = 'N') are read, and this happens after the built-in
            ' placeholders are replaced. A macro whose text contains a placeholder such as {Long
            ' Date} is therefore inserted as it is and not expanded.
            Dim sdr As SQLite.SQLiteDataReader = ss.RetrieveSet("SELECT name, text, category, preset FROM macros WHERE preset = 'N'")
            ' A failed query stops here, as its missing reader would be read for ever.
            If Err.Number <> 0 Then Exit Sub
            If sdr.HasRows Then
                Do While sdr.Read
                    ' Each macro name is wrapped in braces and replaced in both body and subject.
                    ' String.Replace matches ordinally, so the name must match its placeholder in
                    ' exact case.
                    .Body = .Body.Replace("{" & sdr.GetValue(0).ToString & "}", sdr.GetValue(1).ToString)
                    .Subject = .Subject.Replace("{" & sdr.GetValue(0).ToString & "}", sdr.GetValue(1).ToString)
                Loop
            End If
            sdr.Close()
        End With
    End Sub
    ' Description : Delete all files and subfolders
    ' Parameters  : folders - split with "|", such as "C:\Temp|D:\backup"
    Public Sub EmptyFolders(ByVal folders As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Each existing path in the "|"-separated list is deleted with all its contents and then
        ' recreated empty. Paths that do not exist are skipped, not created.
        Dim fArr() As String = folders.Split("|")
        For Each oneF As String In fArr
            If DirectoryExists(oneF) Then
                ' Under error resumption a failed delete still goes on to CreateDirectory, so a
                ' locked folder may be left partly emptied.
                DeleteDirectory(oneF, FileIO.DeleteDirectoryOption.DeleteAllContents)
                CreateDirectory(oneF)
            End If
        Next
    End Sub
    Public Function GetLicenseText(ByVal licenseType As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim text As String = String.Empty
        Select Case licenseType
            ' Maps a one-letter license code to its title. Any other code, empty included, reads
            ' as the free license.
            Case "F"
                text = "Free License"
            Case "P"
                text = "Personal License"
            Case "H"
                text = "Home License"
            Case "E"
                text = "Enterprise License"
            Case Else
                text = "Free License"
        End Select

        Return text
    End Function
    Public Function GetLicenseOffer(ByVal licenseType As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim text As String = String.Empty
        Select Case licenseType
            ' Uses the same codes as GetLicenseText. The text gives each tier's monthly limit, and
            ' an unknown code gets the free tier's text.
            Case "F"
                text = "Offers up to 50 emails to send monthly."
            Case "P"
                text = "Offers up to 300 emails to send monthly."
            Case "H"
                text = "Offers up to 900 emails to send monthly."
            Case "E"
                text = "Offers unlimited emails to send monthly."
            Case Else
                text = "Offers up to 50 emails to send monthly."
        End Select

        Return text
    End Function

    Public Sub VersionControl()
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' The check runs only when a license code is present and canUpgrade is False.
        If licenseType.Length > 0 Then
            ' Only version upgrading
            If Not canUpgrade Then
                ' Expired
                If CDec("2.0") > CDec(maxVer) Then
                    Dim _MSG_BUY As String = "Your upgrade service is expired, AMSFE will exit soon, do you want to purchase the upgrade service now?" & vbNewLine & "Please click <Yes> to buy, click <No> to download your maximal version."
                    ' The flag sum vbAbortRetryIgnore plus vbOKCancel equals vbYesNoCancel, which
                    ' is how the Yes and No cases can occur. Cancel opens nothing, and in every
                    ' case the program closes afterwards.
                    Select Case MsgBox(_MSG_BUY, vbQuestion + vbAbortRetryIgnore + vbOKCancel + vbMsgBoxSetForeground)
                        Case MsgBoxResult.Yes
                            OpenRes(My.Settings.u_order)
                        Case MsgBoxResult.No
                            OpenRes(My.Settings.u_max_ver & maxVer & ".zip")
                    End Select
                    ' Only the first process whose lower-cased name matches is killed before this
                    ' program exits.
                    For Each P As Process In Process.GetProcesses()
                        If P.ProcessName.ToLower() = "amsfewrapper" Then
                            P.Kill()

                            Exit For
                        End If
                    Next
                    ' Application.Exit closes the forms, and End then stops the program outright.
                    Application.Exit()
                    End
                End If
            End If
        End If
    End Sub
    Public Sub CheckConnection()
        ' A reply of exactly ten characters counts as a working connection. Any other length, or
        ' an exception, shows _NET_ERROR, and the program carries on either way.
        Dim WClient As New WebClient
        Try
            If WClient.DownloadString(My.Settings.u_getdate).Length <> 10 Then
                MsgBox(_NET_ERROR, vbCritical + vbMsgBoxSetForeground + vbQuestion)
            End If
        Catch ex As Exception
            MsgBox(_NET_ERROR, vbCritical + vbMsgBoxSetForeground + vbQuestion)
        End Try
    End Sub
    Public Sub UpdateSpent()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Enterprise usage is not counted. For other licenses, My.Settings.offers holds
        ' comma-separated records of a yyyyMM key, "|" and a count. When the current key is
        ' absent, ",key|1" is appended; otherwise the records are rebuilt below.
        If licenseType = "E" Then Exit Sub ' Enterprise is unlimited
        ' Check up if this month been record
        If Not My.Settings.offers.Contains(Format(Now, "yyyyMM") & "|") Then
            ' Add new month record
            My.Settings.offers &= "," & Format(Now, "yyyyMM") & "|1"
        Else
            ' Month record exists, add up
            Dim mrdArr() As String = My.Settings.offers.Split(","), _
                mrd() As String, _
                newMrds As String = String.Empty
            For Each onemrd In mrdArr
                mrd = onemrd.Split("|")
                If mrd(0) = Format(Now, "yyyyMM") Then
                    ' CInt reads the stored count, so "key|4" is rewritten as "key|5". Records for
                    ' other months are copied unchanged.
                    newMrds &= Format(Now, "yyyyMM") & "|" & CInt(mrd(1)) + 1 & ","
                Else
                    newMrds &= onemrd & ","
                End If
            Next
            ' Only the final trailing comma is dropped. The empty first record left by the initial
            ' append is kept as an empty entry.
            If Right(newMrds, 1) = "," Then newMrds = Left(newMrds, newMrds.Length - 1)
            My.Settings.offers = newMrds
        End If
        ' Save persists the counter across restarts, and it runs on both branches.
        My.Settings.Save()
    End Sub
    Public Sub OpenRes(ByVal uri As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Quotes are removed from the resource and it is wrapped in one pair, so explorer receives
        ' it as a single argument and opens it with its default handler, such as a browser for web
        ' addresses.
        Shell("explorer " & Chr(34) & uri.Replace(Chr(34), "") & Chr(34), AppWinStyle.NormalFocus)
    End Sub
End Module
