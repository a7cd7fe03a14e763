<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMTPEditor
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
    Me.bCancel = New System.Windows.Forms.Button
    Me.bSC = New System.Windows.Forms.Button
    Me.bSA = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.tbSEmail = New System.Windows.Forms.TextBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.tbSDisp = New System.Windows.Forms.TextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.tbRRREmail = New System.Windows.Forms.TextBox
    Me.Label10 = New System.Windows.Forms.Label
    Me.tbRRRDisp = New System.Windows.Forms.TextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.tbRREmail = New System.Windows.Forms.TextBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.tbRRDisp = New System.Windows.Forms.TextBox
    Me.Label13 = New System.Windows.Forms.Label
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.tbEmail = New System.Windows.Forms.TextBox
    Me.tbPasswd = New System.Windows.Forms.TextBox
    Me.tbDisp = New System.Windows.Forms.TextBox
    Me.lPasswd = New System.Windows.Forms.Label
    Me.tbUser = New System.Windows.Forms.TextBox
    Me.lUser = New System.Windows.Forms.Label
    Me.cbAuth = New System.Windows.Forms.CheckBox
    Me.rbTLS = New System.Windows.Forms.RadioButton
    Me.rbSSL = New System.Windows.Forms.RadioButton
    Me.rbNone = New System.Windows.Forms.RadioButton
    Me.Label3 = New System.Windows.Forms.Label
    Me.tbPort = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.tbServer = New System.Windows.Forms.TextBox
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.SuspendLayout()
    '
    'bCancel
    '
    Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.bCancel.Location = New System.Drawing.Point(451, 351)
    Me.bCancel.Name = "bCancel"
    Me.bCancel.Size = New System.Drawing.Size(81, 27)
    Me.bCancel.TabIndex = 35
    Me.bCancel.Text = "Cancel"
    Me.bCancel.UseVisualStyleBackColor = True
    '
    'bSC
    '
    Me.bSC.Location = New System.Drawing.Point(361, 351)
    Me.bSC.Name = "bSC"
    Me.bSC.Size = New System.Drawing.Size(81, 27)
    Me.bSC.TabIndex = 34
    Me.bSC.Text = "Save && &Close"
    Me.bSC.UseVisualStyleBackColor = True
    '
    'bSA
    '
    Me.bSA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bSA.Location = New System.Drawing.Point(271, 351)
    Me.bSA.Name = "bSA"
    Me.bSA.Size = New System.Drawing.Size(81, 27)
    Me.bSA.TabIndex = 33
    Me.bSA.Text = "Sa&ve && Add"
    Me.bSA.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.tbSEmail)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.Controls.Add(Me.tbSDisp)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(9, 177)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(523, 49)
    Me.GroupBox1.TabIndex = 18
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Sender"
    '
    'tbSEmail
    '
    Me.tbSEmail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbSEmail.Location = New System.Drawing.Point(363, 20)
    Me.tbSEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbSEmail.Name = "tbSEmail"
    Me.tbSEmail.Size = New System.Drawing.Size(151, 20)
    Me.tbSEmail.TabIndex = 22
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label9.Location = New System.Drawing.Point(281, 24)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(73, 13)
    Me.Label9.TabIndex = 21
    Me.Label9.Text = "E&mail Address"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbSDisp
    '
    Me.tbSDisp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbSDisp.Location = New System.Drawing.Point(121, 20)
    Me.tbSDisp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbSDisp.Name = "tbSDisp"
    Me.tbSDisp.Size = New System.Drawing.Size(151, 20)
    Me.tbSDisp.TabIndex = 20
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label8.Location = New System.Drawing.Point(41, 24)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(71, 13)
    Me.Label8.TabIndex = 19
    Me.Label8.Text = "D&isplay Name"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.tbRRREmail)
    Me.GroupBox2.Controls.Add(Me.Label10)
    Me.GroupBox2.Controls.Add(Me.tbRRRDisp)
    Me.GroupBox2.Controls.Add(Me.Label11)
    Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox2.Location = New System.Drawing.Point(9, 293)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(523, 49)
    Me.GroupBox2.TabIndex = 28
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Read Receipt Receiver"
    '
    'tbRRREmail
    '
    Me.tbRRREmail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbRRREmail.Location = New System.Drawing.Point(363, 20)
    Me.tbRRREmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbRRREmail.Name = "tbRRREmail"
    Me.tbRRREmail.Size = New System.Drawing.Size(151, 20)
    Me.tbRRREmail.TabIndex = 32
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label10.Location = New System.Drawing.Point(281, 24)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(73, 13)
    Me.Label10.TabIndex = 31
    Me.Label10.Text = "Email A&ddress"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbRRRDisp
    '
    Me.tbRRRDisp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbRRRDisp.Location = New System.Drawing.Point(121, 20)
    Me.tbRRRDisp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbRRRDisp.Name = "tbRRRDisp"
    Me.tbRRRDisp.Size = New System.Drawing.Size(151, 20)
    Me.tbRRRDisp.TabIndex = 30
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label11.Location = New System.Drawing.Point(41, 24)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(71, 13)
    Me.Label11.TabIndex = 29
    Me.Label11.Text = "Displa&y Name"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.tbRREmail)
    Me.GroupBox3.Controls.Add(Me.Label12)
    Me.GroupBox3.Controls.Add(Me.tbRRDisp)
    Me.GroupBox3.Controls.Add(Me.Label13)
    Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox3.Location = New System.Drawing.Point(9, 235)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(523, 49)
    Me.GroupBox3.TabIndex = 23
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Reply Receiver"
    '
    'tbRREmail
    '
    Me.tbRREmail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbRREmail.Location = New System.Drawing.Point(363, 20)
    Me.tbRREmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbRREmail.Name = "tbRREmail"
    Me.tbRREmail.Size = New System.Drawing.Size(151, 20)
    Me.tbRREmail.TabIndex = 27
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label12.Location = New System.Drawing.Point(281, 24)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(73, 13)
    Me.Label12.TabIndex = 26
    Me.Label12.Text = "Email Add&ress"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbRRDisp
    '
    Me.tbRRDisp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbRRDisp.Location = New System.Drawing.Point(121, 20)
    Me.tbRRDisp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbRRDisp.Name = "tbRRDisp"
    Me.tbRRDisp.Size = New System.Drawing.Size(151, 20)
    Me.tbRRDisp.TabIndex = 25
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label13.Location = New System.Drawing.Point(41, 24)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(71, 13)
    Me.Label13.TabIndex = 24
    Me.Label13.Text = "Displ&ay Name"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.Label7)
    Me.GroupBox4.Controls.Add(Me.Label6)
    Me.GroupBox4.Controls.Add(Me.tbEmail)
    Me.GroupBox4.Controls.Add(Me.tbPasswd)
    Me.GroupBox4.Controls.Add(Me.tbDisp)
    Me.GroupBox4.Controls.Add(Me.lPasswd)
    Me.GroupBox4.Controls.Add(Me.tbUser)
    Me.GroupBox4.Controls.Add(Me.lUser)
    Me.GroupBox4.Controls.Add(Me.cbAuth)
    Me.GroupBox4.Controls.Add(Me.rbTLS)
    Me.GroupBox4.Controls.Add(Me.rbSSL)
    Me.GroupBox4.Controls.Add(Me.rbNone)
    Me.GroupBox4.Controls.Add(Me.Label3)
    Me.GroupBox4.Controls.Add(Me.tbPort)
    Me.GroupBox4.Controls.Add(Me.Label2)
    Me.GroupBox4.Controls.Add(Me.Label1)
    Me.GroupBox4.Controls.Add(Me.tbServer)
    Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox4.Location = New System.Drawing.Point(9, 9)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(523, 159)
    Me.GroupBox4.TabIndex = 0
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Server && Authentication"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label7.Location = New System.Drawing.Point(281, 134)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(73, 13)
    Me.Label7.TabIndex = 16
    Me.Label7.Text = "&Email Address"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label6.Location = New System.Drawing.Point(41, 134)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(71, 13)
    Me.Label6.TabIndex = 14
    Me.Label6.Text = "Display &Name"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbEmail
    '
    Me.tbEmail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbEmail.Location = New System.Drawing.Point(363, 130)
    Me.tbEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbEmail.Name = "tbEmail"
    Me.tbEmail.Size = New System.Drawing.Size(151, 20)
    Me.tbEmail.TabIndex = 17
    '
    'tbPasswd
    '
    Me.tbPasswd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbPasswd.Location = New System.Drawing.Point(363, 101)
    Me.tbPasswd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbPasswd.Name = "tbPasswd"
    Me.tbPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.tbPasswd.Size = New System.Drawing.Size(151, 20)
    Me.tbPasswd.TabIndex = 13
    '
    'tbDisp
    '
    Me.tbDisp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbDisp.Location = New System.Drawing.Point(121, 130)
    Me.tbDisp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbDisp.Name = "tbDisp"
    Me.tbDisp.Size = New System.Drawing.Size(151, 20)
    Me.tbDisp.TabIndex = 15
    '
    'lPasswd
    '
    Me.lPasswd.AutoSize = True
    Me.lPasswd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.lPasswd.Location = New System.Drawing.Point(301, 105)
    Me.lPasswd.Name = "lPasswd"
    Me.lPasswd.Size = New System.Drawing.Size(53, 13)
    Me.lPasswd.TabIndex = 12
    Me.lPasswd.Text = "Pass&word"
    Me.lPasswd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbUser
    '
    Me.tbUser.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbUser.Location = New System.Drawing.Point(121, 101)
    Me.tbUser.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbUser.Name = "tbUser"
    Me.tbUser.Size = New System.Drawing.Size(151, 20)
    Me.tbUser.TabIndex = 11
    '
    'lUser
    '
    Me.lUser.AutoSize = True
    Me.lUser.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.lUser.Location = New System.Drawing.Point(83, 105)
    Me.lUser.Name = "lUser"
    Me.lUser.Size = New System.Drawing.Size(29, 13)
    Me.lUser.TabIndex = 10
    Me.lUser.Text = "&User"
    Me.lUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cbAuth
    '
    Me.cbAuth.AutoSize = True
    Me.cbAuth.Checked = True
    Me.cbAuth.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbAuth.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.cbAuth.Location = New System.Drawing.Point(8, 75)
    Me.cbAuth.Name = "cbAuth"
    Me.cbAuth.Size = New System.Drawing.Size(142, 17)
    Me.cbAuth.TabIndex = 9
    Me.cbAuth.Text = "Aut&hentication Required"
    Me.cbAuth.UseVisualStyleBackColor = True
    '
    'rbTLS
    '
    Me.rbTLS.AutoSize = True
    Me.rbTLS.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.rbTLS.Location = New System.Drawing.Point(231, 49)
    Me.rbTLS.Name = "rbTLS"
    Me.rbTLS.Size = New System.Drawing.Size(42, 17)
    Me.rbTLS.TabIndex = 8
    Me.rbTLS.Tag = ""
    Me.rbTLS.Text = "&TLS"
    Me.rbTLS.UseVisualStyleBackColor = True
    '
    'rbSSL
    '
    Me.rbSSL.AutoSize = True
    Me.rbSSL.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.rbSSL.Location = New System.Drawing.Point(180, 49)
    Me.rbSSL.Name = "rbSSL"
    Me.rbSSL.Size = New System.Drawing.Size(42, 17)
    Me.rbSSL.TabIndex = 7
    Me.rbSSL.Tag = ""
    Me.rbSSL.Text = "SS&L"
    Me.rbSSL.UseVisualStyleBackColor = True
    '
    'rbNone
    '
    Me.rbNone.AutoSize = True
    Me.rbNone.Checked = True
    Me.rbNone.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.rbNone.Location = New System.Drawing.Point(121, 49)
    Me.rbNone.Name = "rbNone"
    Me.rbNone.Size = New System.Drawing.Size(50, 17)
    Me.rbNone.TabIndex = 6
    Me.rbNone.TabStop = True
    Me.rbNone.Text = "N&one"
    Me.rbNone.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label3.Location = New System.Drawing.Point(9, 51)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(103, 13)
    Me.Label3.TabIndex = 5
    Me.Label3.Text = "Connection Security"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbPort
    '
    Me.tbPort.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbPort.Location = New System.Drawing.Point(363, 20)
    Me.tbPort.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbPort.Name = "tbPort"
    Me.tbPort.Size = New System.Drawing.Size(151, 20)
    Me.tbPort.TabIndex = 4
    Me.tbPort.Text = "25"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label2.Location = New System.Drawing.Point(327, 24)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(27, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "&Port"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label1.Location = New System.Drawing.Point(44, 24)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(68, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "&SMTP Server"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbServer
    '
    Me.tbServer.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.tbServer.Location = New System.Drawing.Point(121, 20)
    Me.tbServer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.tbServer.Name = "tbServer"
    Me.tbServer.Size = New System.Drawing.Size(151, 20)
    Me.tbServer.TabIndex = 2
    '
    'SMTPEditor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.bCancel
    Me.ClientSize = New System.Drawing.Size(540, 385)
    Me.Controls.Add(Me.GroupBox4)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.bCancel)
    Me.Controls.Add(Me.bSC)
    Me.Controls.Add(Me.bSA)
    Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HelpButton = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "SMTPEditor"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "SMTP Account Editor"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents bCancel As System.Windows.Forms.Button
  Friend WithEvents bSC As System.Windows.Forms.Button
  Friend WithEvents bSA As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents tbSEmail As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents tbSDisp As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents tbRRREmail As System.Windows.Forms.TextBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents tbRRRDisp As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents tbRREmail As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents tbRRDisp As System.Windows.Forms.TextBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents tbEmail As System.Windows.Forms.TextBox
  Friend WithEvents tbPasswd As System.Windows.Forms.TextBox
  Friend WithEvents tbDisp As System.Windows.Forms.TextBox
  Friend WithEvents lPasswd As System.Windows.Forms.Label
  Friend WithEvents tbUser As System.Windows.Forms.TextBox
  Friend WithEvents lUser As System.Windows.Forms.Label
  Friend WithEvents cbAuth As System.Windows.Forms.CheckBox
  Friend WithEvents rbTLS As System.Windows.Forms.RadioButton
  Friend WithEvents rbSSL As System.Windows.Forms.RadioButton
  Friend WithEvents rbNone As System.Windows.Forms.RadioButton
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents tbPort As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents tbServer As System.Windows.Forms.TextBox
End Class
