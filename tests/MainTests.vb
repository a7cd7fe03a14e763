' The main window as the program shows it, under Xvfb.
Public Class MainTests
    Private Function Shown() As Main
        NewDb()
        Return ShownAgain()
    End Function

    ' The window shown again over the same database.
    Private Function ShownAgain() As Main
        Dim m As Main = My.MyProject.Forms.Main
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    <Fact>
    Public Sub LabelsAndStartLinksSwitchTabs()
        Dim m As Main = Shown()
        Try
            Assert.Equal(0, m.tc.SelectedIndex)
            Assert.Equal(Color.FromArgb(0, 51, 0), m.lStart.BackColor)
            Click(m.lMacros)
            Assert.Equal(3, m.tc.SelectedIndex)
            Assert.Equal(Color.FromArgb(0, 51, 0), m.lMacros.BackColor)
            Assert.Equal(Color.FromArgb(51, 166, 47), m.lStart.BackColor)
            Click(m.llSProxies)
            Assert.Equal(5, m.tc.SelectedIndex)
            Click(m.llSAdd)
            Assert.Equal(1, m.tc.SelectedIndex)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EmailFoldersAreAddedCheckedOpenedAndDeleted()
        Dim m As Main = Shown()
        Try
            Dim folder As String = NewFolder()
            WriteIni(folder, "good.ini", "Hi", "Subject=Good", "Schedule=Daily 08:00", "To=a@example.com")
            Dim bad As String = WriteIni(folder, "bad.ini", "Hi", "Subject=Bad", "Schedule=Hourly 08:00", "To=a@example.com")
            Click(m.lEmails)
            Dim report As String = m.AddEmailsFolder(folder)
            Assert.Contains(bad & vbNewLine & "Invalid schedule - 'Hourly 08:00'.", report)
            Assert.DoesNotContain("good.ini", report)
            Assert.Equal("", m.AddEmailsFolder(folder.ToUpper))
            Assert.Equal(folder, ss.Retrieve1V("SELECT folder FROM emails"))
            m.clb.SelectedIndex = 0
            Click(m.bEFOpen)
            Assert.Contains(folder, Explored())
            m.clb.SetItemChecked(0, True)
            Assert.Equal({"Are you sure you want to delete the checked folder(s)?"}, Answer("Yes", Sub() Click(m.bEFDel)))
            Assert.Equal(0, m.clb.Items.Count)
            Assert.Equal("0", ss.Retrieve1V("SELECT COUNT(*) FROM emails"))
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InterfacesLinkOpensTheDefinitions()
        Dim m As Main = Shown()
        Try
            Click(m.llInterfaces)
            Assert.Contains(My.MySettings.Default.u_interface, Explored())
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MacrosAreListedAddedCopiedAndDeleted()
        Dim m As Main = Shown()
        Try
            Click(m.lMacros)
            Assert.Equal(14, m.lvMacros.Items.Count)
            Assert.Equal(Color.Gray, m.lvMacros.Items(0).ForeColor)
            Assert.Equal("Recipient Information", m.lvMacros.Items(0).SubItems(2).Text)
            Assert.Equal("My Information", m.lvMacros.Items(13).SubItems(2).Text)
            ' A duplicate name is refused, then the macro is added.
            Dim refused As String = ""
            Dim texts As List(Of String) = Answer("OK", Sub() WhenShown(Of MacroEditor)(Sub(ed)
                                                                                         ed.tbName.Text = "My Full Name" : ed.tbText.Text = "x"
                                                                                         ed.bSC.PerformClick()
                                                                                         ed.tbName.Text = "Company" : ed.tbText.Text = "ACME Ltd"
                                                                                         ' A write the database refuses keeps the editor open and the list as it was.
                                                                                         ss.Modify("CREATE TRIGGER refuse BEFORE INSERT ON macros BEGIN SELECT RAISE(ABORT, 'busy'); END")
                                                                                         ed.bSC.PerformClick()
                                                                                         refused = ed.Visible & " " & m.lvMacros.Items.Count
                                                                                         ss.Modify("DROP TRIGGER refuse")
                                                                                         ed.bSC.PerformClick()
                                                                                     End Sub, Sub() Click(m.bMAdd)))
            Assert.Equal({"This macro already exists, please change it and try again."}, texts)
            Assert.Equal("True 14", refused)
            Assert.Equal("ACME Ltd", ss.Retrieve1V("SELECT text FROM macros WHERE name = 'Company' AND preset = 'N'"))
            Assert.Equal(15, m.lvMacros.Items.Count)
            m.lvMacros.Items(14).Selected = True
            Click(m.bMCopy)
            Assert.Equal("{Company}", Clipboard.GetText())
            ' A predefined macro is neither edited nor deleted.
            m.lvMacros.Items(0).Selected = True
            Assert.Equal({"Predefined macros cannot be edited."}, Answer("OK", Sub() Click(m.bMEdit)))
            Answer("Yes", Sub() Click(m.bMDel))
            Assert.Equal("0", ss.Retrieve1V("SELECT COUNT(*) FROM macros WHERE name = 'Company'"))
            Assert.Equal("1", ss.Retrieve1V("SELECT COUNT(*) FROM macros WHERE name = 'First Name of Recipient'"))
            Assert.Equal(14, m.lvMacros.Items.Count)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SmtpAccountsAreAddedTestedMadeDefaultAndDeleted()
        Dim m As Main = Shown()
        Try
            Click(m.lSMTPs)
            ' The Normal Account editor asks for a user while authentication is on.
            Dim texts As List(Of String) = Answer("OK", Sub() WhenShown(Of SMTPEditor)(Sub(ed)
                                                                                        ed.tbServer.Text = "127.0.0.1" : ed.tbPort.Text = "2525"
                                                                                        ed.bSC.PerformClick()
                                                                                        ed.cbAuth.Checked = False
                                                                                        ed.tbEmail.Text = "sam@example.com" : ed.tbDisp.Text = "Sam Sender"
                                                                                        ed.bSC.PerformClick()
                                                                                    End Sub, Sub() GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.cmsSA, {New ToolStripItemClickedEventArgs(m.tsmiN)})))
            Assert.Equal({"[User] must be filled."}, texts)
            Assert.Equal("sam@example.com", defSMTP)
            Assert.True(m.lvSMTPs.Items(0).Font.Bold)
            Assert.Equal("Sam", ss.Retrieve1V("SELECT text FROM macros WHERE name = 'My First Name'"))
            Assert.Equal({"Connected to the SMTP server successfully."}, Answer("OK", Sub() Click(m.bSATest)))
            ss.Modify("INSERT INTO smtps(server, port, protocol, auth, email) VALUES('127.0.0.1', 2526, 'N', 'N', 'closed@example.com')")
            Answer("Yes", Sub() m.Close())
            m = ShownAgain()
            Click(m.lSMTPs)
            Assert.Equal(14, m.lvSMTPs.Items(1).Tag.ToString.Split(vbTab).Length)
            m.lvSMTPs.Items(0).Selected = False
            m.lvSMTPs.Items(1).Selected = True
            Assert.Equal({"Connected to the SMTP server unsuccessfully."}, Answer("OK", Sub() Click(m.bSATest)))
            Click(m.bSADefault)
            Assert.Equal("closed@example.com", ov.GetAppSetting("DEFAULT_SMTP"))
            Answer("Yes", Sub() Click(m.bSADel))
            Assert.Equal("sam@example.com", defSMTP)
            Assert.Equal("0", ss.Retrieve1V("SELECT COUNT(*) FROM smtps WHERE port = 2526"))
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ProxiesAreAddedTestedMadeDefaultAndSwitchedOn()
        Dim m As Main = Shown()
        Try
            Click(m.lProxies)
            Assert.Equal({"If you need to send emails through the proxy server, please create one proxy server at least."}, Answer("OK", Sub() m.cbProxy.Checked = True))
            Assert.False(m.cbProxy.Checked)
            Dim texts As List(Of String) = Answer("OK", Sub() WhenShown(Of ProxyEditor)(Sub(ed)
                                                                                         ed.bSC.PerformClick()
                                                                                         ed.tbAddr.Text = "127.0.0.1" : ed.tbPort.Text = "1080"
                                                                                         ed.bSC.PerformClick()
                                                                                     End Sub, Sub() Click(m.bPSAdd)))
            Assert.Equal({"[Proxy Server] must be filled."}, texts)
            Assert.Equal("127.0.0.1" & vbTab & "1080" & vbTab & "s5" & vbTab & "N" & vbTab & vbTab, defProxy)
            Assert.True(m.lvProxies.Items(0).Font.Bold)
            Assert.Equal({"Connected to the proxy server successfully."}, Answer("OK", Sub() Click(m.bPSTest)))
            m.cbProxy.Checked = True
            Assert.Equal("Y", ov.GetAppSetting("USE_PROXY"))
            ss.Modify("INSERT INTO proxies(server, port, protocol, auth, user, passwd) VALUES('127.0.0.1', 1081, 's5', 'N', '', '')")
            Answer("Yes", Sub() m.Close())
            m = ShownAgain()
            Click(m.lProxies)
            Assert.True(m.cbProxy.Checked)
            m.lvProxies.Items(0).Selected = False
            m.lvProxies.Items(1).Selected = True
            Assert.Equal({"Connected to the proxy server unsuccessfully."}, Answer("OK", Sub() Click(m.bPSTest)))
            Click(m.bPSDefault)
            Assert.Equal("1081", ov.GetAppSetting("DEFAULT_PROXY").Split(vbTab)(1))
            ' The SMTP test through a proxy asks for one when there is none, on the Proxy Servers tab.
            defProxy = ""
            ss.Modify("INSERT INTO smtps(server, port, protocol, auth, email) VALUES('127.0.0.1', 2525, 'N', 'N', 'sam@example.com')")
            Answer("Yes", Sub() m.Close())
            m = ShownAgain()
            Click(m.lSMTPs)
            defProxy = ""
            Answer("OK", Sub() Click(m.bSATest))
            Assert.Equal(5, m.tc.SelectedIndex)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedRestoredAndStartInTheTray()
        Dim m As Main = Shown()
        Try
            Click(m.lPreferences)
            defSMTP = "sam@example.com"
            m.cbCCMe.Checked = True
            m.tbCC.Text = "SAM@example.com"
            m.rbPTray.Checked = True
            m.nudTryTimes.Value = 2
            Assert.Equal({"Cannot use default SMTP email address as [CC Me to] address due to a few SMTP servers reject sending emails to self."}, Answer("OK", Sub() Click(m.bPSave)))
            Assert.Equal("N", ov.GetAppSetting("CC_ME"))
            m.tbCC.Text = "me@example.com"
            Assert.Equal({"Your settings were saved successfully."}, Answer("OK", Sub() Click(m.bPSave)))
            Assert.True(ccMe, "ccMe")
            Assert.Equal("me@example.com", ccEmail)
            Assert.Equal(2, tryTimes)
            Assert.Equal("T", startPos)
            Answer("Yes", Sub() Click(m.bPRestore))
            Assert.False(ccMe)
            Assert.Equal(0, tryTimes)
            Assert.True(m.rbPNormal.Checked, "normal")
            ' The start position: "T" starts in the tray once the timer ticks.
            startPos = "T"
            Answer("Yes", Sub() m.Close())
            m = ShownAgain()
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do While m.Visible AndAlso sw.ElapsedMilliseconds < 5000
                Application.DoEvents()
            Loop
            Assert.False(m.Visible)
            ' The tray icon brings it back, and minimizing hides it again.
            GetType(NotifyIcon).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.ni, {EventArgs.Empty})
            sw.Restart()
            Do While sw.ElapsedMilliseconds < 1000
                Application.DoEvents()
            Loop
            Assert.True(m.Visible)
            Assert.Equal(FormWindowState.Normal, m.WindowState)
            m.WindowState = FormWindowState.Minimized
            sw.Restart()
            Do While m.Visible AndAlso sw.ElapsedMilliseconds < 5000
                Application.DoEvents()
            Loop
            Assert.False(m.Visible)
            ' Closing asks first; No keeps the window.
            Assert.Equal({"Are you sure you want to exit Auto Mail Sender File Edition?"}, Answer("No", Sub() m.Close()))
            Assert.False(m.IsDisposed)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HtmlEditorOpensWithItsMacros()
        Dim m As Main = Shown()
        Try
            ss.Modify("UPDATE macros SET text = 'Sam' WHERE name = 'My First Name'")
            Dim menus As String = ""
            WhenShown(Of HTMLEditor)(Sub(ed)
                                         menus = String.Join(",", ed.tsmiMacro.DropDownItems.Cast(Of ToolStripMenuItem).Select(Function(i) i.DropDownItems.Count & If(i.Enabled, "", "-")))
                                         ed.tc.SelectedIndex = 1
                                         ed.tbSource.Text = "<b>Hi</b>"
                                         ed.Close()
                                     End Sub, Sub() Click(m.llEditor))
            Assert.Equal("4,6,1,0-", menus)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub QueueStatusListsQueuedFiles()
        Dim m As Main = Shown()
        Try
            Assert.Equal("None", m.llSQueue.Text)
            Queue.Add(Path.Combine(startPath, "a.ini"), "A")
            Queue.Add(Path.Combine(startPath, "b.xml"), "B", "P")
            Queue.Add(Path.Combine(startPath, "c.xml"), "C", "S")
            GetType(Main).GetMethod("tQ_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, {m.tQ, EventArgs.Empty})
            Assert.Equal(Path.Combine(startPath, "a.ini") & ", " & Path.Combine(startPath, "b.xml"), m.llSQueue.Text)
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenuOpensPagesAboutAndVersionCheck()
        Dim m As Main = Shown()
        Try
            Click(m.tsmiHHelp)
            Click(m.tsmiHFAQ)
            Dim log As String = Explored()
            Assert.Contains(My.MySettings.Default.u_help, log)
            Assert.Contains(My.MySettings.Default.u_faq, log)
            Assert.Equal({"No available new version for upgrading."}, Answer("OK", Sub() Click(m.tsmiHLatest)))
            Assert.True(m.Enabled)
            Dim shown As String = ""
            WhenShown(Of About)(Sub(a)
                                    shown = a.lVersion.Text & "|" & a.lLicense.Text & "|" & a.lCopyright.Text
                                    Click(a.llCompany)
                                    a.Close()
                                End Sub, Sub() Click(m.tsmiHAbout))
            Assert.Equal("Version 2.0 (Build 014)|Free License|Copyright (C) 2011-" & Now.Year, shown)
            Assert.Contains(My.MySettings.Default.u_company, Explored())
        Finally
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LicenseMenuKeepsTheFreeLicense()
        Dim m As Main = Shown()
        Try
            Click(m.tsmiLBuy)
            Click(m.tsmiLRetrieve)
            Dim log As String = Explored()
            Assert.Contains(My.MySettings.Default.u_order, log)
            Assert.Contains(My.MySettings.Default.u_key, log)
            Dim shown As String = ""
            WhenShown(Of ViewUpgradeLicense)(Sub(v)
                                                 shown = v.lLicense.Text & "|" & v.lOffer.Text & "|" & v.tbUser.Text
                                                 v.Close()
                                             End Sub, Sub() Click(m.tsmiLView))
            Assert.Equal("Free License|Offers up to 50 emails to send monthly.|Free License for Anybody", shown)
            Assert.False(TSSIFL.Utility.General.VerifyKey("AMSFE-1234-5678", "AMSFE", licensedCompany, licensedUser, licenseType, canUpgrade, maxVer))
            Assert.Equal("Free License", m.lLicense.Text)
        Finally
            m.Dispose()
        End Try
    End Sub
End Class
