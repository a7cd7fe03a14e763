' Supplies the main form's help-menu, banner, queue-timer and disposal handlers. Menu clicks are
' dispatched by item name, either to open a configured resource, to run a version check, or to
' show the About dialog. On each tick the timer reads the queue log and shows the files in state Q
' or P as a list in a label. Outside paths ending in Debug, errors are skipped, so a failing step
' continues silently.
Imports System.ComponentModel
Imports System.Net.Mail

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiHHelp.Click, tsmiHRecommend.Click, tsmiHSupport.Click, tsmiHHome.Click, tsmiHFAQ.Click, tsmiHBlog.Click, tsmiHLatest.Click, tsmiHAbout.Click
        ' When startPath ends in Debug, errors are raised normally; otherwise each failing line is
        ' skipped.
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim tsmi As ToolStripMenuItem = sender

        ' Matching on the Name string means a renamed menu item silently falls through every case.
        Select Case tsmi.Name
            Case "tsmiHRecommend"
                SelfService.OpenRes(My.Settings.u_recommend)
            Case "tsmiHLatest"
                SelfService.WaitPrompt("Checking the latest version, please wait...")
                SelfService.CheckLatestVer(False)
                ' Resets the cursor, form and progress label after the check, whatever state it
                ' left them in.
                Cursor.Current = Cursors.Default
                Me.Enabled = True
                lProgress.Visible = False
            Case "tsmiHSupport"
                SelfService.OpenRes(My.Settings.u_support)
            Case "tsmiHHome"
                SelfService.OpenRes(My.Settings.u_home)
            Case "tsmiHHelp"
                SelfService.OpenRes(My.Settings.u_help)
            Case "tsmiHFAQ"
                SelfService.OpenRes(My.Settings.u_faq)
            Case "tsmiHBlog"
                SelfService.OpenRes(My.Settings.u_blog)
            Case "tsmiHAbout"
                About.ShowDialog()
        End Select
    End Sub

    Private Sub tQ_Tick(sender As Object, e As EventArgs) Handles tQ.Tick
        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim output As String = String.Empty
        Dim s = ss.RetrieveSet("SELECT file FROM queuelog WHERE state = 'Q' OR state = 'P'")
        ' A failed query leaves the text as it was; its missing reader would be read for ever.
        If Err.Number <> 0 Then Exit Sub
        With s
            If .HasRows Then
                While .Read
                    output &= .GetValue(0).ToString & ", "
                End While
            End If
            .Close()
        End With

        ' Drops the trailing separator, so "a, b, " becomes "a, b".
        If Strings.Right(output, 2) = ", " Then output = output.Substring(0, output.Length - 2)
        ' An empty or all-blank result shows "None".
        llSQueue.Text = IIf(output.Trim.Length < 1, "None", output).ToString
    End Sub

    Private Sub pbBanner_Click(sender As Object, e As EventArgs) Handles pbBanner.Click
        If Not startPath Like "*Debug" Then On Error Resume Next

        SelfService.OpenRes(My.Settings.u_home)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally runs the base disposal even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
