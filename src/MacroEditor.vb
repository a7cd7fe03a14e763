''' <summary>
''' Lets the user add a macro or edit one chosen in Main.lvMacros, storing it in the macros table
''' through ss and mirroring it into that list. Load reads the mode from the list's Tag, and the
''' window title then carries it, since CheckData and Save both test for "Add Macro". Each save
''' button runs Save, which calls CheckData before any write and changes the list only after a write
''' that raised no error.
''' </summary>
Public Class MacroEditor
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Me_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Outside a startup folder ending in Debug, errors are skipped and the handler carries on;
        ' inside it they surface.
        If startPath Like "*Debug" = False Then On Error Resume Next
        OpenRes(My.Settings.u_macro_editor)
    End Sub
    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If startPath Like "*Debug" = False Then On Error Resume Next
        OpenRes(My.Settings.u_macro_editor)
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim item As ListViewItem
        ' Tag holds "A" for adding; otherwise it holds the ListViewItem to edit, whose subitems 1
        ' and 2 are the text and category.
        If Main.lvMacros.Tag.ToString = "A" Then
            Me.Text = "Add Macro" : tbName.Text = "" : tbText.Text = "" : cbCate.SelectedIndex = 0 : tbName.Select()
        Else
            item = Main.lvMacros.Tag : Me.Text = "Edit Macro - " & item.Text : tbName.Text = item.Text : tbText.Text = item.SubItems(1).Text : cbCate.Text = item.SubItems(2).Text : tbText.Select()
        End If
    End Sub
    Private Sub Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSA.Click, bSC.Click
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim clicked As Control = DirectCast(sender, Control)
        If Save() = True Then
            ' bSA saves and clears the form for another entry; resetting the title puts the form
            ' in add mode even after an edit.
            If clicked.Name = "bSA" Then
                Me.Text = "Add Macro" : tbName.Text = "" : tbText.Text = "" : cbCate.SelectedIndex = 0 : tbName.Focus()
            Else
                Close()
            End If
        End If
    End Sub
    Private Sub Editor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbText.GotFocus, tbName.GotFocus
        If startPath Like "*Debug" = False Then On Error Resume Next
        DirectCast(sender, System.Windows.Forms.TextBox).SelectAll()
    End Sub
    Private Function CheckData() As Boolean
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim listed% : Dim iItem As ListViewItem

        If tbName.Text.Trim.Length = 0 Or tbText.Text.Trim.Length = 0 Then MsgBox("Please provide [Macro Name] and [Actual Text] fields.", MsgBoxStyle.Information) : tbName.Focus() : Exit Function
        For Each iItem In Main.lvMacros.Items
            If iItem.Text = tbName.Text.Trim Then listed = 1 : Exit For
        Next

        ' A name found in the table or in the list counts as taken: one table row plus one list
        ' match gives 2, while a free name gives 0 + 0.
        If ss.Count("macros", "'" & tbName.Text.Trim.Replace("'", "''") & "' = name") + listed > 0 Then
            If Me.Text = "Add Macro" Then
                MsgBox("This macro already exists, please change it and try again.", MsgBoxStyle.Information) : tbName.Focus()
                Exit Function
            ElseIf tbName.Text.Trim.ToLower <> Main.lvMacros.SelectedItems(0).Text.ToLower Then
                MsgBox("This macro already exists, please change it and try again.", MsgBoxStyle.Information) : tbName.Focus()
                Exit Function
            End If
        End If

        CheckData = True
    End Function
    Private Function Save() As Boolean
        If startPath Like "*Debug" = False Then On Error Resume Next
        If CheckData() = False Then Exit Function
        ' What CheckData skipped is cleared, so Err tells only of a failed write below.
        Err.Clear()

        ' Index 0 is stored as "M" and any other index as "O", while the list shows the combo's
        ' own text.
        Dim cate$ = IIf(cbCate.SelectedIndex = 0, "M", "O").ToString, Item As ListViewItem

        If Me.Text = "Add Macro" Then
            ss.Modify("INSERT INTO macros(name, text, category, preset) SELECT '" & tbName.Text.Trim.Replace("'", "''") & "', '" & tbText.Text.Trim.Replace("'", "''") & "', '" & cate & "', 'N'")
            If Err.Number <> 0 Then Exit Function
            Item = New ListViewItem(tbName.Text.Trim) : Item.SubItems.Add(tbText.Text.Trim) : Item.SubItems.Add(cbCate.Text)
            Main.lvMacros.Items.Add(Item)
        Else
            Dim str$ = "UPDATE macros SET text = '"
            ' The WHERE clause uses the item's old name, so a rename finds its row before the list
            ' item is changed below.
            Item = Main.lvMacros.SelectedItems(0) : str &= tbText.Text.Trim.Replace("'", "''") & "', name = '" & tbName.Text.Trim.Replace("'", "''") & "', category = '" & cate & "' WHERE '" & Item.Text.Replace("'", "''") & "' = name"
            ss.Modify(str)
            If Err.Number <> 0 Then Exit Function
            Item.Text = tbName.Text.Trim : Item.SubItems(1).Text = tbText.Text.Trim : Item.SubItems(2).Text = cbCate.Text
        End If
        Return True
    End Function
End Class
