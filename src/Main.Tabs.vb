Imports Microsoft.Win32
Imports System.Net.Mail
Imports Ionic.Zip
Imports System.Runtime.InteropServices
Imports System.Data.SQLite
Imports TSSIFL.Net.Mail
Imports Starksoft.Net.Proxy

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Custom functions"

#Region "Emails"

#Region "SMTP"

    Private Sub LoadSMTPs()
        If Not startPath Like "*Debug" Then On Error Resume Next
        lvSMTPs.Items.Clear()
        lvSMTPs.ListViewItemSorter = Nothing
        ' The fields are those of SelectSMTP, in its order, so a Tag is the record TestSMTP takes.
        Dim r As SQLiteDataReader = ss.RetrieveSet("SELECT server, port, protocol, auth, IFNULL(user, ''), IFNULL(passwd, ''), IFNULL(dname, ''), email, " & _
            "IFNULL(receiptname, ''), IFNULL(receiptemail, ''), IFNULL(sendername, ''), IFNULL(senderemail, ''), IFNULL(replyname, ''), IFNULL(replyemail, '') FROM smtps")
        ' A failed query stops here, as its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        With r
            If .HasRows Then
                Dim newItem As ListViewItem
                While .Read
                    newItem = lvSMTPs.Items.Add(.GetValue(0).ToString)
                    newItem.SubItems.Add(.GetValue(1).ToString)
                    newItem.SubItems.Add(.GetValue(7).ToString)
                    ' The default account, matched by its email address, is shown in bold.
                    If newItem.SubItems(2).Text.ToLower = defSMTP.ToLower Then
                        newItem.Font = New Font(newItem.Font, newItem.Font.Style Or FontStyle.Bold)
                    End If
                    newItem.Tag = ""
                    For i As Integer = 0 To .FieldCount - 1
                        newItem.Tag = newItem.Tag.ToString & .GetValue(i).ToString & vbTab
                    Next
                    newItem.Tag = newItem.Tag.ToString.Substring(0, newItem.Tag.ToString.Length - 1)
                End While
                lvSMTPs.Items(0).Selected = True
            End If
            .Close()
        End With
    End Sub

    Private Sub EditorCopySMTP(ByVal action As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lvSMTPs.Items.Count < 1 Then
            MsgBox(IIf(action = "E", "No available SMTP account for editing.", "No available SMTP account for copying.").ToString, vbOKOnly Or vbInformation)
            Exit Sub
        End If
        Dim SMTPModel As ListViewItem
        If lvSMTPs.SelectedItems.Count > 0 Then
            SMTPModel = lvSMTPs.SelectedItems(0)
            For Each item As ListViewItem In lvSMTPs.SelectedItems
                item.Selected = False
            Next
        Else
            SMTPModel = lvSMTPs.Items(0)
        End If
        SMTPModel.Selected = True
        ' "E" or "C" is left in the Tag before the modal editor opens.
        lvSMTPs.Tag = action
        SMTPEditor.ShowDialog()
    End Sub

    Private Sub SMTPAccountsButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSAAdd.Click, bSAEdit.Click, bSACopy.Click, bSADel.Click, bSADefault.Click, bSATest.Click
        ' The On Error Resume Next pattern swallows errors except when the start path ends in
        ' "Debug".
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case bSAAdd.Name
                cmsSA.Show(bSAAdd, bSAAdd.Width, bSAAdd.Height)
            Case bSAEdit.Name
                EditorCopySMTP("E")
            Case bSACopy.Name
                EditorCopySMTP("C")
            Case bSADefault.Name
                If lvSMTPs.SelectedItems.Count < 1 Then Exit Sub
                If lvSMTPs.SelectedItems(0).Font.Bold = True Then Exit Sub
                For Each item As ListViewItem In lvSMTPs.Items
                    item.Font = lvSMTPs.Font
                Next
                lvSMTPs.SelectedItems(0).Font = New Font(lvSMTPs.Items(0).Font, lvSMTPs.Items(0).Font.Style Or FontStyle.Bold)
                ' Column 2 holds the e-mail address, which is the same key the delete uses.
                defSMTP = lvSMTPs.SelectedItems(0).SubItems(2).Text
                ov.SetAppSetting("DEFAULT_SMTP", defSMTP)
                UpdateMacros()
                LoadMacros()
            Case bSADel.Name
                If lvSMTPs.SelectedItems.Count < 1 Then
                    MsgBox("Please select the SMTP account(s) before deleting.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                If MsgBox("Are you sure you want to permanently delete the selected SMTP account(s)?", vbYesNoCancel Or vbQuestion) <> vbYes Then Exit Sub
                Dim delStr As String = "DELETE FROM smtps WHERE LOWER(email) IN('"
                For Each item As ListViewItem In lvSMTPs.SelectedItems
                    ' Quotes are doubled to fit the SQL literal, and the address is lowered to
                    ' match LOWER(email) in the query.
                    delStr &= item.SubItems(2).Text.Replace("'", "''").ToLower & "', '"
                    lvSMTPs.Items.Remove(item)
                Next
                delStr = delStr.Substring(0, delStr.Length - 3) & ")"
                ss.Modify(delStr)
                ' If a bold item is still in the list, the default was not deleted and the stored
                ' setting is left as it is.
                For Each item As ListViewItem In lvSMTPs.Items
                    If item.Font.Bold = True Then Exit Select
                Next
                ' If the default was deleted, the first remaining account takes over. An empty
                ' list clears the default.
                If lvSMTPs.Items.Count > 0 Then
                    lvSMTPs.Items(0).Font = New Font(lvSMTPs.Items(0).Font, lvSMTPs.Items(0).Font.Style Or FontStyle.Bold)
                    defSMTP = lvSMTPs.Items(0).SubItems(2).Text
                Else
                    defSMTP = ""
                End If
                ov.SetAppSetting("DEFAULT_SMTP", defSMTP)
            Case bSATest.Name
                If lvSMTPs.Items.Count < 1 Then
                    MsgBox("No available SMTP account for testing.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                If cbProxy.Checked And defProxy.Length < 1 Then
                    MsgBox("If you want to use the proxy server to test the SMTP account, please create one proxy server at least.", vbOKOnly Or vbInformation)
                    tc.SelectedIndex = 5
                    Exit Sub
                End If
                Dim SMTPModel As ListViewItem
                ' The first selected item, or else the first item, is kept as the only selection,
                ' so it is clear which account was tested.
                If lvSMTPs.SelectedItems.Count > 0 Then
                    SMTPModel = lvSMTPs.SelectedItems(0)
                    For Each item As ListViewItem In lvSMTPs.SelectedItems
                        item.Selected = False
                    Next
                Else
                    SMTPModel = lvSMTPs.Items(0)
                End If
                SMTPModel.Selected = True
                WaitPrompt("Testing SMTP account, please wait...")
                ' IIf returns Object, hence ToString. An empty string tests without a proxy.
                If TestSMTP(SMTPModel.Tag.ToString, IIf(cbProxy.Checked, defProxy, "").ToString) Then
                    ' These three lines restore the cursor, the form and the progress label in
                    ' both branches before the result box appears.
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                    lProgress.Visible = False
                    MsgBox("Connected to the SMTP server successfully.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
                Else
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                    lProgress.Visible = False
                    MsgBox("Connected to the SMTP server unsuccessfully.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
                End If
        End Select
    End Sub

    Private Sub cmsSA_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsSA.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case e.ClickedItem.Name
            Case tsmiN.Name
                ' The Tag is set before the modal editor opens. Each menu item leaves its own
                ' code.
                lvSMTPs.Tag = "AN"
            Case tsmiG.Name
                lvSMTPs.Tag = "AG"
            Case tsmiH.Name
                lvSMTPs.Tag = "AH"
        End Select
        SMTPEditor.ShowDialog()
    End Sub

#End Region

#Region "Email folders"

    Private Sub LoadFolders()
        If Not startPath Like "*Debug" Then On Error Resume Next
        clb.Items.Clear()
        Dim r As SQLiteDataReader = ss.RetrieveSet("SELECT folder FROM emails")
        ' A failed query stops here, as its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        While r.Read
            clb.Items.Add(r.GetValue(0).ToString)
        End While
        r.Close()
    End Sub

    ' Stores the folder and returns what FileChecker reports of the email files in it, or an
    ' empty string when the folder is already listed.
    Friend Function AddEmailsFolder(ByVal folder As String) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        If ss.Retrieve1V("SELECT COUNT(*) FROM emails WHERE LOWER(folder) = LOWER(@p0)", folder) > 0 Then Return ""
        ss.Modify("INSERT INTO emails(folder) VALUES(@p0)", folder)
        clb.Items.Add(folder)
        ' Searcher reads these extensions only, in the folder and its subfolders.
        Dim files As New List(Of String)
        For Each f As String In IO.Directory.GetFiles(folder, "*", IO.SearchOption.AllDirectories)
            If TSSIFL.Utility.General.InStrings(IO.Path.GetExtension(f).ToLower, ".xml", ".txt", ".cfg", ".ini") Then files.Add(f)
        Next
        Dim report As String = CheckEmailFiles(files)
        Return "The folder was added. " & IIf(report.Length < 1, "All the email files in it are valid.", "The following email files in it are invalid:" & vbNewLine & vbNewLine & report).ToString
    End Function

    ' Returns FileChecker's reports of the invalid files, empty when all are valid.
    Friend Function CheckEmailFiles(ByVal files As IEnumerable(Of String)) As String
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim report As String = String.Empty
        For Each f As String In files
            Dim fileReport As String = FileChecker(f)
            If fileReport.Length > 0 Then report &= fileReport & vbNewLine & vbNewLine
        Next
        Return report.Trim
    End Function

    Private Sub EmailFoldersButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEFAddFolder.Click, bEFDel.Click, bEFOpen.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case bEFAddFolder.Name
                Dim fbd As New FolderBrowserDialog
                If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim report As String = AddEmailsFolder(fbd.SelectedPath)
                If report.Length < 1 Then
                    MsgBox("This folder already exists, please select another.", vbOKOnly Or vbInformation)
                Else
                    MsgBox(report, vbOKOnly Or vbInformation)
                End If
            Case bEFDel.Name
                If clb.CheckedItems.Count < 1 Then
                    MsgBox("Please check the folder(s) before deleting.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                If MsgBox("Are you sure you want to delete the checked folder(s)?", vbYesNo Or vbQuestion) <> vbYes Then Exit Sub
                For Each folder As String In clb.CheckedItems.Cast(Of String).ToList
                    ss.Modify("DELETE FROM emails WHERE folder = @p0", folder)
                    clb.Items.Remove(folder)
                Next
            Case bEFOpen.Name
                If clb.SelectedItem Is Nothing Then
                    MsgBox("Please select a folder before opening.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                TSSIFL.Utility.TFile.ExecFileFolder(clb.SelectedItem.ToString)
        End Select
    End Sub

#End Region

#Region "Macros"

    Public Sub LoadMacros()
        If Not startPath Like "*Debug" Then On Error Resume Next
        lvMacros.Items.Clear()
        Dim r As SQLiteDataReader = ss.RetrieveSet(S_MACROS)
        ' A failed query stops here, as its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        Dim newItem As ListViewItem
        While r.Read
            newItem = lvMacros.Items.Add(r.GetValue(0).ToString)
            newItem.SubItems.Add(r.GetValue(1).ToString)
            ' The captions are the macro editor's categories and the HTML editor's macro menus.
            Select Case r.GetValue(2).ToString
                Case "R"
                    newItem.SubItems.Add("Recipient Information")
                Case "S"
                    newItem.SubItems.Add("Sending Date Time")
                Case "M"
                    newItem.SubItems.Add("My Information")
                Case Else
                    newItem.SubItems.Add("Other Information")
            End Select
            ' Predefined macros are gray, as the tab's legend says.
            If r.GetValue(3).ToString = "Y" Then newItem.ForeColor = Color.Gray
        End While
        r.Close()
    End Sub

    Private Sub MacrosButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bMAdd.Click, bMEdit.Click, bMCopy.Click, bMDel.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        If CType(sender, Control).Name = bMAdd.Name Then
            lvMacros.Tag = "A"
            MacroEditor.ShowDialog()
            Exit Sub
        End If
        If lvMacros.SelectedItems.Count < 1 Then
            MsgBox("Please select the macro(s) first.", vbOKOnly Or vbInformation)
            Exit Sub
        End If
        Select Case CType(sender, Control).Name
            Case bMEdit.Name
                If lvMacros.SelectedItems(0).ForeColor = Color.Gray Then
                    MsgBox("Predefined macros cannot be edited.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                lvMacros.Tag = lvMacros.SelectedItems(0)
                MacroEditor.ShowDialog()
            Case bMCopy.Name
                Clipboard.Clear()
                Clipboard.SetText("{" & lvMacros.SelectedItems(0).Text & "}")
            Case bMDel.Name
                If MsgBox("Are you sure you want to permanently delete the selected macro(s)?", vbYesNo Or vbQuestion) <> vbYes Then Exit Sub
                For Each item As ListViewItem In lvMacros.SelectedItems
                    If item.ForeColor = Color.Gray Then Continue For
                    ss.Modify("DELETE FROM macros WHERE name = @p0 AND preset = 'N'", item.Text)
                    lvMacros.Items.Remove(item)
                Next
                If lvMacros.SelectedItems.Count > 0 Then MsgBox("Predefined macros cannot be deleted.", vbOKOnly Or vbInformation)
        End Select
    End Sub

#End Region

#Region "Proxy servers"

    Private Sub LoadProxies()
        If Not startPath Like "*Debug" Then On Error Resume Next
        lvProxies.Items.Clear()
        ' With no sorter the rows stay in query order, so Items(0) is the first row returned.
        lvProxies.ListViewItemSorter = Nothing
        Dim r As SQLiteDataReader = ss.RetrieveSet("SELECT server, port, protocol, auth, user, passwd FROM proxies")
        ' A failed query stops here, as its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        With r
            If .HasRows Then
                Dim newItem As ListViewItem
                ' defProxy holds the same tab-joined fields as an item's Tag, in the order server,
                ' port, protocol, auth, user, passwd. So index 4 is the user.
                Dim arrProxy() As String = Split(defProxy, vbTab)
                While .Read
                    newItem = lvProxies.Items.Add(.GetValue(0).ToString)
                    newItem.SubItems.Add(.GetValue(1).ToString)
                    newItem.SubItems.Add(.GetValue(4).ToString)
                    ' Without this guard, an empty default would make the index 1 and 4 lookups
                    ' fail.
                    If defProxy.Length > 0 Then
                        If newItem.Text.ToLower = arrProxy(0).ToLower And newItem.SubItems(1).Text = arrProxy(1) And _
                           newItem.SubItems(2).Text = arrProxy(4) Then
                            newItem.Font = New Font(newItem.Font, newItem.Font.Style Or FontStyle.Bold)
                        End If
                    End If
                    ' The Tag joins all six columns with tabs, and the trailing tab is then cut
                    ' off, for example "srv\t8080\t…\tpw". Because it has the defProxy format, a
                    ' Tag can be stored as the default directly.
                    newItem.Tag = ""
                    For i As Integer = 0 To .FieldCount - 1
                        newItem.Tag = newItem.Tag.ToString & .GetValue(i).ToString & vbTab
                    Next
                    newItem.Tag = newItem.Tag.ToString.Substring(0, newItem.Tag.ToString.Length - 1)
                End While
                ' Selecting the first row gives edit, copy and test a target.
                lvProxies.Items(0).Selected = True
            End If
            .Close()
        End With
        ' This runs after the items are added. cbProxy_CheckedChanged unchecks the box and saves
        ' "N" whenever the list is empty.
        cbProxy.Checked = useProxy
    End Sub

    Private Sub EditorCopyProxy(ByVal action As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        If lvProxies.Items.Count < 1 Then
            ' IIf returns Object, so ToString is needed for MsgBox.
            MsgBox(IIf(action = "E", "No available proxy server for editing.", "No available proxy server for copying.").ToString, vbOKOnly Or vbInformation)
            Exit Sub
        End If
        Dim ProxyModel As ListViewItem
        If lvProxies.SelectedItems.Count > 0 Then
            ProxyModel = lvProxies.SelectedItems(0)
            For Each item As ListViewItem In lvProxies.SelectedItems
                item.Selected = False
            Next
        Else
            ProxyModel = lvProxies.Items(0)
        End If
        ProxyModel.Selected = True
        ' "E" or "C" is left in the Tag before the modal editor opens.
        lvProxies.Tag = action
        ProxyEditor.ShowDialog()
    End Sub

    Private Sub ProxyServersButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPSAdd.Click, bPSEdit.Click, bPSCopy.Click, bPSDel.Click, bPSDefault.Click, bPSTest.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case bPSAdd.Name
                lvProxies.Tag = "A"
                ProxyEditor.ShowDialog()
            Case bPSEdit.Name
                EditorCopyProxy("E")
            Case bPSCopy.Name
                EditorCopyProxy("C")
            Case bPSDel.Name
                If lvProxies.Items.Count < 1 Then
                    MsgBox("No available proxy server for deleting.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                If lvProxies.SelectedItems.Count < 1 Then
                    MsgBox("Please select the proxy server(s) before deleting.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                If MsgBox("Are you sure you want to permanently delete the selected proxy server(s)?", vbYesNoCancel Or vbQuestion) <> vbYes Then Exit Sub
                ' A row matches on server (ignoring case), port and user, which are the three
                ' columns the list shows. The port is inserted as an unquoted number.
                For Each item As ListViewItem In lvProxies.SelectedItems
                    'server, port, protocol, auth, user, passwd
                    ss.Modify("DELETE FROM proxies WHERE '" & item.Text.Replace("'", "''").ToLower & "' = LOWER(server) AND " & item.SubItems(1).Text & " = port AND '" & item.SubItems(2).Text.Replace("'", "''") & "' = user")
                    lvProxies.Items.Remove(item)
                Next
                With lvProxies.Items
                    If .Count > 0 Then
                        .Item(0).Selected = True
                        ' If a bold item survives, the default is unchanged and nothing is
                        ' rewritten. Otherwise the first remaining server becomes the default.
                        For Each item As ListViewItem In lvProxies.Items
                            If item.Font.Bold = True Then Exit Select
                        Next
                        .Item(0).Font = New Font(.Item(0).Font, .Item(0).Font.Style Or FontStyle.Bold)
                        defProxy = .Item(0).Tag.ToString
                    Else
                        defProxy = ""
                    End If
                    ov.SetAppSetting("DEFAULT_PROXY", defProxy)
                End With
            Case bPSDefault.Name
                If lvProxies.SelectedItems.Count < 1 Then Exit Sub
                If lvProxies.SelectedItems(0).Font.Bold = True Then Exit Sub
                For Each item As ListViewItem In lvProxies.Items
                    item.Font = lvProxies.Font
                Next
                ' The fonts were reset just above, so Items(0).Font is the plain list font.
                lvProxies.SelectedItems(0).Font = New Font(lvProxies.Items(0).Font, lvProxies.Items(0).Font.Style Or FontStyle.Bold)
                defProxy = lvProxies.SelectedItems(0).Tag.ToString
                ov.SetAppSetting("DEFAULT_PROXY", defProxy)
            Case bPSTest.Name
                If lvProxies.Items.Count < 1 Then
                    MsgBox("No available proxy server for testing.", vbOKOnly Or vbInformation)
                    Exit Sub
                End If
                Dim ProxyModel As ListViewItem
                ' This uses the same single-selection rule as the SMTP test.
                If lvProxies.SelectedItems.Count > 0 Then
                    ProxyModel = lvProxies.SelectedItems(0)
                    For Each item As ListViewItem In lvProxies.SelectedItems
                        item.Selected = False
                    Next
                Else
                    ProxyModel = lvProxies.Items(0)
                End If
                ProxyModel.Selected = True
                WaitPrompt("Testing proxy server, please wait...")
                If TestProxy(ProxyModel.Tag.ToString) Then
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                    lProgress.Visible = False
                    MsgBox("Connected to the proxy server successfully.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
                Else
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                    lProgress.Visible = False
                    MsgBox("Connected to the proxy server unsuccessfully.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
                End If
        End Select
    End Sub

#End Region

#End Region

#Region "Preferences"

#Region "Useful preferences"

    Private Sub cbProxy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbProxy.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Proxy use cannot be switched on without a proxy. Unchecking here raises this handler
        ' again, which then saves "N".
        If cbProxy.Checked And lvProxies.Items.Count < 1 Then
            MsgBox("If you need to send emails through the proxy server, please create one proxy server at least.", vbOKOnly Or vbInformation)
            cbProxy.Checked = False
            Exit Sub
        End If
        ' The setting is written before useProxy changes, and only on accepted states.
        ov.SetAppSetting("USE_PROXY", (IIf(cbProxy.Checked, "Y", "N")).ToString)
        useProxy = cbProxy.Checked
    End Sub

#End Region

#Region "Start position & fonts & others"

    Private Sub LoadSettings()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Only "N" means a normal start. Any other value starts in the tray.
        If startPos = "N" Then
            rbPNormal.Checked = True
        Else
            rbPTray.Checked = True
        End If
        cbFontName.Text = defFont
        cbSize.Text = defSize.ToString
        cbCCMe.Checked = ccMe
        ' The CC address is shown only while CC is on. Saving keeps the old address when CC is
        ' off.
        If cbCCMe.Checked Then
            tbCC.Text = ccEmail
        End If
        ' NumericUpDown.Value throws when the number is outside Minimum/Maximum. Outside Debug
        ' builds the error is skipped and the control keeps its value.
        nudTryTimes.Value = tryTimes
        nudTryInterval.Value = tryInterval
        nudOBOInterval.Value = oboInterval
    End Sub

    Private Sub EditorLinks_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles llEditor.LinkClicked, llSEditor.LinkClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        HTMLEditor.ShowDialog()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        lLicense.Text = GetLicenseText(licenseType)
        ' The tick handler runs once right away instead of waiting a whole timer interval.
        tQ_Tick(tQ, New EventArgs)
        LoadFonts()
        LoadSettings()
        LoadFolders()
        LoadMacros()
        LoadSMTPs()
        LoadProxies()
        Labels_Click(lStart, e)
    End Sub

    Private Sub SaveSettings()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ov.SetAppSetting("START_POS", (IIf(rbPNormal.Checked, "N", "T")).ToString)
        ov.SetAppSetting("DEFAULT_FONT", cbFontName.Text)
        ov.SetAppSetting("DEFAULT_SIZE", cbSize.Text)
        ov.SetAppSetting("CC_ME", (IIf(cbCCMe.Checked, "Y", "N")).ToString)
        ' The address is stored only while CC is on, so turning CC off keeps the last address.
        If cbCCMe.Checked Then
            ov.SetAppSetting("CC_EMAIL", tbCC.Text.Trim)
        End If
        ov.SetAppSetting("TRY_TIMES", nudTryTimes.Text)
        ov.SetAppSetting("TRY_INTERVAL", nudTryInterval.Text)
        ov.SetAppSetting("OBO_INTERVAL", nudOBOInterval.Text)
        ReadSettings()
        MsgBox("Your settings were saved successfully.", vbOKOnly Or vbInformation)
    End Sub

    Private Function CheckSettings() As Boolean
        If Not startPath Like "*Debug" Then On Error Resume Next
        If cbCCMe.Checked Then
            If Not TMailMessage.CheckEmailAddress(tbCC.Text.Trim) Then
                MsgBox("Please input a valid [Email Address].", vbOKOnly Or vbInformation)
                tbCC.Focus()
                ' Exit Function returns False, the Boolean default. Only the final line returns
                ' True.
                Exit Function
            Else
                ' This comparison ignores case, matching how accounts are compared elsewhere.
                If tbCC.Text.Trim.ToLower = defSMTP.ToLower Then
                    MsgBox("Cannot use default SMTP email address as [CC Me to] address due to a few SMTP servers reject sending emails to self.", vbOKOnly Or vbInformation)
                    tbCC.Focus()
                    Exit Function
                End If
            End If
        End If
        Return True
    End Function

#End Region

#End Region

    Private Sub ni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ni.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The window is shown before its state is restored. Otherwise a hidden window would stay
        ' minimized. Me_Resize is held off meanwhile: under Mono the window still reads as minimized
        ' until the window manager has restored it, and Me_Resize would hide it again.
        RemoveHandler Me.Resize, AddressOf Me_Resize
        MyBase.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        AddHandler Me.Resize, AddressOf Me_Resize
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Minimizing hides the window, so it then lives only in the tray.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub LoadFonts()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The list is cleared first so repeated loads do not duplicate the font names.
        cbFontName.Items.Clear()
        Dim installed As New System.Drawing.Text.InstalledFontCollection
        Dim fonts() As FontFamily = installed.Families
        For Each font As FontFamily In fonts
            cbFontName.Items.Add(font.Name)
        Next
        installed.Dispose()
    End Sub

    Private Sub cbCCMe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCCMe.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        tbCC.Enabled = cbCCMe.Checked
        If tbCC.Enabled Then
            tbCC.Select()
        End If
    End Sub

#Region "Control's events"

#Region "Labels"

    Private Sub Labels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lStart.Click, lEmails.Click, lInterfaces.Click, lMacros.Click, lSMTPs.Click, lProxies.Click, lPreferences.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim nowLabel As Control = CType(sender, Control)
        ' Every label is reset first, so only the clicked one stays highlighted.
        SetLabelsNormal()
        nowLabel.BackColor = Color.FromArgb(0, 51, 0)
        nowLabel.ForeColor = Color.FromArgb(217, 250, 0)
        ' Each label maps to a fixed tab index, 0 to 6. Reordering the tabs breaks this mapping.
        Select Case nowLabel.Name
            Case lStart.Name
                tc.SelectedIndex = 0
            Case lEmails.Name
                tc.SelectedIndex = 1
            Case lInterfaces.Name
                tc.SelectedIndex = 2
            Case lMacros.Name
                tc.SelectedIndex = 3
            Case lSMTPs.Name
                tc.SelectedIndex = 4
            Case lProxies.Name
                tc.SelectedIndex = 5
            Case lPreferences.Name
                tc.SelectedIndex = 6
        End Select
    End Sub

    Private Sub SetLabelsNormal()
        If Not startPath Like "*Debug" Then On Error Resume Next
        lEmails.BackColor = Color.FromArgb(51, 166, 47)
        lEmails.ForeColor = Color.White
        lInterfaces.BackColor = lEmails.BackColor
        lInterfaces.ForeColor = Color.White
        lMacros.BackColor = lEmails.BackColor
        lMacros.ForeColor = Color.White
        lSMTPs.BackColor = lEmails.BackColor
        lSMTPs.ForeColor = Color.White
        lProxies.BackColor = lEmails.BackColor
        lProxies.ForeColor = Color.White
        lPreferences.BackColor = lEmails.BackColor
        lPreferences.ForeColor = Color.White
        lStart.BackColor = lEmails.BackColor
        lStart.ForeColor = Color.White
    End Sub

#End Region

#Region "Links"

    Private Sub Links_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles llInterfaces.LinkClicked, llChecker.LinkClicked, llSChecker.LinkClicked, _
        llLog.LinkClicked, llSLog.LinkClicked, llSQueue.LinkClicked, llSSMTPs.LinkClicked, llSWrite.LinkClicked, llSAdd.LinkClicked, llSMacros.LinkClicked, llSProxies.LinkClicked, llSPreferences.LinkClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case llInterfaces.Name
                OpenRes(My.Settings.u_interface)
            Case llChecker.Name, llSChecker.Name
                Dim ofd As New OpenFileDialog
                ofd.Filter = "Email Files (*.xml;*.ini;*.txt;*.cfg)|*.xml;*.ini;*.txt;*.cfg|All Files (*.*)|*.*"
                ofd.Multiselect = True
                If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim report As String = CheckEmailFiles(ofd.FileNames)
                If report.Length < 1 Then
                    MsgBox("All the selected email files are valid.", vbOKOnly Or vbInformation)
                Else
                    MsgBox(report, vbOKOnly Or vbExclamation)
                End If
            Case llLog.Name, llSLog.Name, llSQueue.Name
                QueueLogManager.ShowDialog()
            Case llSSMTPs.Name
                Labels_Click(lSMTPs, e)
            Case llSWrite.Name
                Labels_Click(lInterfaces, e)
            Case llSAdd.Name
                Labels_Click(lEmails, e)
            Case llSMacros.Name
                Labels_Click(lMacros, e)
            Case llSProxies.Name
                Labels_Click(lProxies, e)
            Case llSPreferences.Name
                Labels_Click(lPreferences, e)
        End Select
    End Sub

#End Region

#Region "Timer"

    Private Sub t_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles t.Tick
        If Not startPath Like "*Debug" Then On Error Resume Next
        t.Stop()
        If _setPos Then Exit Sub
        _setPos = True
        ' As in LoadSettings, any value but "N" starts in the tray: minimizing hides the window (Me_Resize).
        If startPos <> "N" Then Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "TextBox"

    Private Sub Editors_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCC.GotFocus
        If Not startPath Like "*Debug" Then On Error Resume Next
        CType(sender, TextBox).SelectAll()
    End Sub

#End Region

#Region "Buttons"

    Private Sub bHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bHelp.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        cmsHelp.Show(bHelp, bHelp.Width, bHelp.Height)
    End Sub

    Private Sub bLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bLicense.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        cmsLicense.Show(bLicense, bLicense.Width, bLicense.Height)
    End Sub

    Private Sub License_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiLBuy.Click, tsmiLView.Click, tsmiLRetrieve.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim nowItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Select Case nowItem.Name
            Case tsmiLBuy.Name
                OpenRes(My.Settings.u_order)
            Case tsmiLView.Name
                ViewUpgradeLicense.ShowDialog()
            Case tsmiLRetrieve.Name
                OpenRes(My.Settings.u_key)
        End Select
    End Sub

#End Region

#End Region

#End Region

End Class
