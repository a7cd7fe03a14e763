' The main window (J2 to J15) as the program shows it, under Xvfb.
Public Class MainTests
    Private Function Shown() As Main
        NewDb()
        Return Shown2()
    End Function

    ' The window shown again over the same database.
    Private Function Shown2() As Main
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
            Dim texts As List(Of String) = Answer("OK", Sub() WhenShown(Of MacroEditor)(Sub(ed)
                                                                                         ed.tbName.Text = "My Full Name" : ed.tbText.Text = "x"
                                                                                         ed.bSC.PerformClick()
                                                                                         ed.tbName.Text = "Company" : ed.tbText.Text = "ACME Ltd"
                                                                                         ed.bSC.PerformClick()
                                                                                     End Sub, Sub() Click(m.bMAdd)))
            Assert.Equal({"This macro already exists, please change it and try again."}, texts)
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
            m = Shown2()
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
End Class
