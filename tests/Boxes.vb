' Answers the message boxes that the program's own code shows while a test runs it.
Module Boxes
    ' Runs action; each message box it shows is answered with the button whose caption is answer,
    ' and its text is returned in order.
    Public Function Answer(ByVal caption As String, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' Boxes are found from a pool thread and answered on their own thread, so a box that a
        ' worker thread shows is answered too.
        Dim answered As New HashSet(Of Form)
        Dim t As New Threading.Timer(Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If f.GetType().Name <> "MessageBoxForm" OrElse Not f.IsHandleCreated OrElse Not answered.Add(f) Then Continue For
                                             SyncLock texts
                                                 texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                             End SyncLock
                                             f.BeginInvoke(Sub() f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick())
                                         Next
                                     End Sub, Nothing, 300, 300)
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return texts
    End Function
End Module
