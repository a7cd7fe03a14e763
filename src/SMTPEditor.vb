' Edits one SMTP account in a dialog whose mode comes from the Tag of Main.lvSMTPs. InitInter
' fills the fields from the selected row's tab-separated Tag, from presets or with blanks, and
' sets the title; the title "Add SMTP Account" later decides whether Save inserts or updates.
' TextChanged handlers copy the display name and address into the sender, reply and receipt
' fields, so setting one box can overwrite others. Save runs Check, writes the smtps row, then
' updates the list item in Main and its Tag, using the same fourteen-field layout InitInter reads
' back.
Imports TSSIFL.Net.Mail

Public Class SMTPEditor

#Region "Form Events"
  ' Form
  Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
    ' Unless startPath ends in "Debug", runtime errors in this and every other handler are skipped
    ' and execution resumes at the next statement.
    If Not startPath Like "*Debug" Then On Error Resume Next

    SelfService.OpenRes(My.Settings.u_smtp_editor)
  End Sub

  Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
    If Not startPath Like "*Debug" Then On Error Resume Next

    SelfService.OpenRes(My.Settings.u_smtp_editor)
  End Sub

  ' Button
  Private Sub Buttons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSA.Click, bSC.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Both buttons save first and stop if Save fails; bSA then clears the form for another new
    ' account, and bSC closes the dialog.
    Select Case CType(sender, Control).Name
      Case "bSA"
        If Save() = False Then Exit Sub
        ' This title switches the next Save to the insert branch.
        Me.Text = "Add SMTP Account"

        ' Inter
        tbServer.Text = ""
        tbPort.Text = "25"
        rbNone.Checked = True
        cbAuth.Checked = True

        ' Clearing tbUser fires Editors_TextChanged, which writes a derived name and an "@"
        ' address into tbDisp and tbEmail; the assignments below overwrite both.
        tbUser.Text = ""
        tbPasswd.Text = ""

        tbEmail.Text = tbUser.Text
        tbSEmail.Text = tbUser.Text
        tbRREmail.Text = tbUser.Text
        tbRRREmail.Text = tbUser.Text

        tbDisp.Text = "Your Name"
        tbSDisp.Text = tbDisp.Text
        tbRRDisp.Text = tbDisp.Text
        tbRRRDisp.Text = tbDisp.Text

        ' Focus is set last because checking cbAuth above can move focus to tbUser.
        tbServer.Focus()

      Case "bSC"
        If Save() Then Me.Close()
    End Select
  End Sub

  ' Editor
  Private Sub Editors_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbServer.GotFocus, tbPort.GotFocus, tbUser.GotFocus, tbPasswd.GotFocus, tbDisp.GotFocus, tbEmail.GotFocus, tbSDisp.GotFocus, tbSEmail.GotFocus, tbRRDisp.GotFocus, tbRREmail.GotFocus, tbRRRDisp.GotFocus, tbRRREmail.GotFocus
    If Not startPath Like "*Debug" Then On Error Resume Next

    CType(sender, TextBox).SelectAll()
  End Sub

  Private Sub cbAuth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAuth.CheckedChanged
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' User and password can only be edited while authentication is on, and Check requires User
    ' only in that case.
    lUser.Enabled = cbAuth.Checked
    lPasswd.Enabled = cbAuth.Checked
    tbUser.Enabled = cbAuth.Checked
    tbPasswd.Enabled = cbAuth.Checked

    If cbAuth.Checked Then tbUser.Focus()
  End Sub

  Private Sub Editors_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPort.TextChanged, tbUser.TextChanged, tbEmail.TextChanged, tbDisp.TextChanged
    If Not startPath Like "*Debug" Then On Error Resume Next

    Select Case CType(sender, Control).Name
      Case "tbPort"
        If tbPort.Text.Length = 0 Then Exit Sub

        ' IsNumeric accepts text such as "25.0", "2,525" or " 25", hence the extra dot, comma and
        ' space checks.
        ' Empty text is allowed while typing; Check rejects it on save.
        If tbPort.Text.Length <= 5 Then

          If IsNumeric(tbPort.Text) Then
            ' Example: "70000" passes the length and IsNumeric tests but exceeds 65535, so the
            ' message shows; "123456" fails the length test. Resetting the text to "25" fires this
            ' handler again, and that value passes.
            If CInt(tbPort.Text) >= 1 And CInt(tbPort.Text) <= 65535 And tbPort.Text.IndexOf(".") <= -1 And tbPort.Text.IndexOf(",") <= -1 And tbPort.Text.IndexOf(" ") <= -1 Then Exit Sub
          End If

        End If

        MsgBox("[Port] must be between 1 and 65,535.", MsgBoxStyle.Information)
        tbPort.Text = "25"

      Case "tbUser"
        If InStr(tbUser.Text, "@") > 0 Then
          tbDisp.Text = tbUser.Text.Substring(0, InStr(tbUser.Text, "@") - 1)
          tbEmail.Text = tbUser.Text
        Else
          tbDisp.Text = tbUser.Text
          tbEmail.Text = tbUser.Text & "@" & Mid(tbServer.Text, InStr(tbServer.Text, ".") + 1)
        End If

      Case "tbDisp"
        ' Changing tbDisp or tbEmail overwrites the sender, reply and receipt boxes, so edits made
        ' to those boxes are lost whenever the main name or address changes.
        tbSDisp.Text = tbDisp.Text
        tbRRDisp.Text = tbDisp.Text
        tbRRRDisp.Text = tbDisp.Text

      Case "tbEmail"
        tbSEmail.Text = tbEmail.Text
        tbRREmail.Text = tbEmail.Text
        tbRRREmail.Text = tbEmail.Text
    End Select
  End Sub
#End Region

#Region "Form Functions"
  Private Function Check() As Boolean
    If Not startPath Like "*Debug" Then On Error Resume Next

    Dim tHost As String = String.Empty
    Dim tPort As String = String.Empty
    Dim tUser As String = String.Empty
    Dim tEmail As String = String.Empty
    Dim tSEmail As String = String.Empty
    Dim tRREmail As String = String.Empty
    Dim tRRREmail As String = String.Empty

    Check = False

    tHost = tbServer.Text.Trim
    tPort = tbPort.Text.Trim
    tUser = tbUser.Text.Trim
    tEmail = tbEmail.Text.Trim
    tSEmail = tbSEmail.Text.Trim
    tRREmail = tbRREmail.Text.Trim
    tRRREmail = tbRRREmail.Text.Trim

    ' Tests run in this order and stop at the first failure, focusing the box at fault and leaving
    ' the result False.
    If tHost.Length = 0 Then
      MsgBox("[SMTP Server] must be filled.", MsgBoxStyle.Information)
      tbServer.Focus()
    ElseIf tPort.Length = 0 Then
      MsgBox("[Port] must be filled.", MsgBoxStyle.Information)
      tbPort.Focus()
    ElseIf cbAuth.Checked And tUser.Length = 0 Then
      MsgBox("[User] must be filled.", MsgBoxStyle.Information)
      tbUser.Focus()
    ElseIf tEmail.Length = 0 Then
      MsgBox("[Email Address] must be filled.", MsgBoxStyle.Information)
      tbEmail.Focus()
    ElseIf TMailMessage.CheckEmailAddress(tEmail) = False Then
      MsgBox("Please input a valid [Email Address].", MsgBoxStyle.Information)
      tbEmail.Focus()
    Else
      ' The sender, reply and receipt addresses are optional and are validated only when not
      ' blank.
      If tSEmail.Length > 0 Then
        If TMailMessage.CheckEmailAddress(tSEmail) = False Then
          MsgBox("Please input a valid [Email Address].", MsgBoxStyle.Information)
          tbSEmail.Focus()
          Exit Function
        End If
      End If

      If tRREmail.Length > 0 Then
        If TMailMessage.CheckEmailAddress(tRREmail) = False Then
          MsgBox("Please input a valid [Email Address].", MsgBoxStyle.Information)
          tbRREmail.Focus()
          Exit Function
        End If
      End If

      If tRRREmail.Length > 0 Then
        If TMailMessage.CheckEmailAddress(tRRREmail) = False Then
          MsgBox("Please input a valid [Email Address].", MsgBoxStyle.Information)
          tbRRREmail.Focus()
          Exit Function
        End If
      End If

      ' Matching is case-insensitive, and quotes in the address are doubled so they stay inside
      ' the SQL string literal.
      If ss.Count("smtps", "'" & tEmail.ToLower.Replace("'", "''") & "' = LOWER(email)") > 0 Then
        If Me.Text = "Add SMTP Account" Then
          MsgBox("This SMTP account already exists, please input another.", MsgBoxStyle.Information)
          tbEmail.Focus()
          Exit Function
        Else
          ' When editing, a match is allowed only if it is the row being edited, that is, the
          ' address still equals the selected list item's third column.
          If tEmail.ToLower <> Main.lvSMTPs.SelectedItems(0).SubItems(2).Text.ToLower Then
            MsgBox("This SMTP account already exists, please input another.", MsgBoxStyle.Information)
            tbEmail.Focus()
            Exit Function
          End If
        End If
      End If

      Check = True
    End If
  End Function

  Private Function Save() As Boolean
    If Not startPath Like "*Debug" Then On Error Resume Next

    Dim oLVI As ListViewItem
    Dim sSQL As String
    Dim sTmp As String = String.Empty

    Save = False

    If Check() = False Then Exit Function
    ' What Check skipped is cleared, so Err tells only of a failed write below.
    Err.Clear()

    ' Tag layout, also read by InitInter: 0 server, 1 port, 2 protocol N/S/T, 3 auth Y/N, 4 user,
    ' 5 password, 6 name, 7 email, 8-9 receipt, 10-11 sender, 12-13 reply name and email.
    sTmp = tbServer.Text.Trim & vbTab & tbPort.Text & vbTab & IIf(rbNone.Checked, "N", IIf(rbSSL.Checked, "S", "T")).ToString & vbTab & _
      IIf(cbAuth.Checked, "Y", "N").ToString & vbTab & tbUser.Text.Trim & vbTab & tbPasswd.Text.Trim & vbTab & tbDisp.Text.Trim & vbTab & tbEmail.Text.Trim & vbTab & _
      tbRRRDisp.Text.Trim & vbTab & tbRRREmail.Text.Trim & vbTab & tbSDisp.Text.Trim & vbTab & tbSEmail.Text.Trim & vbTab & tbRRDisp.Text.Trim & vbTab & tbRREmail.Text.Trim

    If Me.Text = "Add SMTP Account" Then
      ' Column order matches the Tag layout; text values have quotes doubled, while the port goes
      ' in unquoted, relying on the numeric check in Editors_TextChanged.
      ss.Modify("INSERT INTO smtps(server, port, protocol, auth, user, passwd, dname, email, receiptname, receiptemail, sendername, " & _
        " senderemail, replyname, replyemail) " & _
        "SELECT '" & tbServer.Text.Trim.Replace("'", "''") & "', " & tbPort.Text & ", '" & IIf(rbNone.Checked, "N", IIf(rbSSL.Checked, "S", "T")).ToString & "', '" & _
        IIf(cbAuth.Checked, "Y", "N").ToString & "', '" & tbUser.Text.Trim.Replace("'", "''") & "', '" & tbPasswd.Text.Trim.Replace("'", "''") & "', '" & _
        tbDisp.Text.Trim.Replace("'", "''") & "', '" & tbEmail.Text.Trim.Replace("'", "''") & "', '" & tbRRRDisp.Text.Trim.Replace("'", "''") & "', '" & tbRRREmail.Text.Trim.Replace("'", "''") & "', '" & _
        tbSDisp.Text.Trim.Replace("'", "''") & "', '" & tbSEmail.Text.Trim.Replace("'", "''") & "', '" & tbRRDisp.Text.Trim.Replace("'", "''") & "', '" & tbRREmail.Text.Trim.Replace("'", "''") & "'")
      ' A failed write leaves Save False, so the list is not changed and the dialog stays open.
      If Err.Number <> 0 Then Exit Function

      oLVI = Main.lvSMTPs.Items.Add(tbServer.Text.Trim)
      oLVI.SubItems.Add(tbPort.Text)
      oLVI.SubItems.Add(tbEmail.Text.Trim)
      oLVI.Tag = sTmp

      ' The first account added becomes the default: its item is bolded, its address is stored as
      ' DEFAULT_SMTP, and the macros are refreshed.
      If Main.lvSMTPs.Items.Count = 1 Then
        oLVI.Font = New System.Drawing.Font(oLVI.Font, oLVI.Font.Style Or Drawing.FontStyle.Bold)

        defSMTP = oLVI.SubItems(2).Text
        ov.SetAppSetting("DEFAULT_SMTP", defSMTP)
        UpdateMacros()
        Main.LoadMacros()
      End If

    Else
      ' The list item still holds the old address here, which the WHERE clause and UpdateSMTP
      ' below need.
      oLVI = Main.lvSMTPs.SelectedItems(0)

      sSQL = "UPDATE smtps SET server = '" & tbServer.Text.Trim.Replace("'", "''") & "', port = " & tbPort.Text & ", protocol = '" & IIf(rbNone.Checked, "N", IIf(rbSSL.Checked, "S", "T")).ToString & "', " & _
        "auth = '" & IIf(cbAuth.Checked, "Y", "N").ToString & "', user = '" & tbUser.Text.Trim.Replace("'", "''") & "', " & _
        "passwd = '" & tbPasswd.Text.Trim.Replace("'", "''") & "', dname = '" & tbDisp.Text.Trim.Replace("'", "''") & "', email = '" & tbEmail.Text.Trim.Replace("'", "''") & "', " & _
        "receiptname = '" & tbRRRDisp.Text.Trim.Replace("'", "''") & "', receiptemail = '" & tbRRREmail.Text.Trim.Replace("'", "''") & "', sendername = '" & tbSDisp.Text.Trim.Replace("'", "''") & "', " & _
        "senderemail = '" & tbSEmail.Text.Trim.Replace("'", "''") & "', replyname = '" & tbRRDisp.Text.Trim.Replace("'", "''") & "', replyemail = '" & tbRREmail.Text.Trim.Replace("'", "''") & "'" & _
        " WHERE LOWER(email) = '" & oLVI.SubItems(2).Text.ToLower.Replace("'", "''") & "'"

      ss.Modify(sSQL)
      If Err.Number <> 0 Then Exit Function

      ' Runs only when the address changed, passing old then new, and before the item's text is
      ' overwritten.
      If oLVI.SubItems(2).Text.ToLower <> tbEmail.Text.Trim.ToLower Then UpdateSMTP(oLVI.SubItems(2).Text, tbEmail.Text.Trim)

      oLVI.Text = tbServer.Text.Trim
      oLVI.SubItems(1).Text = tbPort.Text
      oLVI.SubItems(2).Text = tbEmail.Text.Trim
      oLVI.Tag = sTmp

      ' A bold item marks the default account, so renaming its address must also update defSMTP
      ' and the stored setting.
      If oLVI.Font.Bold Then
        defSMTP = oLVI.SubItems(2).Text
        ov.SetAppSetting("DEFAULT_SMTP", defSMTP)
        UpdateMacros()
        Main.LoadMacros()
      End If
    End If

    Save = True
  End Function
#End Region
  Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not startPath Like "*Debug" Then On Error Resume Next

    InitInter()
  End Sub

#Region "Form Initialization"
  Private Sub InitInter()
    If Not startPath Like "*Debug" Then On Error Resume Next

    Dim oLVI As ListViewItem
    Dim sSplit() As String
    Dim sTmp As String

    ' The list's Tag sets the mode: "E" edits the selected row, "C" loads it as a new account, and
    ' "AN", "AG" and "AH" start blank or preset accounts.
    sTmp = Main.lvSMTPs.Tag.ToString

    If sTmp = "E" Or sTmp = "C" Then
      oLVI = Main.lvSMTPs.SelectedItems(0)
      sSplit = Split(oLVI.Tag.ToString, vbTab)

      ' In "C" mode the title becomes "Add SMTP Account", so Save inserts a copy, and Check
      ' rejects it if the address is unchanged.
      Me.Text = IIf(sTmp = "E", "Edit SMTP Account - " & sSplit(7), "Add SMTP Account").ToString
      tbServer.Text = sSplit(0)
      ' tbUser is set first because its change handler overwrites name, address and their copies;
      ' the stored values assigned after it replace those.
      tbUser.Text = sSplit(4)
      tbEmail.Text = sSplit(7)
      tbDisp.Text = sSplit(6)
      tbSDisp.Text = sSplit(10)
      tbSEmail.Text = sSplit(11)
      tbRRDisp.Text = sSplit(12)
      tbRREmail.Text = sSplit(13)
      tbRRRDisp.Text = sSplit(8)
      tbRRREmail.Text = sSplit(9)

      ' Select cursor
      tbPasswd.Select()

      ' Port, protocol and auth follow the text fields; if cbAuth becomes checked here, its
      ' handler moves focus to tbUser.
      tbPort.Text = sSplit(1)
      Select Case sSplit(2)
        Case "N"
          rbNone.Checked = True
        Case "S"
          rbSSL.Checked = True
        Case "T"
          rbTLS.Checked = True
      End Select

      cbAuth.Checked = (sSplit(3) = "Y")
      tbPasswd.Text = sSplit(5)
    ElseIf sTmp = "AN" Then
      tbServer.Text = ""
      tbPort.Text = "25"
      rbNone.Checked = True
      tbUser.Text = ""

      ' Select
      tbServer.Select()
    ElseIf sTmp = "AG" Then
      tbServer.Text = "smtp.gmail.com"
      tbPort.Text = "465"
      rbSSL.Checked = True
      tbUser.Text = "YourAccount@gmail.com"

      ' Select
      tbUser.Select()
    ElseIf sTmp = "AH" Then
      tbServer.Text = "smtp-mail.outlook.com"
      tbPort.Text = "587"
      rbTLS.Checked = True
      tbUser.Text = "YourAccount@outlook.com"

      ' Select
      tbUser.Select()
    Else
      ' Any other mode leaves the designer's defaults and title, so Save would take the update
      ' branch.
      Exit Sub
    End If

    If sTmp <> "E" And sTmp <> "C" Then
      ' For new accounts, the address boxes start as the user text, so "AN" leaves them empty and
      ' the presets fill in their sample account.
      tbEmail.Text = tbUser.Text
      tbSEmail.Text = tbUser.Text
      tbRREmail.Text = tbUser.Text
      tbRRREmail.Text = tbUser.Text

      Me.Text = "Add SMTP Account"
      cbAuth.Checked = True
      tbPasswd.Text = ""

      tbDisp.Text = "Your Name"
      tbSDisp.Text = tbDisp.Text
      tbRRDisp.Text = tbDisp.Text
      tbRRRDisp.Text = tbDisp.Text
    End If

  End Sub
#End Region
End Class
