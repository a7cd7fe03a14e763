''' <summary>
''' A dialog that adds or edits one proxy server entry and keeps a `proxies` table (through `ss`)
''' and the `Main.lvProxies` list in step. On load, `InitInter` reads `Main.lvProxies.Tag`: "E" and
''' "C" fill the fields from the selected item's tab-separated Tag, and "A" clears them. Saving runs
''' `Check` (required fields and a duplicate lookup) and then `Save`, which picks INSERT or UPDATE
''' by whether the caption equals "Add Proxy Server". The caption is therefore state the save path
''' depends on. Every method turns on `On Error Resume Next` unless `startPath` ends in "Debug", so
''' run-time errors only halt in debug builds.
''' </summary>
Public Class ProxyEditor


#Region "Form's code"
#Region "Form's Events"

    Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_proxy_editor)
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_proxy_editor)
    End Sub

    ''' <summary>
    ''' bSA saves and then resets the form to the add caption, so the next save inserts a new row
    ''' even if the dialog opened in edit mode. bSC saves and closes. Both stay open when `Save`
    ''' returns False.
    ''' </summary>
    Private Sub Buttons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSA.Click, bSC.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case CType(sender, Control).Name
            Case "bSA"
                If Save() = False Then
                    Exit Sub
                End If

                Me.Text = "Add Proxy Server"
                tbAddr.Text = ""
                tbPort.Text = "1080"
                cbProtocol.SelectedIndex = 0
                cbAuth.Checked = False
                tbUser.Text = ""
                tbPasswd.Text = ""
                tbAddr.Focus()

            Case "bSC"
                If Save() = False Then
                    Exit Sub
                End If

                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a typed value replace the old one at once.
    ''' </summary>
    Private Sub Editors_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles tbAddr.GotFocus, tbPort.GotFocus, tbUser.GotFocus, tbPasswd.GotFocus
        If Not startPath Like "*Debug" Then On Error Resume Next
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub cbAuth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAuth.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The user and password controls are usable only while authentication is checked, and
        ' focus moves to the user box when it is turned on.
        lUser.Enabled = cbAuth.Checked
        lPasswd.Enabled = cbAuth.Checked
        tbUser.Enabled = cbAuth.Checked
        tbPasswd.Enabled = cbAuth.Checked
        If cbAuth.Checked = True Then
            tbUser.Focus()
        End If
    End Sub

    Private Sub tbPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPort.TextChanged
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Empty text is allowed here so the field can be cleared while typing. `Check` later
        ' rejects an empty port.
        If tbPort.Text.Length = 0 Then
            Exit Sub
        End If

        ' OrElse keeps CInt from running on overlong or non-numeric text. The ".", "," and space
        ' tests reject entries like "80.5" or "1,080" that IsNumeric accepts.
        If tbPort.Text.Length > 5 OrElse Not IsNumeric(tbPort.Text) OrElse (CInt(tbPort.Text) < 1 Or CInt(tbPort.Text) > 65535 Or tbPort.Text.IndexOf(".") > -1 Or tbPort.Text.IndexOf(",") > -1 Or tbPort.Text.IndexOf(" ") > -1) Then
            ' For example, "70000" fails the 65535 limit and "abc" fails IsNumeric. Either one
            ' resets the field to the default 1080.
            MsgBox("[Port] must be between 1 and 65,535.", MsgBoxStyle.Information)
            tbPort.Text = "1080"
            Exit Sub
        End If
    End Sub

#End Region

#Region "Functions/Sub"

    Private Sub InitInter()
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' "C" fills the fields from the selected item but keeps the add caption, so `Save` inserts
        ' it as a new row.
        Select Case Main.lvProxies.Tag.ToString
            Case "E", "C"
                Dim viProxy As ListViewItem
                Dim aProxy As String()

                viProxy = Main.lvProxies.SelectedItems(0)
                ' The item Tag holds server, port, protocol code, auth flag, user and password,
                ' separated by tabs. An example is "host\t1080\ts5\tY\tbob\tpw". The protocol code
                ' at index 2 is not read back, and the combo is always reset to index 0.
                aProxy = Split(viProxy.Tag.ToString, vbTab)

                Me.Text = IIf(Main.lvProxies.Tag.ToString = "E", "Edit Proxy Server - " & aProxy(0) & ":" & aProxy(1), "Add Proxy Server").ToString
                tbAddr.Text = aProxy(0)
                tbPort.Text = aProxy(1)
                cbProtocol.SelectedIndex = 0
                cbAuth.Checked = (aProxy(3) = "Y")
                tbUser.Text = aProxy(4)
                tbPasswd.Text = aProxy(5)
                tbAddr.Select()
            Case "A"
                Me.Text = "Add Proxy Server"
                tbAddr.Text = ""
                tbPort.Text = "1080"
                cbProtocol.SelectedIndex = 0
                cbAuth.Checked = False
                tbUser.Text = ""
                tbPasswd.Text = ""
                tbAddr.Select()
        End Select
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        InitInter()
    End Sub

    ''' <summary>
    ''' Returns False when validation fails or the database write raises an error. The list and the
    ''' default proxy change only after a successful write.
    ''' </summary>
    Private Function Save() As Boolean
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim sText As String = String.Empty
        Dim viProxy As ListViewItem

        If Check() = False Then
            Return False
        End If
        ' What Check skipped is cleared, so Err tells only of a failed write below.
        Err.Clear()

        ' `sText` uses the same tab layout that `InitInter` splits. The protocol is stored as "s5"
        ' for Socks5 and as empty text otherwise.
        sText = tbAddr.Text.Trim & vbTab & tbPort.Text & vbTab & IIf(cbProtocol.Text = "Socks5", "s5", "").ToString & vbTab & IIf(cbAuth.Checked, "Y", "N").ToString & vbTab & tbUser.Text.Trim & vbTab & tbPasswd.Text.Trim
        If Me.Text = "Add Proxy Server" Then
            ' Text values have single quotes doubled to stay inside SQL literals. The port goes in
            ' unquoted and depends on the numeric checks already done on `tbPort`.
            ss.Modify("INSERT INTO proxies(server, port, protocol, auth, user, passwd) SELECT '" & tbAddr.Text.Trim.Replace("'", "''") & "', " & tbPort.Text & ", '" & IIf(cbProtocol.Text = "Socks5", "s5", "").ToString & "', '" & IIf(cbAuth.Checked, "Y", "N").ToString & "', '" & tbUser.Text.Trim.Replace("'", "''") & "', '" & tbPasswd.Text.Trim.Replace("'", "''") & "'")
            If Err.Number <> 0 Then Return False
            viProxy = Main.lvProxies.Items.Add(tbAddr.Text.Trim)
            With viProxy
                .SubItems.Add(tbPort.Text)
                .SubItems.Add(tbUser.Text.Trim)
                .Tag = sText
                ' When the new item is the only one in the list, it is shown in bold and saved as
                ' DEFAULT_PROXY.
                Select Case Main.lvProxies.Items.Count
                    Case 1
                        .Font = New System.Drawing.Font(.Font, .Font.Style Or Drawing.FontStyle.Bold)

                        defProxy = sText
                        ov.SetAppSetting("DEFAULT_PROXY", defProxy)
                End Select
            End With
        Else
            viProxy = Main.lvProxies.SelectedItems(0)
            ' The WHERE clause finds the row by the item's values before the edit: server compared
            ' case-insensitively, plus port and user. This matches the key `Check` uses for
            ' duplicates.
            Dim sSQL As String = "UPDATE proxies SET server = '" & tbAddr.Text.Trim.Replace("'", "''") & "', port = " & tbPort.Text & ", protocol = '" & IIf(cbProtocol.Text = "Socks5", "s5", "").ToString & "', auth = '" & IIf(cbAuth.Checked, "Y", "N").ToString & "', user = '" & tbUser.Text.Trim.Replace("'", "''") & "', passwd = '" & tbPasswd.Text.Trim.Replace("'", "''") & "' WHERE LOWER(server) = '" & viProxy.Text.Replace("'", "''").ToLower & "' AND port = " & viProxy.SubItems(1).Text & " AND user = '" & viProxy.SubItems(2).Text.Replace("'", "''") & "'"
            ss.Modify(sSQL)
            If Err.Number <> 0 Then Return False
            With viProxy
                .Text = tbAddr.Text.Trim
                .SubItems(1).Text = tbPort.Text
                .SubItems(2).Text = tbUser.Text.Trim
                .Tag = sText
                ' A bold font marks the default proxy, so editing it also rewrites `defProxy` and
                ' the DEFAULT_PROXY setting.
                If .Font.Bold Then
                    defProxy = sText
                    ov.SetAppSetting("DEFAULT_PROXY", defProxy)
                End If
            End With
            viProxy = Nothing
        End If

        Return True
    End Function

    ''' <summary>
    ''' Shows a message, moves focus to the field at fault, and returns False on the first rule
    ''' broken. Otherwise it returns True.
    ''' </summary>
    Private Function Check() As Boolean
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim vResult As Boolean
        Dim sAddr As String = String.Empty
        Dim sPort As String = String.Empty
        Dim sUser As String = String.Empty
        Dim sPasswd As String = String.Empty
        Dim viProxy As ListViewItem

        vResult = False
        sAddr = tbAddr.Text.Trim
        sPort = tbPort.Text
        sUser = tbUser.Text.Trim
        If sAddr.Length = 0 Then
            MsgBox("[Proxy Server] must be filled.", MsgBoxStyle.Information)
            tbAddr.Focus()
        ElseIf sPort.Length = 0 Then
            MsgBox("[Port] must be filled.", MsgBoxStyle.Information)
            tbPort.Focus()
        ElseIf cbAuth.Checked And sUser.Length = 0 Then
            MsgBox("[User] must be filled.", MsgBoxStyle.Information)
            tbUser.Focus()
        Else
            ' Counts rows with the same server (ignoring case), port and user. Any hit is a
            ' possible duplicate.
            If ss.Count("proxies", "'" & sAddr.ToLower.Replace("'", "''") & "' = LOWER(server) AND " & sPort & " = port AND '" & sUser.Replace("'", "''") & "' = user") > 0 Then
                viProxy = Main.lvProxies.SelectedItems(0)
                If Me.Text = "Add Proxy Server" Then
                    MsgBox("This proxy server already exists, please input another.", MsgBoxStyle.Information)
                    tbAddr.Focus()
                ElseIf (sAddr & vbTab & sPort & vbTab & sUser).ToLower <> (viProxy.Text & vbTab & viProxy.SubItems(1).Text & vbTab & viProxy.SubItems(2).Text).ToLower Then
                    MsgBox("This proxy server already exists, please input another.", MsgBoxStyle.Information)
                    tbAddr.Focus()
                Else
                    vResult = True
                End If

                viProxy = Nothing
            Else
                vResult = True
            End If
        End If

        Return vResult
    End Function

#End Region
#End Region

End Class
