Partial Public Class Splash
    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        '; PREVENT THE FORM FROM BECOMING DEFORMED.
        Me.Size = pbSplash.Size
    End Sub

    Public Sub New()

        InitializeComponent()
        Dim x86 As String = Nothing
        startPath = Application.StartupPath
        ' A copy that fails, as in a folder the user may not write to, keeps the installed build.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' ProgramFiles(x86) exists only on 64-bit Windows; when it is missing or empty, the 32-bit
        ' SQLite build is copied over System.Data.SQLite.dll instead.
        x86 = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
        If x86 Is Nothing Then
            FileIO.FileSystem.CopyFile(startPath & "\" & "System.Data.SQLite.32.dll", startPath & "\" & "System.Data.SQLite.dll", overwrite:=True)
        ElseIf x86.Length > 0 Then
            FileIO.FileSystem.CopyFile(startPath & "\" & "System.Data.SQLite.64.dll", startPath & "\" & "System.Data.SQLite.dll", overwrite:=True)
        Else
            FileIO.FileSystem.CopyFile(startPath & "\" & "System.Data.SQLite.32.dll", startPath & "\" & "System.Data.SQLite.dll", overwrite:=True)
        End If
    End Sub

End Class
