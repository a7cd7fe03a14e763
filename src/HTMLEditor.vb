Imports System.Data.SQLite
Imports System.IO

Public Class HTMLEditor
    Private _lastTab As Integer = -1

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Unless startPath ends in "Debug", errors in each method of this class are skipped and
        ' execution resumes at the next statement.
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_email_editor)
    End Sub

    Public Sub New()
        If Not startPath Like "*Debug" Then On Error Resume Next
        InitializeComponent()
        LoadFonts()
        LoadMacros()
        InitializeEditor()
    End Sub

    Private Sub wbDesign_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles wbDesign.DocumentCompleted
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Navigation is turned off once a page has loaded, so link clicks cannot replace the
        ' document being edited.
        wbDesign.AllowNavigation = False
        ' The loaded text is written back into the document before design mode is switched on.
        wbDesign.Document.Write(wbDesign.DocumentText)
        wbDesign.Document.DomDocument.designMode = "on"
    End Sub

    Private Sub All_Click(ByVal sender As Object, ByVal e As EventArgs) Handles wbDesign.GotFocus, cbFontName.Click, cbFontSize.Click, ts.Click, tc.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Clicking anywhere else hides the colour panel.
        pColor.Visible = False
    End Sub

    Private Sub ts_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ts.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        ToolbarClicked(e.ClickedItem)
    End Sub

    Private Sub LoadFonts()
        If Not startPath Like "*Debug" Then On Error Resume Next
        cbFontName.Items.Clear()
        For Each Font As FontFamily In New System.Drawing.Text.InstalledFontCollection().Families
            cbFontName.Items.Add(Font.Name)
        Next
    End Sub

    Private Sub ToolbarClicked(ByRef tsi As System.Windows.Forms.ToolStripItem)
        If Not startPath Like "*Debug" Then On Error Resume Next
        Select Case tsi.Name
            Case "tsbSave"
                Dim sfd As New SaveFileDialog
                With sfd
                    .Filter = "HTML Files (*.html)|*.html"
                    .FileName = "html-email-content-" & Format(Now, "yyyyMMdd")
                End With
                Select Case sfd.ShowDialog()
                    Case DialogResult.OK, DialogResult.Yes
                        ' Encoding.Unicode writes UTF-16 with a byte order mark.
                        Dim sw As New StreamWriter(sfd.FileName, False, System.Text.Encoding.Unicode)
                        ' Content is taken from the visible tab, because the other views are only
                        ' updated on a tab change.
                        If tc.SelectedIndex = 0 Then
                            sw.WriteLine(wbDesign.DocumentText)
                        ElseIf tc.SelectedIndex = 1 Then
                            sw.WriteLine(tbSource.Text)
                        Else
                            sw.WriteLine(wbPreview.DocumentText)
                        End If
                        sw.Close()
                End Select
            Case "tsbGet"
                Clipboard.Clear()
                If tc.SelectedIndex = 0 Then
                    Clipboard.SetText(wbDesign.DocumentText)
                ElseIf tc.SelectedIndex = 1 Then
                    Clipboard.SetText(tbSource.Text)
                Else
                    Clipboard.SetText(wbPreview.DocumentText)
                End If
                MsgBox("Copied current HTML source code to system clipboard successfully.", MsgBoxStyle.Information)
            Case "tsbSearch"
                tc.SelectedIndex = 0
                wbDesign.Select()
                ' DoEvents lets the design browser take focus before Ctrl+F is sent to it.
                Application.DoEvents()
                SendKeys.Send("^f")
            Case "tsbHelp"
                OpenRes(My.Settings.u_email_editor)
            Case "tsbClose"
                Me.Close()
        End Select
    End Sub

    Private Sub Buttons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bBold.Click, bItalic.Click, bUnderline.Click, bFore.Click, bBack.Click, bNum.Click, bSymbol.Click, bDec.Click, bInc.Click, bLeft.Click, bCenter.Click, bRight.Click, bLink.Click, bRLink.Click, bImg.Click, bLine.Click, bBackground.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim ctlSender As Control = CType(sender, Control)
        pColor.Visible = False
        Select Case ctlSender.Name
            Case "bBold"
                wbDesign.Document.ExecCommand("Bold", False, vbNull)
            Case "bItalic"
                wbDesign.Document.ExecCommand("Italic", False, vbNull)
            Case "bUnderline"
                wbDesign.Document.ExecCommand("Underline", False, vbNull)
            Case "bFore"
                ' The panel opens directly below the button that was clicked.
                pColor.Left = pHTMLToolbar.Left + bFore.Left
                pColor.Top = pHTMLToolbar.Top + pHTMLToolbar.Height
                pColor.Visible = True
                ' Tag "F" or "B" tells Colors_Click which colour command to run.
                pColor.Tag = "F"
                pColor.BringToFront()
            Case "bBack"
                pColor.Left = pHTMLToolbar.Left + bBack.Left
                pColor.Top = pHTMLToolbar.Top + pHTMLToolbar.Height
                pColor.Visible = True
                pColor.Tag = "B"
                pColor.BringToFront()
            Case "bNum"
                wbDesign.Document.ExecCommand("InsertOrderedList", False, vbNull)
            Case "bSymbol"
                wbDesign.Document.ExecCommand("InsertUnorderedList", False, vbNull)
            Case "bDec"
                wbDesign.Document.ExecCommand("Outdent", False, vbNull)
            Case "bInc"
                wbDesign.Document.ExecCommand("Indent", False, vbNull)
            Case "bLeft"
                wbDesign.Document.ExecCommand("JustifyLeft", False, vbNull)
            Case "bCenter"
                wbDesign.Document.ExecCommand("JustifyCenter", False, vbNull)
            Case "bRight"
                wbDesign.Document.ExecCommand("JustifyRight", False, vbNull)
            Case "bLink"
                wbDesign.Document.ExecCommand("CreateLink", True, vbNull)
            Case "bRLink"
                wbDesign.Document.ExecCommand("Unlink", False, vbNull)
            Case "bImg"
                wbDesign.Document.ExecCommand("InsertImage", True, vbNull)
            Case "bLine"
                ' A rule is inserted through the clipboard. The preview browser renders the HR,
                ' copies it and pastes it into the design view. This overwrites both the clipboard
                ' and the preview content, and the preview is rebuilt on the next switch to its
                ' tab.
                wbPreview.DocumentText = "<HR>"
                ' The DoEvents calls let each browser step finish before the next command or
                ' keystroke is sent.
                Application.DoEvents()
                wbPreview.Document.ExecCommand("SelectAll", False, vbNull)
                Application.DoEvents()
                wbPreview.Document.ExecCommand("Copy", False, vbNull)
                Application.DoEvents()
                wbDesign.Select()
                SendKeys.Send("^v")
            Case "bBackground"
                cms.Show(bBackground, bBackground.Width, bBackground.Height)
        End Select
    End Sub

    Private Sub HTMLEditor_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The form disposes itself on close, so an instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The tab control sits 9 px below the toolbar with 9 px side and bottom margins.
        tc.Location = New Point(9, ts.Top + ts.Height + 9)
        tc.Size = New Size(Me.ClientSize.Width - 18, Me.ClientSize.Height - tc.Top - 9)

        ' 28 px is left for the tab headers. Source and preview start at the top, so they add back
        ' wbDesign.Top. For example, with tc height 400 and top 20, design gets 352 and source
        ' gets 372.
        wbDesign.Size = New Size(tc.Width - 9, tc.Height - 28 - wbDesign.Top)
        tbSource.Size = New Size(wbDesign.Width, wbDesign.Height + wbDesign.Top)
        wbPreview.Size = tbSource.Size

        tc.Refresh()
    End Sub

    Private Sub tc_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tc.Deselected
        If Not startPath Like "*Debug" Then On Error Resume Next
        _lastTab = e.TabPageIndex
    End Sub

    Private Sub Colors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lWhC.Click, lWh.Click, lSiC.Click, lSi.Click, lRe.Click, lReC.Click, lPuC.Click, lPu.Click, lOl.Click, lOlC.Click, lNa.Click, lNaC.Click, lMa.Click, lMaC.Click, lMore.Click, lLi.Click, lLiC.Click, lGra.Click, lGraC.Click, lGr.Click, lGrC.Click, lFu.Click, lFuC.Click, lBluC.Click, lBlu.Click, lBlC.Click, lBl.Click, lAqC.Click, lAq.Click, lYe.Click, lYeC.Click, lTe.Click, lTeC.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim ctlSender As Control = CType(sender, Control)

        If ctlSender.Name Like "*C" Then
            ' Swatch names end in "C" and pass their BackColor name, such as "Maroon". Text labels
            ' pass their caption instead. pColor.Tag picks the fore or back command.
            wbDesign.Document.ExecCommand(IIf(pColor.Tag.ToString() = "F", "ForeColor", "BackColor").ToString(), False, ctlSender.BackColor.Name)
        ElseIf ctlSender.Name = "lMore" Then
            Dim cdColorPicker As New ColorDialog
            If cdColorPicker.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' RGB packs the colour as R + G*256 + B*65536. For example, RGB(255, 128, 0) =
                ' 33023.
                wbDesign.Document.ExecCommand(IIf(pColor.Tag.ToString() = "F", "ForeColor", "BackColor").ToString(), False, RGB(cdColorPicker.Color.R, cdColorPicker.Color.G, cdColorPicker.Color.B))
            End If
        Else
            wbDesign.Document.ExecCommand(IIf(pColor.Tag.ToString() = "F", "ForeColor", "BackColor").ToString(), False, ctlSender.Text)
        End If

        pColor.Visible = False
    End Sub

    Private Sub All_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbFontName.SelectedIndexChanged, cbFontSize.SelectedIndexChanged, tc.SelectedIndexChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim ctlSender As Control
        ctlSender = CType(sender, Control)
        Select Case ctlSender.Name
            Case "cbFontName"
                wbDesign.Document.ExecCommand("FontName", False, cbFontName.Text)
            Case "cbFontSize"
                Dim iSize As String = String.Empty
                ' Point sizes map to HTML font sizes 1 to 7. A size not listed leaves iSize empty.
                Select Case cbFontSize.Text
                    Case "8"
                        iSize = "1"
                    Case "10"
                        iSize = "2"
                    Case "12"
                        iSize = "3"
                    Case "14"
                        iSize = "4"
                    Case "18"
                        iSize = "5"
                    Case "24"
                        iSize = "6"
                    Case "36"
                        iSize = "7"
                End Select
                wbDesign.Document.ExecCommand("FontSize", False, iSize)
            Case "tc"
                ' Insert actions paste into wbDesign, so they are only offered on the Design tab.
                tsddbInsert.Enabled = tc.SelectedIndex = 0

                ' Each tab reloads from the tab just left, so _lastTab must already hold that
                ' tab's index when this runs. A start value of -1 falls to the Else branches.
                Select Case tc.SelectedIndex
                    Case 0
                        ' Navigation stays off between loads. Every place that replaces
                        ' DocumentText switches it back on and clears the document first.
                        wbDesign.AllowNavigation = True
                        wbDesign.Document.OpenNew(True)
                        If _lastTab = 1 Then
                            wbDesign.DocumentText = tbSource.Text
                        Else
                            wbDesign.DocumentText = wbPreview.DocumentText
                        End If
                    Case 1
                        If _lastTab = 0 Then
                            tbSource.Text = wbDesign.DocumentText
                        Else
                            tbSource.Text = wbPreview.DocumentText
                        End If
                    Case 2
                        If _lastTab = 0 Then
                            wbPreview.DocumentText = wbDesign.DocumentText
                        Else
                            wbPreview.DocumentText = tbSource.Text
                        End If
                End Select
        End Select
    End Sub

    Private Sub InitializeEditor()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim iSize As String = String.Empty
        ' A defSize not listed leaves iSize empty, and the markup then has "size=" with no value.
        Select Case defSize
            Case 8
                iSize = "1"
            Case 10
                iSize = "2"
            Case 12
                iSize = "3"
            Case 14
                iSize = "4"
            Case 18
                iSize = "5"
            Case 24
                iSize = "6"
            Case 36
                iSize = "7"
        End Select
        wbDesign.DocumentText = "<html><body></body></html>"
        wbDesign.DocumentText = "<html><body><font face=""" & defFont & """ size=" & iSize & "></font></body></html>"

        wbDesign.Document.Encoding = "utf-8"

        wbDesign.Document.OpenNew(True)
        wbDesign.AllowNavigation = True

        tbSource.Text = wbDesign.DocumentText
        wbPreview.DocumentText = wbDesign.DocumentText

        cbFontName.Text = defFont
        ' If the value matches a list item, it is selected and SelectedIndexChanged runs the
        ' FontSize command.
        cbFontSize.Text = defSize
    End Sub

    'Load macros
    Private Sub LoadMacros()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim cmdSQL As String = String.Empty
        Dim drMacro As SQLiteDataReader

        For Each submenu As ToolStripMenuItem In tsmiMacro.DropDownItems
            submenu.DropDownItems.Clear()
        Next

        drMacro = ss.RetrieveSet("SELECT name, text, category, preset FROM macros")
        ' A failed query stops here, as its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub

        With drMacro
            If .HasRows Then
                While .Read()
                    ' Non-preset macros ("N") with blank text are skipped. Preset macros are
                    ' always listed.
                    If .GetValue(1).ToString.Trim.Length < 1 And .GetValue(3).ToString = "N" Then Continue While

                    ' The category letter picks the submenu. Rows with any other letter are not
                    ' shown.
                    Select Case .GetValue(2).ToString
                        Case "R"
                            tsmiRec.DropDownItems.Add(.GetValue(0).ToString)
                        Case "S"
                            tsmiSend.DropDownItems.Add(.GetValue(0).ToString)
                        Case "M"
                            tsmiMy.DropDownItems.Add(.GetValue(0).ToString)
                        Case "O"
                            tsmiOth.DropDownItems.Add(.GetValue(0).ToString)
                    End Select
                End While
            End If

            .Close()
        End With

        For Each submenu As ToolStripMenuItem In tsmiMacro.DropDownItems
            ' A submenu with no macros is disabled.
            submenu.Enabled = submenu.DropDownItems.Count > 0
        Next
    End Sub

    Private Sub Macros_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsmiMy.DropDownItemClicked, tsmiSend.DropDownItemClicked, tsmiRec.DropDownItemClicked, tsmiOth.DropDownItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        Clipboard.Clear()
        ' The macro is pasted as "{name}", which replaces the clipboard contents.
        Clipboard.SetText("{" & e.ClickedItem.Text & "}")

        wbDesign.Select()
        SendKeys.Send("^v")
    End Sub

    Private Sub tsmiText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiText.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim r As StreamReader
        Dim s As String
        Dim strPath As String = String.Empty

        Dim odTXT As OpenFileDialog = New OpenFileDialog
        With odTXT
            .Filter = "Text Files (*.txt)|*.txt|HTML Files (*.htm;*.html)|*.htm; *.html|All Files (*.*)|*.*"
            .Multiselect = False
            .ShowDialog()
            strPath = .FileName
        End With

        ' A cancelled dialog leaves FileName empty.
        If strPath.Length < 1 Then Exit Sub

        ' Encoding.Default reads with the system ANSI code page.
        r = New StreamReader(strPath, System.Text.Encoding.Default)
        s = r.ReadToEnd
        r.Close()

        ' HTML files are rendered and copied so the paste keeps their formatting. Other files are
        ' pasted as plain text.
        If Strings.Right(strPath.ToLower(), 4) = ".htm" Or Strings.Right(strPath.ToLower(), 5) = ".html" Then
            wbPreview.DocumentText = s
            Application.DoEvents()
            wbPreview.Document.ExecCommand("SelectAll", False, vbNull)
            Application.DoEvents()
            wbPreview.Document.ExecCommand("Copy", False, vbNull)
            Application.DoEvents()
        Else
            Clipboard.SetText(s)
        End If

        wbDesign.Select()
        SendKeys.Send("^v")
    End Sub

    Private Sub cms_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        cms.Visible = False
        Dim ofd As OpenFileDialog
        Select Case e.ClickedItem.Name
            Case "tsmiPic"
                Dim strPath As String = String.Empty

                ofd = New OpenFileDialog
                With ofd
                    .Filter = "Image Files (*.emf;*.wmf;*.jpg;*.jpeg;*.jfif;*.jpe;*.png;*.bmp;*.dib;*.rle;*.bmz;*.gif;*.gfa;*.emz;*.wmz;*.pcz;*.tif;*.tiff;*.cgm;*.eps;*.pct;*.pict;*.wpg;*.cdr)|*.emf;*.wmf;*.jpg;*.jpeg;*.jfif;*.jpe;*.png;*.bmp;*.dib;*.rle;*.bmz;*.gif;*.gfa;*.emz;*.wmz;*.pcz;*.tif;*.tiff;*.cgm;*.eps;*.pct;*.pict;*.wpg;*.cdr|All Files (*.*)|*.*"
                    .Multiselect = False
                    .ShowDialog()
                    strPath = .FileName
                End With

                If strPath.Length < 1 Then Exit Sub

                ' The background is the local file path as chosen.
                wbDesign.Document.Body.SetAttribute("background", strPath)
            Case "tsmiCol"
                Dim cdColorPicker As New ColorDialog
                If cdColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
                    wbDesign.Document.BackColor = cdColorPicker.Color
                End If
            Case "tsmiSound"
                Dim strMusic As String = String.Empty
                Dim conSound As String = String.Empty
                ofd = New OpenFileDialog
                With ofd
                    .Filter = "Audio Files (*.wav;*.mp3;*.snd;*.au;*.aif;*.aifc;*.aiff;*.wma)|*.wav;*.mp3;*.snd;*.au;*.aif;*.aifc;*.aiff;*.wma|All Files (*.*)|*.*"
                    .Multiselect = False
                    .ShowDialog()
                    strMusic = .FileName
                End With

                If strMusic.Length < 1 Then Exit Sub

                ' The prompt repeats until the input is numeric. Empty input, which includes
                ' Cancel, ends the action. For example, "0" gives loop=infinite and "3" gives
                ' loop=3. CInt rounds fractions, so "2.5" becomes 2.
                Do
                    conSound = InputBox("How many times do you want to play the selected sound (0 = Continuously)?", , "1")
                    If conSound.Length < 1 Then Exit Sub
                Loop Until IsNumeric(conSound)

                ' Any existing BGSOUND is removed first, so at most one sound tag is added by this
                ' menu.
                cms_ItemClicked(tsmiRSound, New ToolStripItemClickedEventArgs(tsmiRSound))

                Dim strHTML As String = wbDesign.DocumentText
                Dim iBodyIndex As Integer = strHTML.ToLower.IndexOf("</body>")
                Application.DoEvents()

                wbDesign.AllowNavigation = True
                wbDesign.Document.OpenNew(True)

                ' The tag goes just before the first closing body tag. If there is none, or it
                ' sits at index 0, the tag is appended at the end.
                If iBodyIndex > 0 Then
                    wbDesign.DocumentText = Strings.Left(strHTML, iBodyIndex) & vbNewLine & "<BGSOUND src=""" & strMusic & """ loop=" & IIf(CInt(conSound) = 0, "infinite", CInt(conSound)).ToString & ">" & vbNewLine & Strings.Right(strHTML, strHTML.Length - iBodyIndex)
                Else
                    wbDesign.DocumentText = strHTML & vbNewLine & "<BGSOUND src=""" & strMusic & """ loop=" & IIf(CInt(conSound) = 0, "infinite", CInt(conSound)).ToString & ">" & vbNewLine
                End If

                Application.DoEvents()
            Case "tsmiRPic"
                wbDesign.Document.Body.SetAttribute("background", "")
            Case "tsmiRCol"
                ' This clears bgColor, the body attribute set through Document.BackColor.
                wbDesign.Document.Body.SetAttribute("bgColor", "")
            Case "tsmiRSound"
                ' Only the first BGSOUND tag is removed, up to the first ">" that follows it.
                Dim iSoundHead As Integer = wbDesign.DocumentText.ToUpper.IndexOf("<BGSOUND")
                If iSoundHead < 0 Then Exit Sub

                Dim strHead As String = Strings.Left(wbDesign.DocumentText, iSoundHead)
                Dim strBody As String = Strings.Right(wbDesign.DocumentText, wbDesign.DocumentText.Length - iSoundHead)

                iSoundHead = strBody.IndexOf(">")
                strBody = strBody.Substring(iSoundHead + 1)

                wbDesign.AllowNavigation = True
                wbDesign.Document.OpenNew(True)
                wbDesign.DocumentText = strHead & strBody
        End Select
    End Sub
End Class
