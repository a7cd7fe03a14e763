' Answers the message boxes that the program's own code shows while a test runs it.
Module Boxes
    ' Runs action; each message box it shows is answered with the button whose caption is given
    ' (else its first button), and its text is returned in order.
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
                                             f.BeginInvoke(Sub() f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Text.Replace("&", "") <> caption).First().PerformClick())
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

Module Dialogs
    ' Runs action; when a form of type T opens, handler runs on that form's thread, once.
    Public Sub WhenShown(Of T As Form)(ByVal handler As Action(Of T), ByVal action As Action)
        Dim done As Boolean = False, shown As T = Nothing
        Dim tm As New Threading.Timer(Sub()
                                          Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.IsHandleCreated)
                                          If f Is Nothing OrElse done Then Exit Sub
                                          done = True
                                          shown = f
                                          f.BeginInvoke(Sub()
                                                          Try
                                                              handler(f)
                                                          Catch ex As Exception
                                                              Console.WriteLine(ex)
                                                          End Try
                                                      End Sub)
                                      End Sub, Nothing, 500, 300)
        Try
            action()
        Finally
            tm.Dispose()
            ' Disposed here, on its own thread, rather than by a finalizer at exit.
            If shown IsNot Nothing Then shown.Dispose()
        End Try
        Assert.True(done, GetType(T).Name & " was not shown.")
    End Sub

    ' Raises a control's Click or a link's LinkClicked as a user's click does.
    Public Sub Click(ByVal c As Object)
        If TypeOf c Is LinkLabel Then
            Dim ll As LinkLabel = DirectCast(c, LinkLabel)
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ll, {New LinkLabelLinkClickedEventArgs(ll.Links(0))})
        ElseIf TypeOf c Is ToolStripItem Then
            DirectCast(c, ToolStripItem).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    Public Function Explored() As String
        Threading.Thread.Sleep(1000)
        Return File.ReadAllText(Environment.GetEnvironmentVariable("AMSFE_EXPLORER_LOG"))
    End Function
End Module
