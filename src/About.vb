Public Class About

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        lVersion.Text = "Version " & MAIN_VER & " (Build " & BUILD_VER & ")"
        lLicense.Text = GetLicenseText(licenseType)
        lCopyright.Text = "Copyright (C) " & copyright
    End Sub

    Private Sub Links_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles llAbout.LinkClicked, llCompany.LinkClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(IIf(CType(sender, Control).Name = llAbout.Name, My.Settings.u_about, My.Settings.u_company).ToString)
    End Sub

    Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_about)
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        OpenRes(My.Settings.u_about)
    End Sub

End Class
