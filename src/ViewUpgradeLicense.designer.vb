<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewUpgradeLicense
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewUpgradeLicense))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lLicense = New System.Windows.Forms.Label()
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.tbComp = New System.Windows.Forms.TextBox()
        Me.tbUser = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bInput = New System.Windows.Forms.Button()
        Me.pbEnterprise = New System.Windows.Forms.PictureBox()
        Me.pbHome = New System.Windows.Forms.PictureBox()
        Me.pbPersonal = New System.Windows.Forms.PictureBox()
        Me.pbFree = New System.Windows.Forms.PictureBox()
        Me.lOffer = New System.Windows.Forms.Label()
        Me.gb.SuspendLayout()
        CType(Me.pbEnterprise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 22)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Auto Mail Sender File Edition"
        '
        'lLicense
        '
        Me.lLicense.AutoSize = True
        Me.lLicense.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLicense.ForeColor = System.Drawing.Color.Blue
        Me.lLicense.Location = New System.Drawing.Point(50, 45)
        Me.lLicense.Name = "lLicense"
        Me.lLicense.Size = New System.Drawing.Size(123, 22)
        Me.lLicense.TabIndex = 3
        Me.lLicense.Text = "Free License"
        '
        'gb
        '
        Me.gb.Controls.Add(Me.tbComp)
        Me.gb.Controls.Add(Me.tbUser)
        Me.gb.Controls.Add(Me.Label3)
        Me.gb.Controls.Add(Me.Label2)
        Me.gb.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb.Location = New System.Drawing.Point(9, 112)
        Me.gb.Name = "gb"
        Me.gb.Size = New System.Drawing.Size(390, 82)
        Me.gb.TabIndex = 5
        Me.gb.TabStop = False
        Me.gb.Text = "This product is licensed to"
        '
        'tbComp
        '
        Me.tbComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbComp.Location = New System.Drawing.Point(75, 51)
        Me.tbComp.Name = "tbComp"
        Me.tbComp.ReadOnly = True
        Me.tbComp.Size = New System.Drawing.Size(306, 22)
        Me.tbComp.TabIndex = 9
        '
        'tbUser
        '
        Me.tbUser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUser.Location = New System.Drawing.Point(75, 20)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.ReadOnly = True
        Me.tbUser.Size = New System.Drawing.Size(306, 22)
        Me.tbUser.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "&Company"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "&User"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(329, 203)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(70, 27)
        Me.bCancel.TabIndex = 1
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bInput
        '
        Me.bInput.Location = New System.Drawing.Point(250, 203)
        Me.bInput.Name = "bInput"
        Me.bInput.Size = New System.Drawing.Size(70, 27)
        Me.bInput.TabIndex = 0
        Me.bInput.Text = "&Input Key"
        Me.bInput.UseVisualStyleBackColor = True
        '
        'pbEnterprise
        '
        Me.pbEnterprise.Image = CType(resources.GetObject("pbEnterprise.Image"), System.Drawing.Image)
        Me.pbEnterprise.Location = New System.Drawing.Point(9, 40)
        Me.pbEnterprise.Name = "pbEnterprise"
        Me.pbEnterprise.Size = New System.Drawing.Size(32, 32)
        Me.pbEnterprise.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbEnterprise.TabIndex = 6
        Me.pbEnterprise.TabStop = False
        '
        'pbHome
        '
        Me.pbHome.Image = CType(resources.GetObject("pbHome.Image"), System.Drawing.Image)
        Me.pbHome.Location = New System.Drawing.Point(9, 40)
        Me.pbHome.Name = "pbHome"
        Me.pbHome.Size = New System.Drawing.Size(32, 32)
        Me.pbHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbHome.TabIndex = 7
        Me.pbHome.TabStop = False
        '
        'pbPersonal
        '
        Me.pbPersonal.Image = CType(resources.GetObject("pbPersonal.Image"), System.Drawing.Image)
        Me.pbPersonal.Location = New System.Drawing.Point(9, 40)
        Me.pbPersonal.Name = "pbPersonal"
        Me.pbPersonal.Size = New System.Drawing.Size(32, 32)
        Me.pbPersonal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbPersonal.TabIndex = 8
        Me.pbPersonal.TabStop = False
        '
        'pbFree
        '
        Me.pbFree.Image = CType(resources.GetObject("pbFree.Image"), System.Drawing.Image)
        Me.pbFree.Location = New System.Drawing.Point(9, 40)
        Me.pbFree.Name = "pbFree"
        Me.pbFree.Size = New System.Drawing.Size(32, 32)
        Me.pbFree.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFree.TabIndex = 9
        Me.pbFree.TabStop = False
        '
        'lOffer
        '
        Me.lOffer.AutoSize = True
        Me.lOffer.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOffer.ForeColor = System.Drawing.Color.Green
        Me.lOffer.Location = New System.Drawing.Point(9, 81)
        Me.lOffer.Name = "lOffer"
        Me.lOffer.Size = New System.Drawing.Size(375, 22)
        Me.lOffer.TabIndex = 10
        Me.lOffer.Text = "Offers unlimited emails to send monthly."
        '
        'ViewUpgradeLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(409, 238)
        Me.Controls.Add(Me.lOffer)
        Me.Controls.Add(Me.pbFree)
        Me.Controls.Add(Me.pbPersonal)
        Me.Controls.Add(Me.pbHome)
        Me.Controls.Add(Me.pbEnterprise)
        Me.Controls.Add(Me.bInput)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.gb)
        Me.Controls.Add(Me.lLicense)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewUpgradeLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View/Upgrade License"
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        CType(Me.pbEnterprise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lLicense As System.Windows.Forms.Label
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents tbComp As System.Windows.Forms.TextBox
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bInput As System.Windows.Forms.Button
    Friend WithEvents pbEnterprise As System.Windows.Forms.PictureBox
    Friend WithEvents pbHome As System.Windows.Forms.PictureBox
    Friend WithEvents pbPersonal As System.Windows.Forms.PictureBox
    Friend WithEvents pbFree As System.Windows.Forms.PictureBox
    Friend WithEvents lOffer As System.Windows.Forms.Label
End Class
