' A dialog that shows the current license and lets the user enter a key. It fills itself from the
' module-wide license fields. A valid key is saved to settings, the display is reloaded, and the
' main form's license label is copied from this one.
Imports System.ComponentModel
Imports TSSIFL.Utility

Public Class ViewUpgradeLicense

    Public Sub New()
        ' Outside a path ending in Debug, runtime errors in the rest of this procedure are skipped
        ' instead of raised. Every handler here starts with the same guard.
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadLicense()
    End Sub

    Private Sub LoadLicense()
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        ' All tier images are hidden first, so that on a reload only the one matched below stays
        ' visible.
        pbFree.Visible = False
        pbPersonal.Visible = False
        pbHome.Visible = False
        pbEnterprise.Visible = False

        lLicense.Text = SelfService.GetLicenseText(licenseType)
        lOffer.Text = SelfService.GetLicenseOffer(licenseType)
        tbUser.Text = licensedUser
        tbComp.Text = licensedCompany
        If licenseType = "F" Then
            tbUser.Text = "Free License for Anybody"
            tbComp.Text = "Free License for Anybody"
        End If
        Select Case licenseType
            Case "F"
                pbFree.Visible = True
            Case "P"
                pbPersonal.Visible = True
            Case "H"
                pbHome.Visible = True
            Case "E"
                pbEnterprise.Visible = True
                ' For "E" the key button is hidden, so no further key can be entered here.
                bInput.Visible = False
        End Select
    End Sub

    Private Sub bInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bInput.Click
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        Dim key As String = InputBox("If you have purchased a license, please input or paste the license key EXACTLY as shown in the license email.").Trim
        ' Cancelling the box or typing only spaces gives an empty string and stops here.
        If key.Length < 1 Then Exit Sub
        If Not General.VerifyKey(key, "AMSFE", licensedCompany, licensedUser, licenseType, canUpgrade, maxVer) Then
            MsgBox("Please input the correct license key.", MsgBoxStyle.Exclamation)
        Else
            My.Settings.key = key
            My.Settings.Save()
            ' Reloading reads the module fields again, and the main form's label then takes the
            ' new text.
            LoadLicense()
            Main.lLicense.Text = lLicense.Text
            MsgBox("Congratulation! Upgraded license successfully, thank you for your support!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.HelpButtonClicked
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        SelfService.OpenRes(My.Settings.u_license)
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        SelfService.OpenRes(My.Settings.u_license)
    End Sub

End Class
