<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueueLogManager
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
        Me.components = New System.ComponentModel.Container()
        Me.chSubject = New System.Windows.Forms.ColumnHeader()
        Me.bOpenFile = New System.Windows.Forms.Button()
        Me.chFile = New System.Windows.Forms.ColumnHeader()
        Me.chState = New System.Windows.Forms.ColumnHeader()
        Me.bResend = New System.Windows.Forms.Button()
        Me.chTimes = New System.Windows.Forms.ColumnHeader()
        Me.chAccount = New System.Windows.Forms.ColumnHeader()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.rbPS = New System.Windows.Forms.RadioButton()
        Me.rbSending = New System.Windows.Forms.RadioButton()
        Me.rbFailure = New System.Windows.Forms.RadioButton()
        Me.rbSuccess = New System.Windows.Forms.RadioButton()
        Me.rbQueue = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.dtpT = New System.Windows.Forms.DateTimePicker()
        Me.dtpF = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chPlanTime = New System.Windows.Forms.ColumnHeader()
        Me.chSN = New System.Windows.Forms.ColumnHeader()
        Me.lv = New System.Windows.Forms.ListView()
        Me.chStartTime = New System.Windows.Forms.ColumnHeader()
        Me.chEndTime = New System.Windows.Forms.ColumnHeader()
        Me.bDel = New System.Windows.Forms.Button()
        Me.t = New System.Windows.Forms.Timer(Me.components)
        Me.bFRR = New System.Windows.Forms.Button()
        Me.gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'chSubject
        '
        Me.chSubject.Text = "Subject"
        Me.chSubject.Width = 154
        '
        'bOpenFile
        '
        Me.bOpenFile.AutoSize = True
        Me.bOpenFile.Location = New System.Drawing.Point(514, 640)
        Me.bOpenFile.Name = "bOpenFile"
        Me.bOpenFile.Size = New System.Drawing.Size(95, 27)
        Me.bOpenFile.TabIndex = 15
        Me.bOpenFile.Text = "&Open Email File"
        Me.bOpenFile.UseVisualStyleBackColor = True
        '
        'chFile
        '
        Me.chFile.Text = "Email File"
        Me.chFile.Width = 99
        '
        'chState
        '
        Me.chState.Text = "State"
        Me.chState.Width = 88
        '
        'bResend
        '
        Me.bResend.AutoSize = True
        Me.bResend.Location = New System.Drawing.Point(618, 640)
        Me.bResend.Name = "bResend"
        Me.bResend.Size = New System.Drawing.Size(60, 27)
        Me.bResend.TabIndex = 16
        Me.bResend.Text = "&Resend"
        Me.bResend.UseVisualStyleBackColor = True
        '
        'chTimes
        '
        Me.chTimes.Text = "Times"
        Me.chTimes.Width = 43
        '
        'chAccount
        '
        Me.chAccount.Text = "SMTP Account"
        Me.chAccount.Width = 132
        '
        'bCancel
        '
        Me.bCancel.AutoSize = True
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(875, 640)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(54, 27)
        Me.bCancel.TabIndex = 18
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'gb
        '
        Me.gb.Controls.Add(Me.rbPS)
        Me.gb.Controls.Add(Me.rbSending)
        Me.gb.Controls.Add(Me.rbFailure)
        Me.gb.Controls.Add(Me.rbSuccess)
        Me.gb.Controls.Add(Me.rbQueue)
        Me.gb.Controls.Add(Me.rbAll)
        Me.gb.Controls.Add(Me.dtpT)
        Me.gb.Controls.Add(Me.dtpF)
        Me.gb.Controls.Add(Me.Label2)
        Me.gb.Controls.Add(Me.Label3)
        Me.gb.Controls.Add(Me.Label1)
        Me.gb.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb.Location = New System.Drawing.Point(9, 9)
        Me.gb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb.Name = "gb"
        Me.gb.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb.Size = New System.Drawing.Size(920, 56)
        Me.gb.TabIndex = 0
        Me.gb.TabStop = False
        Me.gb.Text = "Filter"
        '
        'rbPS
        '
        Me.rbPS.AutoSize = True
        Me.rbPS.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPS.Location = New System.Drawing.Point(749, 25)
        Me.rbPS.Name = "rbPS"
        Me.rbPS.Size = New System.Drawing.Size(96, 17)
        Me.rbPS.TabIndex = 10
        Me.rbPS.Text = "Partial Success"
        Me.rbPS.UseVisualStyleBackColor = True
        '
        'rbSending
        '
        Me.rbSending.AutoSize = True
        Me.rbSending.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSending.Location = New System.Drawing.Point(605, 25)
        Me.rbSending.Name = "rbSending"
        Me.rbSending.Size = New System.Drawing.Size(63, 17)
        Me.rbSending.TabIndex = 8
        Me.rbSending.Text = "Sending"
        Me.rbSending.UseVisualStyleBackColor = True
        '
        'rbFailure
        '
        Me.rbFailure.AutoSize = True
        Me.rbFailure.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFailure.Location = New System.Drawing.Point(854, 25)
        Me.rbFailure.Name = "rbFailure"
        Me.rbFailure.Size = New System.Drawing.Size(57, 17)
        Me.rbFailure.TabIndex = 11
        Me.rbFailure.Text = "Failure"
        Me.rbFailure.UseVisualStyleBackColor = True
        '
        'rbSuccess
        '
        Me.rbSuccess.AutoSize = True
        Me.rbSuccess.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSuccess.Location = New System.Drawing.Point(677, 25)
        Me.rbSuccess.Name = "rbSuccess"
        Me.rbSuccess.Size = New System.Drawing.Size(63, 17)
        Me.rbSuccess.TabIndex = 9
        Me.rbSuccess.Text = "Success"
        Me.rbSuccess.UseVisualStyleBackColor = True
        '
        'rbQueue
        '
        Me.rbQueue.AutoSize = True
        Me.rbQueue.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbQueue.Location = New System.Drawing.Point(539, 25)
        Me.rbQueue.Name = "rbQueue"
        Me.rbQueue.Size = New System.Drawing.Size(57, 17)
        Me.rbQueue.TabIndex = 7
        Me.rbQueue.Text = "Queue"
        Me.rbQueue.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAll.Location = New System.Drawing.Point(494, 25)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(36, 17)
        Me.rbAll.TabIndex = 6
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "All"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'dtpT
        '
        Me.dtpT.CustomFormat = "ddd, MMM dd, yyyy"
        Me.dtpT.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpT.Location = New System.Drawing.Point(286, 23)
        Me.dtpT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpT.Name = "dtpT"
        Me.dtpT.Size = New System.Drawing.Size(157, 20)
        Me.dtpT.TabIndex = 4
        '
        'dtpF
        '
        Me.dtpF.CustomFormat = "ddd, MMM dd, yyyy"
        Me.dtpF.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpF.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpF.Location = New System.Drawing.Point(100, 23)
        Me.dtpF.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpF.Name = "dtpF"
        Me.dtpF.Size = New System.Drawing.Size(157, 20)
        Me.dtpF.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(266, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(452, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "State"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Scheduled Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chPlanTime
        '
        Me.chPlanTime.Text = "Scheduled Time"
        Me.chPlanTime.Width = 103
        '
        'chSN
        '
        Me.chSN.Text = "SN"
        Me.chSN.Width = 40
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chSN, Me.chSubject, Me.chPlanTime, Me.chStartTime, Me.chEndTime, Me.chAccount, Me.chFile, Me.chState, Me.chTimes})
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(9, 74)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(920, 557)
        Me.lv.TabIndex = 13
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'chStartTime
        '
        Me.chStartTime.Text = "Start Time"
        Me.chStartTime.Width = 117
        '
        'chEndTime
        '
        Me.chEndTime.Text = "End Time"
        Me.chEndTime.Width = 116
        '
        'bDel
        '
        Me.bDel.AutoSize = True
        Me.bDel.Location = New System.Drawing.Point(449, 640)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(56, 27)
        Me.bDel.TabIndex = 14
        Me.bDel.Text = "&Delete"
        Me.bDel.UseVisualStyleBackColor = True
        '
        't
        '
        Me.t.Enabled = True
        Me.t.Interval = 19000
        '
        'bFRR
        '
        Me.bFRR.AutoSize = True
        Me.bFRR.Location = New System.Drawing.Point(687, 640)
        Me.bFRR.Name = "bFRR"
        Me.bFRR.Size = New System.Drawing.Size(179, 27)
        Me.bFRR.TabIndex = 17
        Me.bFRR.Text = "&Failed Recipients (OBO) && Reason"
        Me.bFRR.UseVisualStyleBackColor = True
        '
        'QueueLogManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(938, 675)
        Me.Controls.Add(Me.bFRR)
        Me.Controls.Add(Me.bOpenFile)
        Me.Controls.Add(Me.bResend)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.gb)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.bDel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QueueLogManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Queue and Log Manager"
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chSubject As System.Windows.Forms.ColumnHeader
    Friend WithEvents bOpenFile As System.Windows.Forms.Button
    Friend WithEvents chFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents chState As System.Windows.Forms.ColumnHeader
    Friend WithEvents bResend As System.Windows.Forms.Button
    Friend WithEvents chTimes As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAccount As System.Windows.Forms.ColumnHeader
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents dtpT As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpF As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chPlanTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSN As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbQueue As System.Windows.Forms.RadioButton
    Friend WithEvents rbSuccess As System.Windows.Forms.RadioButton
    Friend WithEvents rbFailure As System.Windows.Forms.RadioButton
    Friend WithEvents t As System.Windows.Forms.Timer
    Friend WithEvents bFRR As System.Windows.Forms.Button
    Friend WithEvents rbSending As System.Windows.Forms.RadioButton
    Friend WithEvents rbPS As System.Windows.Forms.RadioButton
    Friend WithEvents chStartTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chEndTime As System.Windows.Forms.ColumnHeader
End Class
