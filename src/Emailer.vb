' Runs a background loop that, once a minute, takes due rows from the SQLite queuelog table,
' builds a mail for each from the XML or INI file the row names, and sends it through an SMTP
' account and optional proxy chosen by SelfService. Each row moves from Q or F to P while it is
' built, then to S, F or A once sent. A monthly quota kept in My.Settings.offers can stop a whole
' pass before any row is read. The module fields _smtp, _curSN, _account and _fields carry the
' current connection, row and account between Start and the SMTP error handler.
Imports System.Xml
Imports Ionic.Zip
Imports System.IO
Imports System.Net.Mail
Imports TSSIFL.Net.Mail
Imports TSSIFL.Db
Imports TSSIFL.Utility.TFile

Module Emailer

  ''' <summary>
  ''' Declared WithEvents so its ErrorOccurred event reaches the handler below; Start assigns a new
  ''' instance for each queued row, and the Handles clause follows each new instance.
  ''' </summary>
  Private WithEvents _smtp As SMTP

  ''' <summary>
  ''' Stores an SMTP error text in the reason column of the row being sent. Start sets _curSN to 0
  ''' before each connect, so errors raised before a row is taken are not written to any row.
  ''' </summary>
  Private Sub SMTP_ErrorOccurred(ByVal desc As String) Handles _smtp.ErrorOccurred
    If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
    ' Single quotes are doubled so the text stays inside the SQL string literal.
    If _curSN > 0 Then ss.Modify("UPDATE queuelog SET reason = '" & desc.Replace("'", "''") & "' WHERE sn = " & _curSN)
  End Sub

  ''' <summary>
  ''' Tab-separated fields of the chosen SMTP account. Index 7 is the login address, used as Sender
  ''' and as the default address, and index 6 is the fallback display name. The pairs 10/11, 12/13
  ''' and 8/9 give the name and address for From, Reply-To and the read receipt.
  ''' </summary>
  Private _fields() As String
  Private _curSN As Integer = 0
  Private _account As String = String.Empty

Public Sub Start()

  ' Outside a startPath ending in Debug, any failing statement is skipped and the loop goes on.
  ' Under Debug, errors are raised as usual.
  If Not Declarer.startPath Like "*Debug" Then On Error Resume Next

  Dim queued As SQLite.SQLiteDataReader
  Dim proxy As String = String.Empty
  Dim mail As TMailMessage
  Dim file As FileInfo
  Dim xmlDoc As New XmlDocument
  Dim root, xmlEle, subnode As XmlElement
  Dim mail_priority As String = String.Empty
  Dim aa, att As String()
  Dim empty_folders As String
  Dim the_body As String = String.Empty
  Dim the_subject As String = String.Empty
  Dim reader As StreamReader
  Dim byOne As Boolean = False, delAfter As Boolean = False
  Dim recips As Net.Mail.MailAddressCollection
  Dim the_to As String = String.Empty
  Dim the_cc As String = String.Empty
  Dim the_bcc As String = String.Empty
  Dim att_folders As String = String.Empty
  Dim mail_content As String = String.Empty
  Dim sentCount As Integer = 0
  Dim failedRecips As String = String.Empty
  Dim hasShowLimit As Boolean = False
  
  ' This runs until Shutdown aborts the thread, one pass per minute because of the sleep at
  ' outSend; the error skipping above swallows the abort, so the loop itself stops on it.
  While (Threading.Thread.CurrentThread.ThreadState And Threading.ThreadState.AbortRequested) = 0
    ' Every license type except E is held to a monthly quota. The quota applies only when offers
    ' has an entry for this month, written as "yyyyMM|count" with entries separated by commas.
    If Declarer.licenseType <> "E" Then
      If My.Settings.offers.Contains(Format(Now, "yyyyMM") & "|") Then
        Dim ttl As Integer
        ' Limits by type: F gives 50, P gives 300, H gives 900, and any other type falls back to
        ' 50.
        Select Case Declarer.licenseType
          Case "F"
            ttl = 50
          Case "P"
            ttl = 300
          Case "H"
            ttl = 900
          Case Else
            ttl = 50
        End Select
        Dim udd As Integer
        ' Takes the count from this month's entry. For example, with type P and a count of 300,
        ' udd equals ttl, so the pass is skipped.
        For Each mme As String In My.Settings.offers.Split(",")
          aa = mme.Split("|")
          If aa(0) = Format(Now, "yyyyMM") Then
            udd = aa(1)
            Exit For
          End If
        Next
        If udd >= ttl Then
          If Not hasShowLimit Then
            If MsgBox("Dear user: you are currently using the " & SelfService.GetLicenseText(Declarer.licenseType) & " and can only send up to " & ttl & " emails monthly." & vbCrLf & _
                      "Now, you have consumed all the license offer of this month." & vbCrLf & "To send more emails, please upgrade current license or wait for next month." & vbCrLf & vbCrLf & _
                      "Do you want to upgrade it now?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
              SelfService.OpenRes(My.Settings.u_order)
            End If
          End If
          ' The dialog is shown once per run of the thread. Later passes go straight to the sleep
          ' while the count stays at or above the limit.
          hasShowLimit = True
          GoTo outSend
        End If
      End If
    End If
    ' Clears any earlier error so the check after the query sees only the query's own error.
    Err.Clear()
    ' Rows qualify if they are new (Q), or if they failed (F) with times at most tryTimes and
    ' their last end more than tryInterval minutes ago. The yyyy-MM-dd HH:mm:ss text sorts in time
    ' order, so a string compare works. For example, with tryTimes 3, a row already tried 4 times
    ' is left alone.
    queued = ss.RetrieveSet("SELECT sn, file, subject FROM queuelog WHERE state = 'Q' OR (state = 'F' AND times < " & (Declarer.tryTimes + 1).ToString & " AND endtime < '" & Format(Now.AddMinutes(-Declarer.tryInterval), "yyyy-MM-dd HH:mm:ss") & "')")
    ' A failed query waits for the next pass, as the reader left in queued would be read for ever.
    If Err.Number <> 0 Then GoTo outSend
    If queued.HasRows Then
      If Declarer.useProxy Then
        proxy = SelfService.SelectProxy
        If proxy.Length < 1 Then
          MsgBox("You have unsent emails, but there is no available proxy server for connecting to your SMTP server.", MsgBoxStyle.Exclamation)
          queued.Close()
          GoTo outSend
        End If
      Else
        proxy = ""
      End If
      ' The account is picked once per pass, and only when rows are waiting; its availability can
      ' depend on the proxy just chosen.
      _account = SelfService.SelectSMTP(proxy)
      If _account.Length < 1 Then
        MsgBox("You have unsent emails, but there is no available SMTP account for sending them.", MsgBoxStyle.Exclamation)
        queued.Close()
        GoTo outSend
      End If
      _fields = Split(_account, vbTab)
      While queued.Read
        the_to = "" : the_cc = "" : the_bcc = "" : att_folders = "" : empty_folders = "" : mail_content = "" : the_body = "" : the_subject = "" : sentCount = 0 : _curSN = 0
        _smtp = New SMTP
        ' If the connect fails, the row keeps its state and is read again on a later pass.
        If Not SelfService.ConnectSMTP(_smtp, _account, proxy) Then Continue While
        _curSN = CType(queued.GetValue(0), Integer)
        ' Marks the row P and records the account address before the message is built. A row
        ' stopped by a skipped error stays P and no longer matches the queue query.
        ss.Modify("UPDATE queuelog SET starttime = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', account = '" & _fields(7).Replace("'", "''") & "', state = 'P' WHERE sn = " & _curSN)
        mail = New TMailMessage
        With mail
          .Sender = New MailAddress(_fields(7))
          If _fields(11).Length > 0 Then
            If _fields(10).Length > 0 Then
              .From = New MailAddress(_fields(11), _fields(10))
            ElseIf _fields(6).Length > 0 Then
              .From = New MailAddress(_fields(11), _fields(6))
            Else
              .From = New MailAddress(_fields(11))
            End If
          Else
            If _fields(10).Length > 0 Then
              .From = New MailAddress(_fields(7), _fields(10))
            ElseIf _fields(6).Length > 0 Then
              .From = New MailAddress(_fields(7), _fields(6))
            Else
              .From = New MailAddress(_fields(7))
            End If
          End If
          If _fields(13).Length > 0 Then
            If _fields(12).Length > 0 Then
              .ReplyTo = New MailAddress(_fields(13), _fields(12))
            ElseIf _fields(6).Length > 0 Then
              .ReplyTo = New MailAddress(_fields(13), _fields(6))
            Else
              .ReplyTo = New MailAddress(_fields(13))
            End If
          Else
            If _fields(12).Length > 0 Then
              .ReplyTo = New MailAddress(_fields(7), _fields(12))
            ElseIf _fields(6).Length > 0 Then
              .ReplyTo = New MailAddress(_fields(7), _fields(6))
            Else
              .ReplyTo = New MailAddress(_fields(7))
            End If
          End If
          .Subject = queued.GetValue(2).ToString
          the_subject = .Subject
          file = New FileInfo(queued.GetValue(1).ToString)
          If file.Extension.ToLower = ".xml" Then
            xmlDoc.Load(file.FullName)
            ' XML queue files keep their settings under XML_DIZ_INFO/AMSFE_Email_Definition. Any
            ' missing element falls back to plain text, normal priority, no receipt, and no
            ' one-by-one or delete.
            root = xmlDoc.Item("XML_DIZ_INFO")
            xmlEle = root.Item("AMSFE_Email_Definition")
            subnode = xmlEle.Item("Mail_Type")
            If subnode Is Nothing Then
              .IsBodyHtml = False
            Else
              .IsBodyHtml = (subnode.InnerText.Trim = "R")
            End If
            subnode = xmlEle.Item("To")
            If Not subnode Is Nothing Then the_to = subnode.InnerText.Trim
            subnode = xmlEle.Item("CC")
            If Not subnode Is Nothing Then the_cc = subnode.InnerText.Trim
            subnode = xmlEle.Item("BCC")
            If Not subnode Is Nothing Then the_bcc = subnode.InnerText.Trim
            subnode = xmlEle.Item("Priority")
            If subnode Is Nothing Then
              .Priority = "3"
            Else
              mail_priority = subnode.InnerText.Trim
              ' H maps to priority "2", L maps to "4", and anything else, empty included, maps to
              ' "3".
              .Priority = IIf(mail_priority = "H", 2, IIf(mail_priority = "L", 4, 3)).ToString
            End If
            subnode = xmlEle.Item("Request_Read_Receipt")
            If subnode Is Nothing Then
              .Receipt = False
            Else
              .Receipt = (subnode.InnerText.Trim = "Y")
            End If
            subnode = xmlEle.Item("Attachments")
            If Not subnode Is Nothing Then att_folders = subnode.InnerText.Trim
            subnode = xmlEle.Item("Content")
            If Not subnode Is Nothing Then mail_content = subnode.InnerText.Trim
            subnode = xmlEle.Item("One_By_One")
            If subnode Is Nothing Then
              byOne = False
            Else
              byOne = (subnode.InnerText.Trim = "Y")
            End If
            subnode = xmlEle.Item("Delete_File_After_Sent")
            If subnode Is Nothing Then
              delAfter = False
            Else
              delAfter = (subnode.InnerText.Trim = "Y")
            End If
          Else
            ' Any other extension is read as an INI file whose keys sit in the AMSFE_Email_File
            ' section.
            .IsBodyHtml = (ReadIni(file.FullName, "AMSFE_Email_File", "Mail_Type").Trim = "R")
            the_to = ReadIni(file.FullName, "AMSFE_Email_File", "To").Trim
            the_cc = ReadIni(file.FullName, "AMSFE_Email_File", "CC").Trim
            the_bcc = ReadIni(file.FullName, "AMSFE_Email_File", "BCC").Trim
            mail_priority = ReadIni(file.FullName, "AMSFE_Email_File", "Priority").Trim
            .Priority = IIf(mail_priority = "H", 2, IIf(mail_priority = "L", 4, 3)).ToString
            .Receipt = (ReadIni(file.FullName, "AMSFE_Email_File", "Request_Read_Receipt").Trim = "Y")
            att_folders = ReadIni(file.FullName, "AMSFE_Email_File", "Attachments").Trim
            mail_content = ReadIni(file.FullName, "AMSFE_Email_File", "Content").Trim
            ' If Content is not an existing file, the queue file itself holds the body. When the
            ' text has both markers, only the part between them is kept: "x<BEGIN>Hi<END>y" gives
            ' "Hi". Otherwise the whole file is used.
            If Not FileIO.FileSystem.FileExists(mail_content) Then
              reader = New StreamReader(queued.GetValue(1).ToString, System.Text.Encoding.Default)
              mail_content = reader.ReadToEnd
              reader.Close()
              If mail_content.IndexOf("<BEGIN>") > -1 And mail_content.IndexOf("<END>") > -1 Then
                mail_content = Split(mail_content, "<BEGIN>")(1)
                mail_content = Split(mail_content, "<END>")(0)
              End If
            End If
            byOne = (ReadIni(file.FullName, "AMSFE_Email_File", "One_By_One").Trim = "Y")
            delAfter = (ReadIni(file.FullName, "AMSFE_Email_File", "Delete_File_After_Sent").Trim = "Y")
          End If
          ' Each of To, CC and BCC is either a path to a recipient file or a recipient list
          ' written inline; the choice depends on whether a file by that name exists.
          If the_to.Length > 0 Then
            If FileIO.FileSystem.FileExists(the_to) Then
              recips = SelfService.GetRecipientsFromFile(the_to)
            Else
              recips = SelfService.GetRecipientsFromString(the_to)
            End If
            For Each addr As System.Net.Mail.MailAddress In recips
              .To.Add(addr)
            Next
          End If
          If the_cc.Length > 0 Then
            If FileIO.FileSystem.FileExists(the_cc) Then
              recips = SelfService.GetRecipientsFromFile(the_cc)
            Else
              recips = SelfService.GetRecipientsFromString(the_cc)
            End If
            For Each addr As System.Net.Mail.MailAddress In recips
              .CC.Add(addr)
            Next
          End If
          If the_bcc.Length > 0 Then
            If FileIO.FileSystem.FileExists(the_bcc) Then
              recips = SelfService.GetRecipientsFromFile(the_bcc)
            Else
              recips = SelfService.GetRecipientsFromString(the_bcc)
            End If
            For Each addr As System.Net.Mail.MailAddress In recips
              .Bcc.Add(addr)
            Next
          End If
          ' The read receipt goes to account field 9, or to the login address when field 9 is
          ' empty. Its name is taken from field 8, then field 6.
          If .Receipt Then
            If _fields(9).Length > 0 Then
              If _fields(8).Length > 0 Then
                .ReceiptReceiver = New MailAddress(_fields(9), _fields(8))
              ElseIf _fields(6).Length > 0 Then
                .ReceiptReceiver = New MailAddress(_fields(9), _fields(6))
              Else
                .ReceiptReceiver = New MailAddress(_fields(9))
              End If
            Else
              If _fields(8).Length > 0 Then
                .ReceiptReceiver = New MailAddress(_fields(7), _fields(8))
              ElseIf _fields(6).Length > 0 Then
                .ReceiptReceiver = New MailAddress(_fields(7), _fields(6))
              Else
                .ReceiptReceiver = New MailAddress(_fields(7))
              End If
            End If
          End If
          If att_folders.Length > 0 Then
            ' Zips left from earlier rows are deleted first, so folder names can be reused; Kill
            ' raises an error when none is there.
            If Dir(Declarer.startPath & "\*.zip").Length > 0 Then Kill(Declarer.startPath & "\*.zip")
            ' Attachment entries are separated by "|". A "*E" suffix after the path marks a folder
            ' to be emptied after a successful send. The suffix counts only when it is not at the
            ' start of the entry.
            att = att_folders.Split("|")
            Dim zipFile As ZipFile
            For Each atf As String In att
              If atf.IndexOf("*E") > 0 And FileIO.FileSystem.DirectoryExists(Split(atf, "*E")(0)) Then empty_folders &= Split(atf, "*E")(0) & "|"
              If FileIO.FileSystem.FileExists(Split(atf, "*E")(0)) Then
                ' Plain files are attached as they are; folders are zipped into startPath first.
                .Attachments.Add(New FileInfo(Split(atf, "*E")(0)), Nothing, Nothing, Nothing)
              ElseIf FileIO.FileSystem.DirectoryExists(Split(atf, "*E")(0)) Then
                Dim di As New DirectoryInfo(Split(atf, "*E")(0))
                ' Two folders with the same name in one message get separate archives. For
                ' example, C:\a\Docs and D:\b\Docs become Docs.zip and Docs_0.zip.
                If FileIO.FileSystem.FileExists(Declarer.startPath & "\" & di.Name & ".zip") Then
                  For ii As Integer = 0 To 9999
                    If Not FileIO.FileSystem.FileExists(Declarer.startPath & "\" & di.Name & "_" & ii & ".zip") Then
                      zipFile = New ZipFile(Declarer.startPath & "\" & di.Name & "_" & ii & ".zip")
                      Exit For
                    End If
                  Next
                Else
                  zipFile = New ZipFile(Declarer.startPath & "\" & di.Name & ".zip")
                End If
                zipFile.AddDirectory(Split(atf, "*E")(0))
                zipFile.Save()
                .Attachments.Add(New FileInfo(zipFile.Name), Nothing, Nothing, Nothing)
              End If
            Next
          End If
          ' Content may be a path, read with the system default encoding, or the body text itself.
          If FileIO.FileSystem.FileExists(mail_content) Then
            reader = New StreamReader(mail_content, System.Text.Encoding.Default)
            .Body = reader.ReadToEnd
            reader.Close()
          Else
            .Body = mail_content
          End If
          ' The unexpanded body and subject are kept so that each one-by-one send can start again
          ' from them.
          the_body = .Body
          ' One-by-one mode sends a separate message to every To, CC and BCC address, with that
          ' address as the only To.
          If byOne Then
            ' One by one
            recips = New Net.Mail.MailAddressCollection
            For Each addr As System.Net.Mail.MailAddress In .To
              recips.Add(addr)
            Next
            For Each addr As System.Net.Mail.MailAddress In .CC
              recips.Add(addr)
            Next
            For Each addr As System.Net.Mail.MailAddress In .Bcc
              recips.Add(addr)
            Next
            .CC.Clear()
            .Bcc.Clear()
            failedRecips = ""
            For Each addr As System.Net.Mail.MailAddress In recips
              .To.Clear()
              .To.Add(addr)
              ' Body and subject are reset before MacrosReplace, so each recipient's substitution
              ' works on the original text.
              .Body = the_body
              .Subject = the_subject
              SelfService.MacrosReplace(mail)
              If Declarer.ccMe Then
                .CC.Clear()
                .CC.Add(New MailAddress(Declarer.ccEmail))
              End If
              If _smtp.SendMsg(mail) Then
                sentCount += 1
              Else
                If .To.Item(0).DisplayName.Length < 1 Then
                  failedRecips &= .To.Item(0).Address & ","
                Else
                  failedRecips &= .To.Item(0).DisplayName & "|" & .To.Item(0).Address & ","
                End If
              End If
              ' The connection is dropped and reopened after oboInterval seconds between sends. A
              ' failed reconnect surfaces as a failed SendMsg for the next recipient.
              _smtp.Disconnect()
              System.Threading.Thread.Sleep(Declarer.oboInterval * 1000)
              SelfService.ConnectSMTP(_smtp, _account, proxy)
            Next
            ' Removes the trailing comma. Failed entries read "Name|address" or just "address".
            If failedRecips.Length > 0 Then failedRecips = failedRecips.Substring(0, failedRecips.Length - 1)
            ' The row becomes F when nothing was sent, A when only some sends worked, and S when
            ' all did. For example, 3 of 5 sent gives A. times goes up by 1 either way.
            ss.Modify("UPDATE queuelog SET endtime = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', state = '" & _
                      IIf(sentCount < 1, "F", IIf(sentCount < recips.Count, "A", "S")).ToString & "', times = times + 1, obofailed = '" & failedRecips.Replace("'", "''") & "' WHERE sn = " & _curSN)
            ' Folders are emptied, the queue file is deleted when requested, and UpdateSpent is
            ' called once at least one delivery worked.
            If sentCount > 0 Then
              SelfService.EmptyFolders(empty_folders)
              If delAfter Then FileIO.FileSystem.DeleteFile(queued.GetValue(1).ToString)
              SelfService.UpdateSpent()
            End If
          Else
            ' Normal mode sends a single message to all recipients, with macros replaced once.
            SelfService.MacrosReplace(mail)
            If Declarer.ccMe Then .CC.Add(New MailAddress(Declarer.ccEmail))
            If _smtp.SendMsg(mail) Then
              ss.Modify("UPDATE queuelog SET endtime = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', state = 'S', times = times + 1 WHERE sn = " & _curSN)
              SelfService.EmptyFolders(empty_folders)
              If delAfter Then FileIO.FileSystem.DeleteFile(queued.GetValue(1).ToString)
              SelfService.UpdateSpent()
            Else
              ' The failed row becomes a retry candidate once tryInterval minutes have passed, as
              ' long as its times count stays within tryTimes.
              ss.Modify("UPDATE queuelog SET endtime = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', state = 'F', times = times + 1 WHERE sn = " & _curSN)
            End If
          End If
        End With
        ' Each row uses its own connection, closed here before the next row creates a new SMTP
        ' object.
        _smtp.Disconnect()
      End While
    End If
    queued.Close()
outSend:
    ' Every path through a pass, including skips and limit stops, ends with this one-minute wait.
    System.Threading.Thread.Sleep(60000)
  End While

End Sub

End Module
