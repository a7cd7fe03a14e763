<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProxyEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbAddr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbPort = New System.Windows.Forms.TextBox()
        Me.cbProtocol = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbAuth = New System.Windows.Forms.CheckBox()
        Me.lUser = New System.Windows.Forms.Label()
        Me.tbUser = New System.Windows.Forms.TextBox()
        Me.lPasswd = New System.Windows.Forms.Label()
        Me.tbPasswd = New System.Windows.Forms.TextBox()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bSC = New System.Windows.Forms.Button()
        Me.bSA = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Proxy &Server"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAddr
        '
        Me.tbAddr.Location = New System.Drawing.Point(88, 9)
        Me.tbAddr.Name = "tbAddr"
        Me.tbAddr.Size = New System.Drawing.Size(95, 20)
        Me.tbAddr.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Port"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPort
        '
        Me.tbPort.Location = New System.Drawing.Point(230, 9)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(95, 20)
        Me.tbPort.TabIndex = 3
        '
        'cbProtocol
        '
        Me.cbProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProtocol.FormattingEnabled = True
        Me.cbProtocol.Items.AddRange(New Object() {"Socks5"})
        Me.cbProtocol.Location = New System.Drawing.Point(396, 9)
        Me.cbProtocol.Name = "cbProtocol"
        Me.cbProtocol.Size = New System.Drawing.Size(95, 21)
        Me.cbProtocol.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "P&rotocol"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAuth
        '
        Me.cbAuth.AutoSize = True
        Me.cbAuth.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAuth.Location = New System.Drawing.Point(41, 41)
        Me.cbAuth.Name = "cbAuth"
        Me.cbAuth.Size = New System.Drawing.Size(142, 17)
        Me.cbAuth.TabIndex = 6
        Me.cbAuth.Text = "Aut&hentication Required"
        Me.cbAuth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAuth.UseVisualStyleBackColor = True
        '
        'lUser
        '
        Me.lUser.AutoSize = True
        Me.lUser.Enabled = False
        Me.lUser.Location = New System.Drawing.Point(192, 43)
        Me.lUser.Name = "lUser"
        Me.lUser.Size = New System.Drawing.Size(29, 13)
        Me.lUser.TabIndex = 7
        Me.lUser.Text = "&User"
        Me.lUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUser
        '
        Me.tbUser.Enabled = False
        Me.tbUser.Location = New System.Drawing.Point(230, 39)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.Size = New System.Drawing.Size(95, 20)
        Me.tbUser.TabIndex = 8
        '
        'lPasswd
        '
        Me.lPasswd.AutoSize = True
        Me.lPasswd.Enabled = False
        Me.lPasswd.Location = New System.Drawing.Point(334, 43)
        Me.lPasswd.Name = "lPasswd"
        Me.lPasswd.Size = New System.Drawing.Size(53, 13)
        Me.lPasswd.TabIndex = 9
        Me.lPasswd.Text = "Pass&word"
        Me.lPasswd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPasswd
        '
        Me.tbPasswd.Enabled = False
        Me.tbPasswd.Location = New System.Drawing.Point(396, 39)
        Me.tbPasswd.Name = "tbPasswd"
        Me.tbPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPasswd.Size = New System.Drawing.Size(95, 20)
        Me.tbPasswd.TabIndex = 10
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(409, 78)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(82, 27)
        Me.bCancel.TabIndex = 13
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bSC
        '
        Me.bSC.Location = New System.Drawing.Point(318, 78)
        Me.bSC.Name = "bSC"
        Me.bSC.Size = New System.Drawing.Size(82, 27)
        Me.bSC.TabIndex = 12
        Me.bSC.Text = "Save && &Close"
        Me.bSC.UseVisualStyleBackColor = True
        '
        'bSA
        '
        Me.bSA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSA.Location = New System.Drawing.Point(227, 78)
        Me.bSA.Name = "bSA"
        Me.bSA.Size = New System.Drawing.Size(82, 27)
        Me.bSA.TabIndex = 11
        Me.bSA.Text = "Sa&ve && Add"
        Me.bSA.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(-51, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(600, 1)
        Me.Label4.TabIndex = 39
        '
        'ProxyEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(499, 113)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bSC)
        Me.Controls.Add(Me.bSA)
        Me.Controls.Add(Me.cbAuth)
        Me.Controls.Add(Me.cbProtocol)
        Me.Controls.Add(Me.tbPasswd)
        Me.Controls.Add(Me.lPasswd)
        Me.Controls.Add(Me.tbPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbUser)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lUser)
        Me.Controls.Add(Me.tbAddr)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProxyEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proxy Server Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbPort As System.Windows.Forms.TextBox
    Friend WithEvents cbProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbAuth As System.Windows.Forms.CheckBox
    Friend WithEvents lUser As System.Windows.Forms.Label
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents lPasswd As System.Windows.Forms.Label
    Friend WithEvents tbPasswd As System.Windows.Forms.TextBox
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bSC As System.Windows.Forms.Button
    Friend WithEvents bSA As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
