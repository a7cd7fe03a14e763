<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.lVersion = New System.Windows.Forms.Label()
        Me.lLicense = New System.Windows.Forms.Label()
        Me.lCopyright = New System.Windows.Forms.Label()
        Me.llAbout = New System.Windows.Forms.LinkLabel()
        Me.llCompany = New System.Windows.Forms.LinkLabel()
        Me.bOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Auto Mail Sender File Edition"
        '
        'lVersion
        '
        Me.lVersion.AutoSize = True
        Me.lVersion.Location = New System.Drawing.Point(12, 44)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.TabIndex = 3
        '
        'lLicense
        '
        Me.lLicense.AutoSize = True
        Me.lLicense.Location = New System.Drawing.Point(12, 66)
        Me.lLicense.Name = "lLicense"
        Me.lLicense.TabIndex = 4
        '
        'lCopyright
        '
        Me.lCopyright.AutoSize = True
        Me.lCopyright.Location = New System.Drawing.Point(12, 88)
        Me.lCopyright.Name = "lCopyright"
        Me.lCopyright.TabIndex = 5
        '
        'llAbout
        '
        Me.llAbout.AutoSize = True
        Me.llAbout.Location = New System.Drawing.Point(12, 118)
        Me.llAbout.Name = "llAbout"
        Me.llAbout.TabIndex = 6
        Me.llAbout.TabStop = True
        Me.llAbout.Text = "About Auto Mail Sender File Edition"
        '
        'llCompany
        '
        Me.llCompany.AutoSize = True
        Me.llCompany.Location = New System.Drawing.Point(12, 140)
        Me.llCompany.Name = "llCompany"
        Me.llCompany.TabIndex = 7
        Me.llCompany.TabStop = True
        Me.llCompany.Text = "Visit our company"
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(329, 170)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(70, 27)
        Me.bOK.TabIndex = 0
        Me.bOK.Text = "OK"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bOK
        Me.ClientSize = New System.Drawing.Size(409, 205)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.llCompany)
        Me.Controls.Add(Me.llAbout)
        Me.Controls.Add(Me.lCopyright)
        Me.Controls.Add(Me.lLicense)
        Me.Controls.Add(Me.lVersion)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lVersion As System.Windows.Forms.Label
    Friend WithEvents lLicense As System.Windows.Forms.Label
    Friend WithEvents lCopyright As System.Windows.Forms.Label
    Friend WithEvents llAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents llCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents bOK As System.Windows.Forms.Button
End Class
