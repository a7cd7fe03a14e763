' Sets up and tears down the application around its run. Startup connects ss to the database file
' in startPath, exiting if that fails. It then launches the wrapper process if none is running,
' builds ov from the connected ss, reads settings and verifies the license, and finally starts the
' background checks and the searcher and emailer threads. Shutdown aborts those two threads,
' disconnects ss, and kills a running wrapper process.
Namespace My
Partial Friend Class MyApplication
    Private Sub Me_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
        ' Errors are ignored unless startPath ends in Debug, so a failing step does not stop the
        ' rest of shutdown.
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If
        searcherThread.Abort()
        emailerThread.Abort()
        ss.Disconnect()

        Dim procs As Process() = Process.GetProcesses
        For Each p As Process In procs
            ' Exit For stops after the first match, so only one wrapper process is killed.
            If p.ProcessName.ToLower = "amsfewrapper" Then : p.Kill() : Exit For : End If
        Next
    End Sub
    Private Sub Me_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If

        My.Settings.Upgrade()
        With ss
            .DbFile = startPath & "\amsfe.db"
            .DbPwd = "<DB_PASSWORD>"
            ' If the connection fails, End terminates the program before ov or any thread is
            ' created.
            If Not .Connect() Then
                MsgBox("Application database file was lost or broken, please check the following file:" & vbCrLf & .DbFile & vbCrLf & vbCrLf & _
                       "Auto Mail Sender File Edition will stop execution immediately!", _
                       MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground)
                End
            End If
        End With

        'Shell amsfewrapper
        If Process.GetProcessesByName("amsfewrapper").Length < 1 Then _
            Shell(startPath & "\amsfewrapper.exe " & Process.GetCurrentProcess.ProcessName & ".exe", AppWinStyle.MinimizedFocus, False, -1)

        'Launch OV
        ov = New TSSIFL.Utility.OV(ss, Nothing, "")

        'Read App Settings
        ReadSettings()

        'License Verification
        TSSIFL.Utility.General.VerifyKey(My.Settings.key, "AMSFE", licensedCompany, licensedUser, licenseType, canUpgrade, maxVer)

        'Version Control
        VersionControl()

        'Startup Checkings
        Dim chkC As New Threading.Thread(AddressOf CheckConnection)
        chkC.Start()

        ' Both checks run on their own threads so startup does not wait for them.
        Dim chkV As New Threading.Thread(AddressOf CheckLatestVerOnStartup)
        chkV.Start()

        'Launch the tread-related functions
        searcherThread = New Threading.Thread(AddressOf Searcher.Start)
        searcherThread.Start()
        emailerThread = New Threading.Thread(AddressOf Emailer.Start)
        emailerThread.Start()

    End Sub
    Private Sub CheckLatestVerOnStartup()
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If
        CheckLatestVer(True)
    End Sub
End Class
End Namespace
