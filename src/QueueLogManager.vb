' Lists rows of the SQLite queuelog table in a list view and lets the user delete a log, open its
' file, queue its email again, or copy its failure details. Filter builds a SELECT from the two
' date pickers and the checked state radio button, then hands it to LoadLog, which refills the
' list. LoadLog keeps the full file path, the reason and the obofailed value in the tags of
' sub-items 6, 7 and 8, and the button handlers later read them back from there. LoadLog shows
' each state letter as a radio button caption, so the button and selection handlers compare
' against those captions.
Imports TSSIFL.Utility
Imports TSSIFL.UIControl
Imports System.ComponentModel

Public Class QueueLogManager

    Private Sub Buttons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOpenFile.Click, bResend.Click, bDel.Click, bFRR.Click
        ' Outside a build whose start path ends in "Debug", any error is skipped and the next line
        ' runs, but a failed delete or re-queue ends the click; in Debug builds errors are raised.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Buttons are told apart by control name. None of the handled buttons is named "bOK", so
        ' the selection check always runs.
        Dim n As String = CType(sender, Control).Name
        If n <> "bOK" Then
            If lv.Items.Count > 0 Then
                If lv.SelectedItems.Count < 1 Then
                    MsgBox("Please select a row to do this.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                MsgBox("No data for this action.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Select Case n
            Case "bDel"
                If MsgBox("Are you sure you want to permanently delete the selected log?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub
                ' The row's own text is the sn that LoadLog put in column 0.
                ss.Modify("DELETE FROM queuelog WHERE sn = " & lv.SelectedItems(0).Text)
                ' Because errors are resumed, this check keeps a row on screen when its delete
                ' failed.
                If Err.Number <> 0 Then Exit Sub
                lv.Items.Remove(lv.SelectedItems(0))
            Case "bOpenFile"
                ' Open Email File
                Dim file As String = lv.SelectedItems(0).SubItems(6).Tag.ToString()

                ' The check uses the full path kept in the tag, not the bare file name shown in
                ' the column.
                If FileIO.FileSystem.FileExists(file) Then
                    TFile.ExecFileFolder(file)
                Else
                    MsgBox(file & ControlChars.NewLine & "does not exist.", MsgBoxStyle.Exclamation)
                End If
            Case "bResend"
                ' Resend this email
                With lv.SelectedItems(0)
                    ' A non-empty message from FileChecker stops the resend and is shown
                    ' unchanged.
                    Dim Message As String = FileChecker(.SubItems(6).Tag.ToString())
                    If Message.Length > 0 Then
                        MsgBox(Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    Else
                        ' Column 7 holds the caption text, not the state letter, so the comparison
                        ' uses the radio button captions.
                        If InStrings(.SubItems(7).Text, {rbSuccess.Text, rbPS.Text}) Then
                            If MsgBox("This email had been sent (partial) successfully, are you sure you want to resend it?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub
                        End If

                        ' Insertion is skipped when the same file, compared case-insensitively,
                        ' already has a row planned for the current minute. For example, two
                        ' clicks at 10:15 add one row. Single quotes in the path are doubled for
                        ' the SQL literal.
                        If ss.Count("queuelog", "LOWER(file) = '" & lv.SelectedItems(0).SubItems(6).Tag.ToString().ToLower().Replace("'", "''") & "' AND plantime = '" & Format(Now, "yyyy-MM-dd HH:mm") & "'") < 1 Then
                            ' compose a new queue
                            Dim sn As String = ss.Retrieve1V("SELECT IFNULL(MAX(sn), 0) + 1 FROM queuelog")
                            ' The new row copies subject and file from the selected row and starts
                            ' fresh with state Q, times 0 and plantime set to now, to the minute.
                            ' Its sn is the highest existing sn plus one, or 1 when the table is
                            ' empty.
                            Dim sql As String = "INSERT INTO queuelog(sn, plantime, starttime, endtime, account, subject, file, state, reason, times, obofailed) SELECT " & sn & ", '" & Format(Now, "yyyy-MM-dd HH:mm") & "', '', '', '', subject, file, 'Q', '', 0, '' FROM queuelog WHERE sn = " & lv.SelectedItems(0).Text
                            ' Clearing first stops an earlier, ignored error from aborting the
                            ' insert check.
                            Err.Clear()
                            ss.Modify(sql)
                            If Err.Number <> 0 Then Exit Sub
                        End If

                        ' The list is reloaded so the new row appears if the current filters admit
                        ' it.
                        Filter()

                        MsgBox("This email has been added to the queue again.", MsgBoxStyle.Information)
                    End If
                End With
            Case "bFRR"
                ' Copy the FRR value
                Dim FRR As String = lv.SelectedItems(0).SubItems(8).Tag.ToString().Trim()
                Dim reason As String = lv.SelectedItems(0).SubItems(7).Tag.ToString().Trim()
                If (FRR.Length + reason.Length) < 1 Then
                    MsgBox("No failed recipients (OBO) and reason information for this email.", MsgBoxStyle.Information)
                Else
                    ' IIf returns Object, hence the ToString calls. A missing part is shown as
                    ' "None".
                    Dim info As String = "* Failed Reason:" & ControlChars.NewLine & IIf(reason.Length < 1, "None", reason).ToString() & ControlChars.NewLine & ControlChars.NewLine & "* Failed Recipients (Only for One by One Mode):" & ControlChars.NewLine & IIf(FRR.Length < 1, "None", FRR).ToString()
                    If MsgBox(info & ControlChars.NewLine & ControlChars.NewLine & "Please click <OK> to copy above text.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                        ' The clipboard is cleared first, so only this text remains on it.
                        Clipboard.Clear()
                        Clipboard.SetText(info)
                    End If
                End If
        End Select
    End Sub

    Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The help button and F1 both open the same resource.
        OpenRes(My.Settings.u_log)
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_log)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The default window is the last 30 days up to today.
        dtpF.Value = Now.AddDays(-30)
        dtpT.Value = Now
        rbAll.Checked = True
        ' In SQLite, SUBSTR(plantime, 0, 11) yields the first 10 characters, so "yyyy-MM-dd HH:mm"
        ' is cut to "yyyy-MM-dd". Rows with an empty or null plantime are always listed.
        LoadLog("SELECT sn, plantime, starttime, endtime, account, subject, file, state, reason, times, obofailed FROM queuelog WHERE SUBSTR(plantime, 0, 11) BETWEEN '" & Format(dtpF.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpT.Value, "yyyy-MM-dd") & "' OR LENGTH(TRIM(IFNULL(plantime, ''))) = 0")
    End Sub

    Private Sub lv_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv.ColumnClick
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' This method would sort the items by the clicked column
        If (lv.Sorting = SortOrder.Ascending) Then
            ' Each click flips the order, whichever column was clicked.
            lv.Sorting = SortOrder.Descending
        Else
            lv.Sorting = SortOrder.Ascending
        End If
        lv.ListViewItemSorter = New ListViewItemComparer(e.Column, lv.Sorting)
    End Sub

    Private Sub LoadLog(ByVal sql As String)
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' This method would query and load logs of queues executed
        lv.Items.Clear()
        ' The sorter is removed while rows are added and set again at the end.
        lv.ListViewItemSorter = Nothing
        Dim r As SQLite.SQLiteDataReader = ss.RetrieveSet(sql)
        ' A failed query leaves the list empty; its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        If r.HasRows Then
            Dim li As ListViewItem

            While r.Read()
                ' Column layout: 0 sn, 1 subject, 2 plantime, 3 starttime, 4 endtime, 5 account, 6
                ' file name, 7 state, 8 times.
                li = lv.Items.Add(r.GetValue(0).ToString())
                ' Without this setting, the state colour set below would not apply to a single
                ' sub-item.
                li.UseItemStyleForSubItems = False
                li.SubItems.Add(r.GetValue(5).ToString())
                li.SubItems.Add(r.GetValue(1).ToString())
                li.SubItems.Add(r.GetValue(2).ToString())
                li.SubItems.Add(r.GetValue(3).ToString())
                li.SubItems.Add(r.GetValue(4).ToString())
                li.SubItems.Add(New IO.FileInfo(r.GetValue(6).ToString()).Name)
                ' Only the file name is shown; the full path is kept here for opening and
                ' resending.
                li.SubItems(6).Tag = r.GetValue(6)
                li.SubItems.Add(r.GetValue(7).ToString())
                li.SubItems.Add(r.GetValue(9).ToString())
                li.SubItems(7).Tag = r.GetValue(8)
                li.SubItems(8).Tag = r.GetValue(10)

                ' The colour is chosen from the raw letter, before the letter is replaced by a
                ' caption.
                If li.SubItems(7).Text = "S" Then
                    li.SubItems(7).ForeColor = Color.Blue
                ElseIf li.SubItems(7).Text = "F" Then
                    li.SubItems(7).ForeColor = Color.Red
                End If

                Select Case li.SubItems(7).Text
                    Case "Q"
                        li.SubItems(7).Text = rbQueue.Text
                    Case "P"
                        li.SubItems(7).Text = rbSending.Text
                    Case "S"
                        li.SubItems(7).Text = rbSuccess.Text
                    Case "F"
                        li.SubItems(7).Text = rbFailure.Text
                    Case "A"
                        li.SubItems(7).Text = rbPS.Text
                End Select
            End While
        End If
        r.Close()
        ' The list is reinstated sorted ascending by column 0.
        lv.ListViewItemSorter = New ListViewItemComparer(0, SortOrder.Ascending)
        ' Selecting the first row raises SelectedIndexChanged, which sets which buttons are
        ' enabled.
        If lv.Items.Count > 0 Then lv.Items(0).Selected = True
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' A double-click follows the same path as the Open File button, including the selection
        ' checks.
        Buttons_Click(bOpenFile, e)
    End Sub

    Private Sub lv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' With nothing selected, the buttons keep their previous enabled state.
        If lv.SelectedItems.Count < 1 Then Exit Sub

        With lv.SelectedItems(0)
            ' Rows that are queued or sending cannot be deleted or resent. Failure details exist
            ' only for failed or partially successful rows.
            bDel.Enabled = Not InStrings(.SubItems(7).Text, {rbQueue.Text, rbSending.Text})
            bResend.Enabled = bDel.Enabled
            bFRR.Enabled = InStrings(.SubItems(7).Text, {rbFailure.Text, rbPS.Text})
        End With
    End Sub

    Private Sub t_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles t.Tick
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Each tick reloads the list, so state changes made elsewhere show up.
        Filter()
    End Sub

    Private Sub Filter()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim s As String = String.Empty, sql As String = "SELECT sn, plantime, starttime, endtime, account, subject, file, state, reason, times, obofailed FROM queuelog"
        ' With All checked, s stays empty and no state condition is added.
        If rbQueue.Checked Then
            s = "Q"
        ElseIf rbSending.Checked Then
            s = "P"
        ElseIf rbPS.Checked Then
            s = "A"
        ElseIf rbSuccess.Checked Then
            s = "S"
        ElseIf rbFailure.Checked Then
            s = "F"
        End If

        ' The parentheses keep the empty-plantime case inside the date test. For example, with
        ' Failure checked, rows with an empty plantime must still have state F.
        sql &= " WHERE (SUBSTR(plantime, 0, 11) BETWEEN '" & Format(dtpF.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpT.Value, "yyyy-MM-dd") & "' OR LENGTH(TRIM(IFNULL(plantime, ''))) = 0)"
        If s.Length > 0 Then sql &= " AND state = '" & s & "'"
        LoadLog(sql)
    End Sub

    Private Sub DTPs_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpF.ValueChanged, dtpT.ValueChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Every date change reloads the list at once.
        Filter()
    End Sub

    Private Sub RBs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged, rbQueue.CheckedChanged, rbSending.CheckedChanged, rbSuccess.CheckedChanged, rbFailure.CheckedChanged, rbPS.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Switching radio buttons raises CheckedChanged on both the cleared and the checked
        ' button, so the list is loaded twice.
        Filter()
    End Sub

End Class
