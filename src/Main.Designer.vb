Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpStart = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.llSQueue = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.llSLog = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.llSChecker = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.llSEditor = New System.Windows.Forms.LinkLabel()
        Me.llSPreferences = New System.Windows.Forms.LinkLabel()
        Me.llSProxies = New System.Windows.Forms.LinkLabel()
        Me.llSMacros = New System.Windows.Forms.LinkLabel()
        Me.llSAdd = New System.Windows.Forms.LinkLabel()
        Me.llSWrite = New System.Windows.Forms.LinkLabel()
        Me.llSSMTPs = New System.Windows.Forms.LinkLabel()
        Me.tpEmails = New System.Windows.Forms.TabPage()
        Me.bEFOpen = New System.Windows.Forms.Button()
        Me.lEmailsTips = New System.Windows.Forms.Label()
        Me.clb = New System.Windows.Forms.CheckedListBox()
        Me.bEFDel = New System.Windows.Forms.Button()
        Me.bEFAddFolder = New System.Windows.Forms.Button()
        Me.tpInterfaces = New System.Windows.Forms.TabPage()
        Me.llInterfaces = New System.Windows.Forms.LinkLabel()
        Me.lInterfacesTips = New System.Windows.Forms.Label()
        Me.tpMacros = New System.Windows.Forms.TabPage()
        Me.lMacrosTips = New System.Windows.Forms.Label()
        Me.bMCopy = New System.Windows.Forms.Button()
        Me.lNormalMacro = New System.Windows.Forms.Label()
        Me.lGrayMacro = New System.Windows.Forms.Label()
        Me.bMDel = New System.Windows.Forms.Button()
        Me.bMEdit = New System.Windows.Forms.Button()
        Me.bMAdd = New System.Windows.Forms.Button()
        Me.lvMacros = New System.Windows.Forms.ListView()
        Me.chName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chText = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chCate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpSMTPs = New System.Windows.Forms.TabPage()
        Me.bSATest = New System.Windows.Forms.Button()
        Me.lSMTPsTips = New System.Windows.Forms.Label()
        Me.bSADefault = New System.Windows.Forms.Button()
        Me.bSADel = New System.Windows.Forms.Button()
        Me.bSACopy = New System.Windows.Forms.Button()
        Me.bSAEdit = New System.Windows.Forms.Button()
        Me.bSAAdd = New System.Windows.Forms.Button()
        Me.lvSMTPs = New System.Windows.Forms.ListView()
        Me.chServer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chPort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chEmail = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpProxies = New System.Windows.Forms.TabPage()
        Me.bPSTest = New System.Windows.Forms.Button()
        Me.cbProxy = New System.Windows.Forms.CheckBox()
        Me.bPSDefault = New System.Windows.Forms.Button()
        Me.bPSDel = New System.Windows.Forms.Button()
        Me.bPSCopy = New System.Windows.Forms.Button()
        Me.bPSEdit = New System.Windows.Forms.Button()
        Me.bPSAdd = New System.Windows.Forms.Button()
        Me.lvProxies = New System.Windows.Forms.ListView()
        Me.chAddr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chPSPort = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chUser = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpPreferences = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.llLog = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.llChecker = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.llEditor = New System.Windows.Forms.LinkLabel()
        Me.lTools = New System.Windows.Forms.Label()
        Me.lPreferencesArea = New System.Windows.Forms.Label()
        Me.gbSend = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudOBOInterval = New System.Windows.Forms.NumericUpDown()
        Me.nudTryInterval = New System.Windows.Forms.NumericUpDown()
        Me.nudTryTimes = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbCC = New System.Windows.Forms.TextBox()
        Me.cbCCMe = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbSize = New System.Windows.Forms.ComboBox()
        Me.cbFontName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bPSave = New System.Windows.Forms.Button()
        Me.bPRestore = New System.Windows.Forms.Button()
        Me.rbPTray = New System.Windows.Forms.RadioButton()
        Me.rbPNormal = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t = New System.Windows.Forms.Timer(Me.components)
        Me.cmsSA = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiN = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiG = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiH = New System.Windows.Forms.ToolStripMenuItem()
        Me.ni = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lEmails = New System.Windows.Forms.Label()
        Me.lInterfaces = New System.Windows.Forms.Label()
        Me.lMacros = New System.Windows.Forms.Label()
        Me.lSMTPs = New System.Windows.Forms.Label()
        Me.lProxies = New System.Windows.Forms.Label()
        Me.lPreferences = New System.Windows.Forms.Label()
        Me.lLeft = New System.Windows.Forms.Label()
        Me.lMiddle = New System.Windows.Forms.Label()
        Me.lStart = New System.Windows.Forms.Label()
        Me.lRight = New System.Windows.Forms.Label()
        Me.lButtom = New System.Windows.Forms.Label()
        Me.pbBanner = New System.Windows.Forms.PictureBox()
        Me.bHelp = New System.Windows.Forms.Button()
        Me.bLicense = New System.Windows.Forms.Button()
        Me.cmsLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiHHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHFAQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHBlog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHLatest = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lProgress = New System.Windows.Forms.Label()
        Me.lLicense = New System.Windows.Forms.Label()
        Me.tQ = New System.Windows.Forms.Timer(Me.components)
        Me.tc.SuspendLayout()
        Me.tpStart.SuspendLayout()
        Me.tpEmails.SuspendLayout()
        Me.tpInterfaces.SuspendLayout()
        Me.tpMacros.SuspendLayout()
        Me.tpSMTPs.SuspendLayout()
        Me.tpProxies.SuspendLayout()
        Me.tpPreferences.SuspendLayout()
        Me.gbSend.SuspendLayout()
        CType(Me.nudOBOInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTryInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTryTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.cmsSA.SuspendLayout()
        CType(Me.pbBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsLicense.SuspendLayout()
        Me.cmsHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpStart)
        Me.tc.Controls.Add(Me.tpEmails)
        Me.tc.Controls.Add(Me.tpInterfaces)
        Me.tc.Controls.Add(Me.tpMacros)
        Me.tc.Controls.Add(Me.tpSMTPs)
        Me.tc.Controls.Add(Me.tpProxies)
        Me.tc.Controls.Add(Me.tpPreferences)
        Me.tc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc.Location = New System.Drawing.Point(-1, 108)
        Me.tc.Name = "tc"
        Me.tc.Padding = New System.Drawing.Point(0, 0)
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(786, 455)
        Me.tc.TabIndex = 2
        '
        'tpStart
        '
        Me.tpStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpStart.Controls.Add(Me.Label20)
        Me.tpStart.Controls.Add(Me.Label3)
        Me.tpStart.Controls.Add(Me.Label22)
        Me.tpStart.Controls.Add(Me.Label4)
        Me.tpStart.Controls.Add(Me.Label21)
        Me.tpStart.Controls.Add(Me.llSQueue)
        Me.tpStart.Controls.Add(Me.Label18)
        Me.tpStart.Controls.Add(Me.Label17)
        Me.tpStart.Controls.Add(Me.Label13)
        Me.tpStart.Controls.Add(Me.Label12)
        Me.tpStart.Controls.Add(Me.llSLog)
        Me.tpStart.Controls.Add(Me.Label10)
        Me.tpStart.Controls.Add(Me.llSChecker)
        Me.tpStart.Controls.Add(Me.Label11)
        Me.tpStart.Controls.Add(Me.llSEditor)
        Me.tpStart.Controls.Add(Me.llSPreferences)
        Me.tpStart.Controls.Add(Me.llSProxies)
        Me.tpStart.Controls.Add(Me.llSMacros)
        Me.tpStart.Controls.Add(Me.llSAdd)
        Me.tpStart.Controls.Add(Me.llSWrite)
        Me.tpStart.Controls.Add(Me.llSSMTPs)
        Me.tpStart.Location = New System.Drawing.Point(4, 22)
        Me.tpStart.Name = "tpStart"
        Me.tpStart.Size = New System.Drawing.Size(778, 429)
        Me.tpStart.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(-112, 299)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1000, 1)
        Me.Label20.TabIndex = 58
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(-9, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1000, 1)
        Me.Label3.TabIndex = 57
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(9, 309)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(320, 32)
        Me.Label22.TabIndex = 56
        Me.Label22.Text = "Current Queue && Sendings"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(580, 32)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Use Files to Get Automatic Emailing Through 3 Steps"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label21.Image = CType(resources.GetObject("Label21.Image"), System.Drawing.Image)
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(9, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(506, 32)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Tools/Features for Getting Better Experience"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'llSQueue
        '
        Me.llSQueue.Location = New System.Drawing.Point(9, 350)
        Me.llSQueue.Name = "llSQueue"
        Me.llSQueue.Size = New System.Drawing.Size(760, 70)
        Me.llSQueue.TabIndex = 52
        Me.llSQueue.TabStop = True
        Me.llSQueue.Text = "None."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(207, 277)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(382, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Lets you know which email files will be sent and the successful/failed sendings."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(207, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(286, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Some preferences about using AMSFE and sending emails."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(207, 189)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(361, 13)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Use it if your PC cannot connect to the SMTP servers directly in your LAN."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(207, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(276, 13)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Makes more general email files to reduce your workload."
        '
        'llSLog
        '
        Me.llSLog.AutoSize = True
        Me.llSLog.Location = New System.Drawing.Point(9, 277)
        Me.llSLog.Name = "llSLog"
        Me.llSLog.Size = New System.Drawing.Size(125, 13)
        Me.llSLog.TabIndex = 43
        Me.llSLog.TabStop = True
        Me.llSLog.Text = "Queue and Log Manager"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(207, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(344, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Checks the validity of your email files, and reports the invalid reasons."
        '
        'llSChecker
        '
        Me.llSChecker.AutoSize = True
        Me.llSChecker.Location = New System.Drawing.Point(9, 255)
        Me.llSChecker.Name = "llSChecker"
        Me.llSChecker.Size = New System.Drawing.Size(97, 13)
        Me.llSChecker.TabIndex = 42
        Me.llSChecker.TabStop = True
        Me.llSChecker.Text = "Email Files Checker"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(207, 233)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(459, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Write/design your email content in this WYSIWYG HTML editor to get source code or" & _
    " HTML file."
        '
        'llSEditor
        '
        Me.llSEditor.AutoSize = True
        Me.llSEditor.Location = New System.Drawing.Point(9, 233)
        Me.llSEditor.Name = "llSEditor"
        Me.llSEditor.Size = New System.Drawing.Size(189, 13)
        Me.llSEditor.TabIndex = 41
        Me.llSEditor.TabStop = True
        Me.llSEditor.Text = "Rich Text (HTML) Email Content Editor"
        '
        'llSPreferences
        '
        Me.llSPreferences.AutoSize = True
        Me.llSPreferences.BackColor = System.Drawing.Color.Transparent
        Me.llSPreferences.Location = New System.Drawing.Point(9, 211)
        Me.llSPreferences.Name = "llSPreferences"
        Me.llSPreferences.Size = New System.Drawing.Size(65, 13)
        Me.llSPreferences.TabIndex = 40
        Me.llSPreferences.TabStop = True
        Me.llSPreferences.Text = "Preferences"
        '
        'llSProxies
        '
        Me.llSProxies.AutoSize = True
        Me.llSProxies.BackColor = System.Drawing.Color.Transparent
        Me.llSProxies.Location = New System.Drawing.Point(9, 189)
        Me.llSProxies.Name = "llSProxies"
        Me.llSProxies.Size = New System.Drawing.Size(75, 13)
        Me.llSProxies.TabIndex = 39
        Me.llSProxies.TabStop = True
        Me.llSProxies.Text = "Proxy Servers"
        '
        'llSMacros
        '
        Me.llSMacros.AutoSize = True
        Me.llSMacros.BackColor = System.Drawing.Color.Transparent
        Me.llSMacros.Location = New System.Drawing.Point(9, 167)
        Me.llSMacros.Name = "llSMacros"
        Me.llSMacros.Size = New System.Drawing.Size(41, 13)
        Me.llSMacros.TabIndex = 38
        Me.llSMacros.TabStop = True
        Me.llSMacros.Text = "Macros"
        '
        'llSAdd
        '
        Me.llSAdd.AutoSize = True
        Me.llSAdd.BackColor = System.Drawing.Color.Transparent
        Me.llSAdd.Location = New System.Drawing.Point(9, 94)
        Me.llSAdd.Name = "llSAdd"
        Me.llSAdd.Size = New System.Drawing.Size(432, 13)
        Me.llSAdd.TabIndex = 36
        Me.llSAdd.TabStop = True
        Me.llSAdd.Text = "3. Add the containing folders of your email files to AMSFE (checks validity autom" & _
    "atically)."
        '
        'llSWrite
        '
        Me.llSWrite.AutoSize = True
        Me.llSWrite.BackColor = System.Drawing.Color.Transparent
        Me.llSWrite.Location = New System.Drawing.Point(9, 72)
        Me.llSWrite.Name = "llSWrite"
        Me.llSWrite.Size = New System.Drawing.Size(393, 13)
        Me.llSWrite.TabIndex = 35
        Me.llSWrite.TabStop = True
        Me.llSWrite.Text = "2. Write your email files by referring to the interface definitions and sample fi" & _
    "les."
        '
        'llSSMTPs
        '
        Me.llSSMTPs.AutoSize = True
        Me.llSSMTPs.BackColor = System.Drawing.Color.Transparent
        Me.llSSMTPs.Location = New System.Drawing.Point(9, 50)
        Me.llSSMTPs.Name = "llSSMTPs"
        Me.llSSMTPs.Size = New System.Drawing.Size(364, 13)
        Me.llSSMTPs.TabIndex = 34
        Me.llSSMTPs.TabStop = True
        Me.llSSMTPs.Text = "1. Create your SMTP account(s) and do a test (may need a proxy server)."
        '
        'tpEmails
        '
        Me.tpEmails.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpEmails.Controls.Add(Me.bEFOpen)
        Me.tpEmails.Controls.Add(Me.lEmailsTips)
        Me.tpEmails.Controls.Add(Me.clb)
        Me.tpEmails.Controls.Add(Me.bEFDel)
        Me.tpEmails.Controls.Add(Me.bEFAddFolder)
        Me.tpEmails.Location = New System.Drawing.Point(4, 22)
        Me.tpEmails.Name = "tpEmails"
        Me.tpEmails.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEmails.Size = New System.Drawing.Size(778, 429)
        Me.tpEmails.TabIndex = 0
        '
        'bEFOpen
        '
        Me.bEFOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bEFOpen.Location = New System.Drawing.Point(548, 389)
        Me.bEFOpen.Name = "bEFOpen"
        Me.bEFOpen.Size = New System.Drawing.Size(106, 27)
        Me.bEFOpen.TabIndex = 4
        Me.bEFOpen.Text = "&Open Selection"
        Me.bEFOpen.UseVisualStyleBackColor = False
        '
        'lEmailsTips
        '
        Me.lEmailsTips.AutoSize = True
        Me.lEmailsTips.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lEmailsTips.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lEmailsTips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lEmailsTips.Location = New System.Drawing.Point(9, 9)
        Me.lEmailsTips.Name = "lEmailsTips"
        Me.lEmailsTips.Size = New System.Drawing.Size(730, 13)
        Me.lEmailsTips.TabIndex = 0
        Me.lEmailsTips.Text = "Write your email files according to interfaces && samples, and then add their cont" & _
    "aining folders to get automatic emailing. Just add, do NOT need check."
        '
        'clb
        '
        Me.clb.CheckOnClick = True
        Me.clb.FormattingEnabled = True
        Me.clb.Location = New System.Drawing.Point(9, 31)
        Me.clb.Name = "clb"
        Me.clb.Size = New System.Drawing.Size(760, 349)
        Me.clb.Sorted = True
        Me.clb.TabIndex = 1
        '
        'bEFDel
        '
        Me.bEFDel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bEFDel.Location = New System.Drawing.Point(663, 389)
        Me.bEFDel.Name = "bEFDel"
        Me.bEFDel.Size = New System.Drawing.Size(106, 27)
        Me.bEFDel.TabIndex = 5
        Me.bEFDel.Text = "&Delete Selection"
        Me.bEFDel.UseVisualStyleBackColor = False
        '
        'bEFAddFolder
        '
        Me.bEFAddFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bEFAddFolder.Location = New System.Drawing.Point(433, 389)
        Me.bEFAddFolder.Name = "bEFAddFolder"
        Me.bEFAddFolder.Size = New System.Drawing.Size(106, 27)
        Me.bEFAddFolder.TabIndex = 3
        Me.bEFAddFolder.Text = "Add &Emails Folder..."
        Me.bEFAddFolder.UseVisualStyleBackColor = False
        '
        'tpInterfaces
        '
        Me.tpInterfaces.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpInterfaces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpInterfaces.Controls.Add(Me.llInterfaces)
        Me.tpInterfaces.Controls.Add(Me.lInterfacesTips)
        Me.tpInterfaces.Location = New System.Drawing.Point(4, 22)
        Me.tpInterfaces.Name = "tpInterfaces"
        Me.tpInterfaces.Padding = New System.Windows.Forms.Padding(3)
        Me.tpInterfaces.Size = New System.Drawing.Size(778, 429)
        Me.tpInterfaces.TabIndex = 1
        '
        'llInterfaces
        '
        Me.llInterfaces.AutoSize = True
        Me.llInterfaces.BackColor = System.Drawing.Color.Transparent
        Me.llInterfaces.Location = New System.Drawing.Point(9, 31)
        Me.llInterfaces.Name = "llInterfaces"
        Me.llInterfaces.Size = New System.Drawing.Size(486, 13)
        Me.llInterfaces.TabIndex = 1
        Me.llInterfaces.TabStop = True
        Me.llInterfaces.Text = "Please CLICK HERE to read the interface definitions and/or download the sample fi" & _
    "les for reference."
        '
        'lInterfacesTips
        '
        Me.lInterfacesTips.AutoSize = True
        Me.lInterfacesTips.BackColor = System.Drawing.Color.Transparent
        Me.lInterfacesTips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lInterfacesTips.Location = New System.Drawing.Point(9, 9)
        Me.lInterfacesTips.Name = "lInterfacesTips"
        Me.lInterfacesTips.Size = New System.Drawing.Size(738, 13)
        Me.lInterfacesTips.TabIndex = 0
        Me.lInterfacesTips.Text = "In order to timely provide you with the latest interface definitions and samples," & _
    " we put them on the web, please write your email files according to them."
        '
        'tpMacros
        '
        Me.tpMacros.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpMacros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpMacros.Controls.Add(Me.lMacrosTips)
        Me.tpMacros.Controls.Add(Me.bMCopy)
        Me.tpMacros.Controls.Add(Me.lNormalMacro)
        Me.tpMacros.Controls.Add(Me.lGrayMacro)
        Me.tpMacros.Controls.Add(Me.bMDel)
        Me.tpMacros.Controls.Add(Me.bMEdit)
        Me.tpMacros.Controls.Add(Me.bMAdd)
        Me.tpMacros.Controls.Add(Me.lvMacros)
        Me.tpMacros.Location = New System.Drawing.Point(4, 22)
        Me.tpMacros.Name = "tpMacros"
        Me.tpMacros.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMacros.Size = New System.Drawing.Size(778, 429)
        Me.tpMacros.TabIndex = 2
        '
        'lMacrosTips
        '
        Me.lMacrosTips.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lMacrosTips.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMacrosTips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lMacrosTips.Location = New System.Drawing.Point(9, 9)
        Me.lMacrosTips.Name = "lMacrosTips"
        Me.lMacrosTips.Size = New System.Drawing.Size(760, 26)
        Me.lMacrosTips.TabIndex = 43
        Me.lMacrosTips.Text = resources.GetString("lMacrosTips.Text")
        '
        'bMCopy
        '
        Me.bMCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.bMCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bMCopy.ForeColor = System.Drawing.Color.White
        Me.bMCopy.Location = New System.Drawing.Point(694, 393)
        Me.bMCopy.Name = "bMCopy"
        Me.bMCopy.Size = New System.Drawing.Size(75, 27)
        Me.bMCopy.TabIndex = 50
        Me.bMCopy.Text = "&Copy Name"
        Me.bMCopy.UseVisualStyleBackColor = False
        '
        'lNormalMacro
        '
        Me.lNormalMacro.AutoSize = True
        Me.lNormalMacro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lNormalMacro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lNormalMacro.Location = New System.Drawing.Point(127, 400)
        Me.lNormalMacro.Name = "lNormalMacro"
        Me.lNormalMacro.Size = New System.Drawing.Size(134, 13)
        Me.lNormalMacro.TabIndex = 46
        Me.lNormalMacro.Text = "Normal - User-defined."
        '
        'lGrayMacro
        '
        Me.lGrayMacro.AutoSize = True
        Me.lGrayMacro.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lGrayMacro.ForeColor = System.Drawing.Color.Gray
        Me.lGrayMacro.Location = New System.Drawing.Point(9, 400)
        Me.lGrayMacro.Name = "lGrayMacro"
        Me.lGrayMacro.Size = New System.Drawing.Size(109, 13)
        Me.lGrayMacro.TabIndex = 45
        Me.lGrayMacro.Text = "Gray - Predefined."
        '
        'bMDel
        '
        Me.bMDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.bMDel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bMDel.ForeColor = System.Drawing.Color.White
        Me.bMDel.Location = New System.Drawing.Point(610, 393)
        Me.bMDel.Name = "bMDel"
        Me.bMDel.Size = New System.Drawing.Size(75, 27)
        Me.bMDel.TabIndex = 49
        Me.bMDel.Text = "&Delete"
        Me.bMDel.UseVisualStyleBackColor = False
        '
        'bMEdit
        '
        Me.bMEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.bMEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bMEdit.ForeColor = System.Drawing.Color.White
        Me.bMEdit.Location = New System.Drawing.Point(526, 393)
        Me.bMEdit.Name = "bMEdit"
        Me.bMEdit.Size = New System.Drawing.Size(75, 27)
        Me.bMEdit.TabIndex = 48
        Me.bMEdit.Text = "&Edit..."
        Me.bMEdit.UseVisualStyleBackColor = False
        '
        'bMAdd
        '
        Me.bMAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.bMAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bMAdd.ForeColor = System.Drawing.Color.White
        Me.bMAdd.Location = New System.Drawing.Point(442, 393)
        Me.bMAdd.Name = "bMAdd"
        Me.bMAdd.Size = New System.Drawing.Size(75, 27)
        Me.bMAdd.TabIndex = 47
        Me.bMAdd.Text = "&Add..."
        Me.bMAdd.UseVisualStyleBackColor = False
        '
        'lvMacros
        '
        Me.lvMacros.BackColor = System.Drawing.SystemColors.Window
        Me.lvMacros.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chText, Me.chCate})
        Me.lvMacros.FullRowSelect = True
        Me.lvMacros.GridLines = True
        Me.lvMacros.HideSelection = False
        Me.lvMacros.Location = New System.Drawing.Point(9, 44)
        Me.lvMacros.Name = "lvMacros"
        Me.lvMacros.Size = New System.Drawing.Size(760, 340)
        Me.lvMacros.TabIndex = 44
        Me.lvMacros.UseCompatibleStateImageBehavior = False
        Me.lvMacros.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 232
        '
        'chText
        '
        Me.chText.Text = "(Sample) Text"
        Me.chText.Width = 296
        '
        'chCate
        '
        Me.chCate.Text = "Category"
        Me.chCate.Width = 192
        '
        'tpSMTPs
        '
        Me.tpSMTPs.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpSMTPs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpSMTPs.Controls.Add(Me.bSATest)
        Me.tpSMTPs.Controls.Add(Me.lSMTPsTips)
        Me.tpSMTPs.Controls.Add(Me.bSADefault)
        Me.tpSMTPs.Controls.Add(Me.bSADel)
        Me.tpSMTPs.Controls.Add(Me.bSACopy)
        Me.tpSMTPs.Controls.Add(Me.bSAEdit)
        Me.tpSMTPs.Controls.Add(Me.bSAAdd)
        Me.tpSMTPs.Controls.Add(Me.lvSMTPs)
        Me.tpSMTPs.Location = New System.Drawing.Point(4, 22)
        Me.tpSMTPs.Name = "tpSMTPs"
        Me.tpSMTPs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSMTPs.Size = New System.Drawing.Size(778, 429)
        Me.tpSMTPs.TabIndex = 3
        '
        'bSATest
        '
        Me.bSATest.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSATest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSATest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSATest.Location = New System.Drawing.Point(690, 393)
        Me.bSATest.Name = "bSATest"
        Me.bSATest.Size = New System.Drawing.Size(79, 27)
        Me.bSATest.TabIndex = 19
        Me.bSATest.Text = "&Test"
        Me.bSATest.UseVisualStyleBackColor = False
        '
        'lSMTPsTips
        '
        Me.lSMTPsTips.AutoSize = True
        Me.lSMTPsTips.BackColor = System.Drawing.Color.Transparent
        Me.lSMTPsTips.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lSMTPsTips.Location = New System.Drawing.Point(9, 9)
        Me.lSMTPsTips.Name = "lSMTPsTips"
        Me.lSMTPsTips.Size = New System.Drawing.Size(309, 13)
        Me.lSMTPsTips.TabIndex = 12
        Me.lSMTPsTips.Text = "To send your emails, you must create a SMTP account at least."
        '
        'bSADefault
        '
        Me.bSADefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSADefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSADefault.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.bSADefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSADefault.Location = New System.Drawing.Point(602, 393)
        Me.bSADefault.Name = "bSADefault"
        Me.bSADefault.Size = New System.Drawing.Size(79, 27)
        Me.bSADefault.TabIndex = 18
        Me.bSADefault.Text = "De&fault"
        Me.bSADefault.UseVisualStyleBackColor = False
        '
        'bSADel
        '
        Me.bSADel.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSADel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSADel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSADel.Location = New System.Drawing.Point(514, 393)
        Me.bSADel.Name = "bSADel"
        Me.bSADel.Size = New System.Drawing.Size(79, 27)
        Me.bSADel.TabIndex = 17
        Me.bSADel.Text = "&Delete"
        Me.bSADel.UseVisualStyleBackColor = False
        '
        'bSACopy
        '
        Me.bSACopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSACopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSACopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSACopy.Location = New System.Drawing.Point(426, 393)
        Me.bSACopy.Name = "bSACopy"
        Me.bSACopy.Size = New System.Drawing.Size(79, 27)
        Me.bSACopy.TabIndex = 16
        Me.bSACopy.Text = "&Copy..."
        Me.bSACopy.UseVisualStyleBackColor = False
        '
        'bSAEdit
        '
        Me.bSAEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSAEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSAEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSAEdit.Location = New System.Drawing.Point(338, 393)
        Me.bSAEdit.Name = "bSAEdit"
        Me.bSAEdit.Size = New System.Drawing.Size(79, 27)
        Me.bSAEdit.TabIndex = 15
        Me.bSAEdit.Text = "&Edit..."
        Me.bSAEdit.UseVisualStyleBackColor = False
        '
        'bSAAdd
        '
        Me.bSAAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bSAAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bSAAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bSAAdd.Location = New System.Drawing.Point(250, 393)
        Me.bSAAdd.Name = "bSAAdd"
        Me.bSAAdd.Size = New System.Drawing.Size(79, 27)
        Me.bSAAdd.TabIndex = 14
        Me.bSAAdd.Text = "&Add ->"
        Me.bSAAdd.UseVisualStyleBackColor = False
        '
        'lvSMTPs
        '
        Me.lvSMTPs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chServer, Me.chPort, Me.chEmail})
        Me.lvSMTPs.FullRowSelect = True
        Me.lvSMTPs.GridLines = True
        Me.lvSMTPs.HideSelection = False
        Me.lvSMTPs.Location = New System.Drawing.Point(9, 31)
        Me.lvSMTPs.Name = "lvSMTPs"
        Me.lvSMTPs.Size = New System.Drawing.Size(760, 353)
        Me.lvSMTPs.TabIndex = 13
        Me.lvSMTPs.UseCompatibleStateImageBehavior = False
        Me.lvSMTPs.View = System.Windows.Forms.View.Details
        '
        'chServer
        '
        Me.chServer.Text = "SMTP Server"
        Me.chServer.Width = 369
        '
        'chPort
        '
        Me.chPort.Text = "Port"
        Me.chPort.Width = 67
        '
        'chEmail
        '
        Me.chEmail.Text = "Email Address"
        Me.chEmail.Width = 278
        '
        'tpProxies
        '
        Me.tpProxies.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpProxies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpProxies.Controls.Add(Me.bPSTest)
        Me.tpProxies.Controls.Add(Me.cbProxy)
        Me.tpProxies.Controls.Add(Me.bPSDefault)
        Me.tpProxies.Controls.Add(Me.bPSDel)
        Me.tpProxies.Controls.Add(Me.bPSCopy)
        Me.tpProxies.Controls.Add(Me.bPSEdit)
        Me.tpProxies.Controls.Add(Me.bPSAdd)
        Me.tpProxies.Controls.Add(Me.lvProxies)
        Me.tpProxies.Location = New System.Drawing.Point(4, 22)
        Me.tpProxies.Name = "tpProxies"
        Me.tpProxies.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProxies.Size = New System.Drawing.Size(778, 429)
        Me.tpProxies.TabIndex = 4
        '
        'bPSTest
        '
        Me.bPSTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSTest.Location = New System.Drawing.Point(690, 392)
        Me.bPSTest.Name = "bPSTest"
        Me.bPSTest.Size = New System.Drawing.Size(79, 27)
        Me.bPSTest.TabIndex = 24
        Me.bPSTest.Text = "&Test"
        Me.bPSTest.UseVisualStyleBackColor = False
        '
        'cbProxy
        '
        Me.cbProxy.AutoSize = True
        Me.cbProxy.BackColor = System.Drawing.Color.Transparent
        Me.cbProxy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.cbProxy.Location = New System.Drawing.Point(9, 9)
        Me.cbProxy.Name = "cbProxy"
        Me.cbProxy.Size = New System.Drawing.Size(667, 17)
        Me.cbProxy.TabIndex = 17
        Me.cbProxy.Text = "Connect to your SMTP servers through the default &proxy server (if your PC can not" & _
    " connect to the SMTP server directly in your LAN)."
        Me.cbProxy.UseVisualStyleBackColor = False
        '
        'bPSDefault
        '
        Me.bPSDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSDefault.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.bPSDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSDefault.Location = New System.Drawing.Point(602, 392)
        Me.bPSDefault.Name = "bPSDefault"
        Me.bPSDefault.Size = New System.Drawing.Size(79, 27)
        Me.bPSDefault.TabIndex = 23
        Me.bPSDefault.Text = "De&fault"
        Me.bPSDefault.UseVisualStyleBackColor = False
        '
        'bPSDel
        '
        Me.bPSDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSDel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSDel.Location = New System.Drawing.Point(514, 392)
        Me.bPSDel.Name = "bPSDel"
        Me.bPSDel.Size = New System.Drawing.Size(79, 27)
        Me.bPSDel.TabIndex = 22
        Me.bPSDel.Text = "&Delete"
        Me.bPSDel.UseVisualStyleBackColor = False
        '
        'bPSCopy
        '
        Me.bPSCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSCopy.Location = New System.Drawing.Point(426, 392)
        Me.bPSCopy.Name = "bPSCopy"
        Me.bPSCopy.Size = New System.Drawing.Size(79, 27)
        Me.bPSCopy.TabIndex = 21
        Me.bPSCopy.Text = "&Copy..."
        Me.bPSCopy.UseVisualStyleBackColor = False
        '
        'bPSEdit
        '
        Me.bPSEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSEdit.Location = New System.Drawing.Point(338, 392)
        Me.bPSEdit.Name = "bPSEdit"
        Me.bPSEdit.Size = New System.Drawing.Size(79, 27)
        Me.bPSEdit.TabIndex = 20
        Me.bPSEdit.Text = "&Edit..."
        Me.bPSEdit.UseVisualStyleBackColor = False
        '
        'bPSAdd
        '
        Me.bPSAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.bPSAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bPSAdd.Location = New System.Drawing.Point(250, 392)
        Me.bPSAdd.Name = "bPSAdd"
        Me.bPSAdd.Size = New System.Drawing.Size(79, 27)
        Me.bPSAdd.TabIndex = 19
        Me.bPSAdd.Text = "&Add..."
        Me.bPSAdd.UseVisualStyleBackColor = False
        '
        'lvProxies
        '
        Me.lvProxies.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chAddr, Me.chPSPort, Me.chUser})
        Me.lvProxies.FullRowSelect = True
        Me.lvProxies.GridLines = True
        Me.lvProxies.HideSelection = False
        Me.lvProxies.Location = New System.Drawing.Point(9, 35)
        Me.lvProxies.Name = "lvProxies"
        Me.lvProxies.Size = New System.Drawing.Size(760, 349)
        Me.lvProxies.TabIndex = 18
        Me.lvProxies.UseCompatibleStateImageBehavior = False
        Me.lvProxies.View = System.Windows.Forms.View.Details
        '
        'chAddr
        '
        Me.chAddr.Text = "Address"
        Me.chAddr.Width = 336
        '
        'chPSPort
        '
        Me.chPSPort.Text = "Port"
        Me.chPSPort.Width = 106
        '
        'chUser
        '
        Me.chUser.Text = "User"
        Me.chUser.Width = 265
        '
        'tpPreferences
        '
        Me.tpPreferences.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.tpPreferences.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpPreferences.Controls.Add(Me.Label23)
        Me.tpPreferences.Controls.Add(Me.Label19)
        Me.tpPreferences.Controls.Add(Me.llLog)
        Me.tpPreferences.Controls.Add(Me.Label1)
        Me.tpPreferences.Controls.Add(Me.llChecker)
        Me.tpPreferences.Controls.Add(Me.Label2)
        Me.tpPreferences.Controls.Add(Me.llEditor)
        Me.tpPreferences.Controls.Add(Me.lTools)
        Me.tpPreferences.Controls.Add(Me.lPreferencesArea)
        Me.tpPreferences.Controls.Add(Me.gbSend)
        Me.tpPreferences.Controls.Add(Me.GroupBox1)
        Me.tpPreferences.Controls.Add(Me.bPSave)
        Me.tpPreferences.Controls.Add(Me.bPRestore)
        Me.tpPreferences.Controls.Add(Me.rbPTray)
        Me.tpPreferences.Controls.Add(Me.rbPNormal)
        Me.tpPreferences.Controls.Add(Me.Label5)
        Me.tpPreferences.Location = New System.Drawing.Point(4, 22)
        Me.tpPreferences.Name = "tpPreferences"
        Me.tpPreferences.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPreferences.Size = New System.Drawing.Size(778, 429)
        Me.tpPreferences.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(-112, 244)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1000, 1)
        Me.Label23.TabIndex = 113
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(207, 339)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(382, 13)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "Lets you know which email files will be sent and the successful/failed sendings."
        '
        'llLog
        '
        Me.llLog.AutoSize = True
        Me.llLog.Location = New System.Drawing.Point(9, 339)
        Me.llLog.Name = "llLog"
        Me.llLog.Size = New System.Drawing.Size(125, 13)
        Me.llLog.TabIndex = 110
        Me.llLog.TabStop = True
        Me.llLog.Text = "Queue and Log Manager"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(207, 317)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 13)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "Checks the validity of your email files, and reports the invalid reasons."
        '
        'llChecker
        '
        Me.llChecker.AutoSize = True
        Me.llChecker.Location = New System.Drawing.Point(9, 317)
        Me.llChecker.Name = "llChecker"
        Me.llChecker.Size = New System.Drawing.Size(97, 13)
        Me.llChecker.TabIndex = 108
        Me.llChecker.TabStop = True
        Me.llChecker.Text = "Email Files Checker"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(207, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(459, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Write/design your email content in this WYSIWYG HTML editor to get source code or" & _
    " HTML file."
        '
        'llEditor
        '
        Me.llEditor.AutoSize = True
        Me.llEditor.Location = New System.Drawing.Point(9, 295)
        Me.llEditor.Name = "llEditor"
        Me.llEditor.Size = New System.Drawing.Size(189, 13)
        Me.llEditor.TabIndex = 54
        Me.llEditor.TabStop = True
        Me.llEditor.Text = "Rich Text (HTML) Email Content Editor"
        '
        'lTools
        '
        Me.lTools.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTools.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lTools.Image = CType(resources.GetObject("lTools.Image"), System.Drawing.Image)
        Me.lTools.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lTools.Location = New System.Drawing.Point(9, 254)
        Me.lTools.Name = "lTools"
        Me.lTools.Size = New System.Drawing.Size(96, 32)
        Me.lTools.TabIndex = 53
        Me.lTools.Text = "Tools"
        Me.lTools.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPreferencesArea
        '
        Me.lPreferencesArea.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPreferencesArea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lPreferencesArea.Image = CType(resources.GetObject("lPreferencesArea.Image"), System.Drawing.Image)
        Me.lPreferencesArea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lPreferencesArea.Location = New System.Drawing.Point(9, 9)
        Me.lPreferencesArea.Name = "lPreferencesArea"
        Me.lPreferencesArea.Size = New System.Drawing.Size(165, 32)
        Me.lPreferencesArea.TabIndex = 32
        Me.lPreferencesArea.Text = "Preferences"
        Me.lPreferencesArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbSend
        '
        Me.gbSend.BackColor = System.Drawing.Color.Transparent
        Me.gbSend.Controls.Add(Me.Label8)
        Me.gbSend.Controls.Add(Me.nudOBOInterval)
        Me.gbSend.Controls.Add(Me.nudTryInterval)
        Me.gbSend.Controls.Add(Me.nudTryTimes)
        Me.gbSend.Controls.Add(Me.Label16)
        Me.gbSend.Controls.Add(Me.Label15)
        Me.gbSend.Controls.Add(Me.tbCC)
        Me.gbSend.Controls.Add(Me.cbCCMe)
        Me.gbSend.Controls.Add(Me.Label14)
        Me.gbSend.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.gbSend.Location = New System.Drawing.Point(9, 135)
        Me.gbSend.Name = "gbSend"
        Me.gbSend.Size = New System.Drawing.Size(760, 100)
        Me.gbSend.TabIndex = 41
        Me.gbSend.TabStop = False
        Me.gbSend.Text = "Sending Settings"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(9, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(423, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Here provides a few common sending settings only, most settings are in the email " & _
    "files."
        '
        'nudOBOInterval
        '
        Me.nudOBOInterval.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudOBOInterval.Location = New System.Drawing.Point(691, 42)
        Me.nudOBOInterval.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudOBOInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudOBOInterval.Name = "nudOBOInterval"
        Me.nudOBOInterval.Size = New System.Drawing.Size(60, 20)
        Me.nudOBOInterval.TabIndex = 46
        Me.nudOBOInterval.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudTryInterval
        '
        Me.nudTryInterval.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTryInterval.Location = New System.Drawing.Point(691, 71)
        Me.nudTryInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudTryInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTryInterval.Name = "nudTryInterval"
        Me.nudTryInterval.Size = New System.Drawing.Size(60, 20)
        Me.nudTryInterval.TabIndex = 50
        Me.nudTryInterval.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudTryTimes
        '
        Me.nudTryTimes.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTryTimes.Location = New System.Drawing.Point(369, 71)
        Me.nudTryTimes.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudTryTimes.Name = "nudTryTimes"
        Me.nudTryTimes.Size = New System.Drawing.Size(60, 20)
        Me.nudTryTimes.TabIndex = 48
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(536, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(146, 13)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "R&esending Interval (Minutes)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(190, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(170, 13)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "&Maximal Resending Times If Failed"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCC
        '
        Me.tbCC.Enabled = False
        Me.tbCC.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCC.Location = New System.Drawing.Point(88, 42)
        Me.tbCC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tbCC.Name = "tbCC"
        Me.tbCC.Size = New System.Drawing.Size(341, 20)
        Me.tbCC.TabIndex = 44
        '
        'cbCCMe
        '
        Me.cbCCMe.AutoSize = True
        Me.cbCCMe.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbCCMe.Location = New System.Drawing.Point(9, 44)
        Me.cbCCMe.Name = "cbCCMe"
        Me.cbCCMe.Size = New System.Drawing.Size(70, 17)
        Me.cbCCMe.TabIndex = 43
        Me.cbCCMe.Text = "&CC Me to"
        Me.cbCCMe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbCCMe.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(438, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(244, 13)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Sending &Interval (Seconds) for One by One Mode"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cbSize)
        Me.GroupBox1.Controls.Add(Me.cbFontName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(760, 50)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rich Text (HTML) Email Content Editor"
        '
        'cbSize
        '
        Me.cbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSize.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbSize.FormattingEnabled = True
        Me.cbSize.Items.AddRange(New Object() {"8", "10", "12", "14", "18", "24", "36"})
        Me.cbSize.Location = New System.Drawing.Point(523, 20)
        Me.cbSize.Name = "cbSize"
        Me.cbSize.Size = New System.Drawing.Size(228, 21)
        Me.cbSize.TabIndex = 40
        '
        'cbFontName
        '
        Me.cbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbFontName.FormattingEnabled = True
        Me.cbFontName.Location = New System.Drawing.Point(115, 20)
        Me.cbFontName.Name = "cbFontName"
        Me.cbFontName.Size = New System.Drawing.Size(301, 21)
        Me.cbFontName.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(425, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "&Default Font Size"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Default &Font Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bPSave
        '
        Me.bPSave.AutoSize = True
        Me.bPSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.bPSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPSave.ForeColor = System.Drawing.Color.White
        Me.bPSave.Location = New System.Drawing.Point(600, 12)
        Me.bPSave.Name = "bPSave"
        Me.bPSave.Size = New System.Drawing.Size(80, 27)
        Me.bPSave.TabIndex = 51
        Me.bPSave.Text = "&Save"
        Me.bPSave.UseVisualStyleBackColor = False
        '
        'bPRestore
        '
        Me.bPRestore.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.bPRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPRestore.ForeColor = System.Drawing.Color.White
        Me.bPRestore.Location = New System.Drawing.Point(689, 12)
        Me.bPRestore.Name = "bPRestore"
        Me.bPRestore.Size = New System.Drawing.Size(80, 27)
        Me.bPRestore.TabIndex = 52
        Me.bPRestore.Text = "&Restore"
        Me.bPRestore.UseVisualStyleBackColor = False
        '
        'rbPTray
        '
        Me.rbPTray.AutoSize = True
        Me.rbPTray.BackColor = System.Drawing.Color.Transparent
        Me.rbPTray.Location = New System.Drawing.Point(183, 50)
        Me.rbPTray.Name = "rbPTray"
        Me.rbPTray.Size = New System.Drawing.Size(85, 17)
        Me.rbPTray.TabIndex = 35
        Me.rbPTray.Text = "System &Tray"
        Me.rbPTray.UseVisualStyleBackColor = False
        '
        'rbPNormal
        '
        Me.rbPNormal.AutoSize = True
        Me.rbPNormal.BackColor = System.Drawing.Color.Transparent
        Me.rbPNormal.Checked = True
        Me.rbPNormal.Location = New System.Drawing.Point(116, 50)
        Me.rbPNormal.Name = "rbPNormal"
        Me.rbPNormal.Size = New System.Drawing.Size(58, 17)
        Me.rbPNormal.TabIndex = 34
        Me.rbPNormal.TabStop = True
        Me.rbPNormal.Text = "&Normal"
        Me.rbPNormal.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Startup Position"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't
        '
        Me.t.Enabled = True
        Me.t.Interval = 1600
        '
        'cmsSA
        '
        Me.cmsSA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiN, Me.tsmiG, Me.tsmiH})
        Me.cmsSA.Name = "cms"
        Me.cmsSA.Size = New System.Drawing.Size(175, 70)
        '
        'tsmiN
        '
        Me.tsmiN.Name = "tsmiN"
        Me.tsmiN.Size = New System.Drawing.Size(174, 22)
        Me.tsmiN.Text = "&Normal Account..."
        '
        'tsmiG
        '
        Me.tsmiG.Name = "tsmiG"
        Me.tsmiG.Size = New System.Drawing.Size(174, 22)
        Me.tsmiG.Text = "&Gmail Account..."
        '
        'tsmiH
        '
        Me.tsmiH.Name = "tsmiH"
        Me.tsmiH.Size = New System.Drawing.Size(174, 22)
        Me.tsmiH.Text = "&Microsoft Account..."
        '
        'ni
        '
        Me.ni.Icon = CType(resources.GetObject("ni.Icon"), System.Drawing.Icon)
        Me.ni.Text = "Auto Mail Sender File Edition"
        Me.ni.Visible = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(777, 85)
        Me.Label9.TabIndex = 37
        '
        'lEmails
        '
        Me.lEmails.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lEmails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lEmails.ForeColor = System.Drawing.Color.White
        Me.lEmails.Image = CType(resources.GetObject("lEmails.Image"), System.Drawing.Image)
        Me.lEmails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lEmails.Location = New System.Drawing.Point(75, 91)
        Me.lEmails.Name = "lEmails"
        Me.lEmails.Size = New System.Drawing.Size(106, 35)
        Me.lEmails.TabIndex = 39
        Me.lEmails.Text = "Email Folders"
        Me.lEmails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lInterfaces
        '
        Me.lInterfaces.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lInterfaces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lInterfaces.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lInterfaces.ForeColor = System.Drawing.Color.White
        Me.lInterfaces.Image = CType(resources.GetObject("lInterfaces.Image"), System.Drawing.Image)
        Me.lInterfaces.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lInterfaces.Location = New System.Drawing.Point(180, 91)
        Me.lInterfaces.Name = "lInterfaces"
        Me.lInterfaces.Size = New System.Drawing.Size(148, 35)
        Me.lInterfaces.TabIndex = 41
        Me.lInterfaces.Text = "Interfaces && Samples"
        Me.lInterfaces.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lMacros
        '
        Me.lMacros.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lMacros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMacros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lMacros.ForeColor = System.Drawing.Color.White
        Me.lMacros.Image = CType(resources.GetObject("lMacros.Image"), System.Drawing.Image)
        Me.lMacros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lMacros.Location = New System.Drawing.Point(327, 91)
        Me.lMacros.Name = "lMacros"
        Me.lMacros.Size = New System.Drawing.Size(83, 35)
        Me.lMacros.TabIndex = 42
        Me.lMacros.Text = "Macros"
        Me.lMacros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lSMTPs
        '
        Me.lSMTPs.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lSMTPs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSMTPs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lSMTPs.ForeColor = System.Drawing.Color.White
        Me.lSMTPs.Image = CType(resources.GetObject("lSMTPs.Image"), System.Drawing.Image)
        Me.lSMTPs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lSMTPs.Location = New System.Drawing.Point(409, 91)
        Me.lSMTPs.Name = "lSMTPs"
        Me.lSMTPs.Size = New System.Drawing.Size(119, 35)
        Me.lSMTPs.TabIndex = 43
        Me.lSMTPs.Text = "SMTP Accounts"
        Me.lSMTPs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lProxies
        '
        Me.lProxies.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lProxies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lProxies.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lProxies.ForeColor = System.Drawing.Color.White
        Me.lProxies.Image = CType(resources.GetObject("lProxies.Image"), System.Drawing.Image)
        Me.lProxies.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lProxies.Location = New System.Drawing.Point(527, 91)
        Me.lProxies.Name = "lProxies"
        Me.lProxies.Size = New System.Drawing.Size(115, 35)
        Me.lProxies.TabIndex = 44
        Me.lProxies.Text = "Proxy Servers"
        Me.lProxies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPreferences
        '
        Me.lPreferences.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.lPreferences.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPreferences.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lPreferences.ForeColor = System.Drawing.Color.White
        Me.lPreferences.Image = CType(resources.GetObject("lPreferences.Image"), System.Drawing.Image)
        Me.lPreferences.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lPreferences.Location = New System.Drawing.Point(641, 91)
        Me.lPreferences.Name = "lPreferences"
        Me.lPreferences.Size = New System.Drawing.Size(139, 35)
        Me.lPreferences.TabIndex = 45
        Me.lPreferences.Text = "Preferences && Tools"
        Me.lPreferences.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lLeft
        '
        Me.lLeft.Location = New System.Drawing.Point(0, 0)
        Me.lLeft.Name = "lLeft"
        Me.lLeft.Size = New System.Drawing.Size(3, 1000)
        Me.lLeft.TabIndex = 46
        '
        'lMiddle
        '
        Me.lMiddle.Location = New System.Drawing.Point(0, 126)
        Me.lMiddle.Name = "lMiddle"
        Me.lMiddle.Size = New System.Drawing.Size(1000, 4)
        Me.lMiddle.TabIndex = 47
        '
        'lStart
        '
        Me.lStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lStart.Image = CType(resources.GetObject("lStart.Image"), System.Drawing.Image)
        Me.lStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lStart.Location = New System.Drawing.Point(3, 91)
        Me.lStart.Name = "lStart"
        Me.lStart.Size = New System.Drawing.Size(73, 35)
        Me.lStart.TabIndex = 48
        Me.lStart.Text = "Start"
        Me.lStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lRight
        '
        Me.lRight.Location = New System.Drawing.Point(781, -219)
        Me.lRight.Name = "lRight"
        Me.lRight.Size = New System.Drawing.Size(3, 1000)
        Me.lRight.TabIndex = 49
        '
        'lButtom
        '
        Me.lButtom.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.lButtom.Location = New System.Drawing.Point(-82, 559)
        Me.lButtom.Name = "lButtom"
        Me.lButtom.Size = New System.Drawing.Size(1000, 10)
        Me.lButtom.TabIndex = 51
        '
        'pbBanner
        '
        Me.pbBanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbBanner.Image = CType(resources.GetObject("pbBanner.Image"), System.Drawing.Image)
        Me.pbBanner.Location = New System.Drawing.Point(164, 9)
        Me.pbBanner.Name = "pbBanner"
        Me.pbBanner.Size = New System.Drawing.Size(354, 74)
        Me.pbBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbBanner.TabIndex = 52
        Me.pbBanner.TabStop = False
        Me.tt.SetToolTip(Me.pbBanner, "Visit AMSFE's official site.")
        '
        'bHelp
        '
        Me.bHelp.AutoSize = True
        Me.bHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bHelp.FlatAppearance.BorderSize = 0
        Me.bHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bHelp.Image = CType(resources.GetObject("bHelp.Image"), System.Drawing.Image)
        Me.bHelp.Location = New System.Drawing.Point(717, 31)
        Me.bHelp.Name = "bHelp"
        Me.bHelp.Size = New System.Drawing.Size(40, 40)
        Me.bHelp.TabIndex = 129
        Me.tt.SetToolTip(Me.bHelp, "Help")
        Me.bHelp.UseVisualStyleBackColor = False
        '
        'bLicense
        '
        Me.bLicense.AutoSize = True
        Me.bLicense.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bLicense.FlatAppearance.BorderSize = 0
        Me.bLicense.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bLicense.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.bLicense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bLicense.Image = CType(resources.GetObject("bLicense.Image"), System.Drawing.Image)
        Me.bLicense.Location = New System.Drawing.Point(668, 31)
        Me.bLicense.Name = "bLicense"
        Me.bLicense.Size = New System.Drawing.Size(40, 40)
        Me.bLicense.TabIndex = 128
        Me.tt.SetToolTip(Me.bLicense, "License")
        Me.bLicense.UseVisualStyleBackColor = False
        '
        'cmsLicense
        '
        Me.cmsLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLView, Me.tsmiLBuy, Me.tsmiLRetrieve})
        Me.cmsLicense.Name = "cms"
        Me.cmsLicense.Size = New System.Drawing.Size(207, 70)
        '
        'tsmiLView
        '
        Me.tsmiLView.Name = "tsmiLView"
        Me.tsmiLView.Size = New System.Drawing.Size(206, 22)
        Me.tsmiLView.Text = "View/Upgrade License..."
        '
        'tsmiLBuy
        '
        Me.tsmiLBuy.Name = "tsmiLBuy"
        Me.tsmiLBuy.Size = New System.Drawing.Size(206, 22)
        Me.tsmiLBuy.Text = "Purchase License/Service"
        '
        'tsmiLRetrieve
        '
        Me.tsmiLRetrieve.Name = "tsmiLRetrieve"
        Me.tsmiLRetrieve.Size = New System.Drawing.Size(206, 22)
        Me.tsmiLRetrieve.Text = "Retrieve License Key"
        '
        'cmsHelp
        '
        Me.cmsHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHHelp, Me.tsmiHRecommend, Me.tsmiHSupport, Me.tsmiHHome, Me.tsmiHFAQ, Me.tsmiHBlog, Me.tsmiHLatest, Me.tsmiHAbout})
        Me.cmsHelp.Name = "cms"
        Me.cmsHelp.Size = New System.Drawing.Size(198, 180)
        '
        'tsmiHHelp
        '
        Me.tsmiHHelp.Name = "tsmiHHelp"
        Me.tsmiHHelp.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHHelp.Text = "Online Help"
        '
        'tsmiHRecommend
        '
        Me.tsmiHRecommend.Name = "tsmiHRecommend"
        Me.tsmiHRecommend.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHRecommend.Text = "Recommend to Friends"
        '
        'tsmiHSupport
        '
        Me.tsmiHSupport.Name = "tsmiHSupport"
        Me.tsmiHSupport.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHSupport.Text = "Request Support"
        '
        'tsmiHHome
        '
        Me.tsmiHHome.Name = "tsmiHHome"
        Me.tsmiHHome.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHHome.Text = "Home Page"
        '
        'tsmiHFAQ
        '
        Me.tsmiHFAQ.Name = "tsmiHFAQ"
        Me.tsmiHFAQ.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHFAQ.Text = "Online FAQ"
        '
        'tsmiHBlog
        '
        Me.tsmiHBlog.Name = "tsmiHBlog"
        Me.tsmiHBlog.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHBlog.Text = "Official Blog"
        '
        'tsmiHLatest
        '
        Me.tsmiHLatest.Name = "tsmiHLatest"
        Me.tsmiHLatest.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHLatest.Text = "Check Latest Version"
        '
        'tsmiHAbout
        '
        Me.tsmiHAbout.Name = "tsmiHAbout"
        Me.tsmiHAbout.Size = New System.Drawing.Size(197, 22)
        Me.tsmiHAbout.Text = "About"
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Yellow
        Me.lProgress.Location = New System.Drawing.Point(-900, -900)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(311, 35)
        Me.lProgress.TabIndex = 131
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'lLicense
        '
        Me.lLicense.AutoSize = True
        Me.lLicense.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.lLicense.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lLicense.ForeColor = System.Drawing.Color.Yellow
        Me.lLicense.Location = New System.Drawing.Point(673, 9)
        Me.lLicense.Name = "lLicense"
        Me.lLicense.Size = New System.Drawing.Size(67, 13)
        Me.lLicense.TabIndex = 132
        Me.lLicense.Text = "Free License"
        Me.lLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tQ
        '
        Me.tQ.Enabled = True
        Me.tQ.Interval = 19000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(783, 562)
        Me.Controls.Add(Me.lLicense)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.bLicense)
        Me.Controls.Add(Me.pbBanner)
        Me.Controls.Add(Me.lButtom)
        Me.Controls.Add(Me.lRight)
        Me.Controls.Add(Me.lStart)
        Me.Controls.Add(Me.lMiddle)
        Me.Controls.Add(Me.lLeft)
        Me.Controls.Add(Me.lPreferences)
        Me.Controls.Add(Me.lProxies)
        Me.Controls.Add(Me.lSMTPs)
        Me.Controls.Add(Me.lMacros)
        Me.Controls.Add(Me.lInterfaces)
        Me.Controls.Add(Me.lEmails)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto Mail Sender File Edition"
        Me.tc.ResumeLayout(False)
        Me.tpStart.ResumeLayout(False)
        Me.tpStart.PerformLayout()
        Me.tpEmails.ResumeLayout(False)
        Me.tpEmails.PerformLayout()
        Me.tpInterfaces.ResumeLayout(False)
        Me.tpInterfaces.PerformLayout()
        Me.tpMacros.ResumeLayout(False)
        Me.tpMacros.PerformLayout()
        Me.tpSMTPs.ResumeLayout(False)
        Me.tpSMTPs.PerformLayout()
        Me.tpProxies.ResumeLayout(False)
        Me.tpProxies.PerformLayout()
        Me.tpPreferences.ResumeLayout(False)
        Me.tpPreferences.PerformLayout()
        Me.gbSend.ResumeLayout(False)
        Me.gbSend.PerformLayout()
        CType(Me.nudOBOInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTryInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTryTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.cmsSA.ResumeLayout(False)
        CType(Me.pbBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsLicense.ResumeLayout(False)
        Me.cmsHelp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
