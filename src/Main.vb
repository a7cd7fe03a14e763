' Builds the main window as a tabbed form and handles three things on it: a help request, an
' attempt to close the form, and the two buttons under the preferences tab. Each control field is
' declared WithEvents, which lets the handlers further down bind to its events with Handles
' clauses. Every handler shown switches to On Error Resume Next unless startPath ends in "Debug",
' so outside such a path a failing call is skipped instead of raised. Closing asks for
' confirmation unless upgradeExit is set, and CheckSettings must pass before preferences are
' saved.
Imports TALMELIX.Foundation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Declaration"

    Dim _setPos As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields are what the Handles clauses in this class bind to, so a control
    ''' named in a Handles clause must stay declared WithEvents or the class no longer compiles.
    ''' </summary>
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpEmails As System.Windows.Forms.TabPage
    Friend WithEvents tpInterfaces As System.Windows.Forms.TabPage
    Friend WithEvents clb As System.Windows.Forms.CheckedListBox
    Friend WithEvents bEFDel As System.Windows.Forms.Button
    Friend WithEvents bEFAddFolder As System.Windows.Forms.Button
    Friend WithEvents lInterfacesTips As System.Windows.Forms.Label
    Friend WithEvents llInterfaces As System.Windows.Forms.LinkLabel
    Friend WithEvents tpMacros As System.Windows.Forms.TabPage
    Friend WithEvents tpSMTPs As System.Windows.Forms.TabPage
    Friend WithEvents tpProxies As System.Windows.Forms.TabPage
    Friend WithEvents lNormalMacro As System.Windows.Forms.Label
    Friend WithEvents lGrayMacro As System.Windows.Forms.Label
    Friend WithEvents bMDel As System.Windows.Forms.Button
    Friend WithEvents bMEdit As System.Windows.Forms.Button
    Friend WithEvents bMAdd As System.Windows.Forms.Button
    Friend WithEvents lvMacros As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chText As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCate As System.Windows.Forms.ColumnHeader
    Friend WithEvents t As System.Windows.Forms.Timer
    Friend WithEvents bSADefault As System.Windows.Forms.Button
    Friend WithEvents bSADel As System.Windows.Forms.Button
    Friend WithEvents bSACopy As System.Windows.Forms.Button
    Friend WithEvents bSAEdit As System.Windows.Forms.Button
    Friend WithEvents bSAAdd As System.Windows.Forms.Button
    Friend WithEvents lvSMTPs As System.Windows.Forms.ListView
    Friend WithEvents chServer As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPort As System.Windows.Forms.ColumnHeader
    Friend WithEvents chEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmsSA As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbProxy As System.Windows.Forms.CheckBox
    Friend WithEvents bPSDefault As System.Windows.Forms.Button
    Friend WithEvents bPSDel As System.Windows.Forms.Button
    Friend WithEvents bPSCopy As System.Windows.Forms.Button
    Friend WithEvents bPSEdit As System.Windows.Forms.Button
    Friend WithEvents bPSAdd As System.Windows.Forms.Button
    Friend WithEvents lvProxies As System.Windows.Forms.ListView
    Friend WithEvents chAddr As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPSPort As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents lSMTPsTips As System.Windows.Forms.Label
    Friend WithEvents bPSTest As System.Windows.Forms.Button
    Friend WithEvents bSATest As System.Windows.Forms.Button
    Friend WithEvents tpPreferences As System.Windows.Forms.TabPage
    Friend WithEvents rbPTray As System.Windows.Forms.RadioButton
    Friend WithEvents rbPNormal As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ni As System.Windows.Forms.NotifyIcon
    Friend WithEvents bPSave As System.Windows.Forms.Button
    Friend WithEvents bPRestore As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSize As System.Windows.Forms.ComboBox
    Friend WithEvents cbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbSend As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbCC As System.Windows.Forms.TextBox
    Friend WithEvents cbCCMe As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents nudTryTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTryInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudOBOInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents bMCopy As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lEmails As System.Windows.Forms.Label
    Friend WithEvents lInterfaces As System.Windows.Forms.Label
    Friend WithEvents lMacros As System.Windows.Forms.Label
    Friend WithEvents lSMTPs As System.Windows.Forms.Label
    Friend WithEvents lProxies As System.Windows.Forms.Label
    Friend WithEvents lPreferences As System.Windows.Forms.Label
    Friend WithEvents lLeft As System.Windows.Forms.Label
    Friend WithEvents lMiddle As System.Windows.Forms.Label
    Friend WithEvents lStart As System.Windows.Forms.Label
    Friend WithEvents tpStart As System.Windows.Forms.TabPage
    Friend WithEvents lRight As System.Windows.Forms.Label
    Friend WithEvents lButtom As System.Windows.Forms.Label
    Friend WithEvents lEmailsTips As System.Windows.Forms.Label
    Friend WithEvents bEFOpen As System.Windows.Forms.Button
    Friend WithEvents lMacrosTips As System.Windows.Forms.Label
    Friend WithEvents pbBanner As System.Windows.Forms.PictureBox
    Friend WithEvents lPreferencesArea As System.Windows.Forms.Label
    Friend WithEvents lTools As System.Windows.Forms.Label
    Friend WithEvents llEditor As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bHelp As System.Windows.Forms.Button
    Friend WithEvents bLicense As System.Windows.Forms.Button
    Friend WithEvents cmsLicense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiLBuy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLRetrieve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiHHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHRecommend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHFAQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHLatest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents llChecker As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents llSSMTPs As System.Windows.Forms.LinkLabel
    Friend WithEvents llSWrite As System.Windows.Forms.LinkLabel
    Friend WithEvents llSAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents lLicense As System.Windows.Forms.Label
    Friend WithEvents llSMacros As System.Windows.Forms.LinkLabel
    Friend WithEvents llSProxies As System.Windows.Forms.LinkLabel
    Friend WithEvents llSPreferences As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents llSChecker As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents llSEditor As System.Windows.Forms.LinkLabel
    Friend WithEvents llSLog As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents llLog As System.Windows.Forms.LinkLabel
    Friend WithEvents llSQueue As System.Windows.Forms.LinkLabel
    Friend WithEvents tQ As System.Windows.Forms.Timer
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tsmiHBlog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

#End Region

#Region "Help Requested"

    ''' <summary>
    ''' Pressing F1 while the form is active raises HelpRequested; the handler passes the u_help
    ''' setting to OpenRes and does not touch hlpevent.
    ''' </summary>
    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Like "*Debug" is true only when startPath ends with Debug: a path ending in \bin\Debug
        ' matches, but one ending in \bin\Release does not, and under the default Option Compare
        ' Binary a lower-case "debug" does not match either. When there is no match, On Error
        ' Resume Next stays in force for the rest of this procedure.
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_help)
    End Sub

#End Region

#Region "Form Closing"

    ''' <summary>
    ''' Runs for every close attempt on the form, and setting e.Cancel is the only way the handler
    ''' keeps the window open.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' When upgradeExit is True the prompt is skipped entirely and the form closes without
        ' asking; any other value leads to the confirmation dialog.
        If upgradeExit = False Then
            ' The style adds Question (32) and YesNoCancel (3) into 35. Only a Yes answer lets the
            ' close continue; No, Cancel and dismissing the box all return something other than
            ' vbYes and cancel it. Passing Nothing as the title leaves the dialog with its default
            ' caption.
            If MsgBox("Are you sure you want to exit Auto Mail Sender File Edition?", MsgBoxStyle.Question + vbYesNoCancel, Nothing) <> vbYes Then
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region "Preferences Tab"

#Region "Bottom Buttons"

    '---------------------------
    'Preferences TAB PAGE buttons
    '---------------------------

    Private Sub PreferencesButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPSave.Click, bPRestore.Click
        ' Errors are suppressed outside a "Debug" start path, so a failing save or reset gives no
        ' message there.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Both buttons share this handler and are told apart by Control.Name, so the case strings
        ' below must match the designer names exactly; a renamed button would fall through the
        ' Select and its click would do nothing. DirectCast requires sender to be a Control, which
        ' both buttons are.
        Select Case DirectCast(sender, Control).Name

            Case "bPSave"
                ' SaveSettings runs only when CheckSettings returns True; a False result ends the
                ' click without saving anything.
                If CheckSettings() = True Then
                    SaveSettings()
                End If

            Case "bPRestore"
                ' Only a Yes answer resets; No, Cancel or closing the box leave every setting
                ' exactly as it was.
                If MsgBox("Are you sure you want to reset all settings to the default values?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                    ' The three calls run in a fixed order, InitSettings first, then ReadSettings,
                    ' then LoadSettings. With error suppression active, a failure in one of them
                    ' does not stop the next one from running.
                    InitSettings()

                    ReadSettings()

                    LoadSettings()

                End If

        End Select
    End Sub

#End Region

#End Region

End Class
