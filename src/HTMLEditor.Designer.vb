<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTMLEditor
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTMLEditor))
        Me.tc = New System.Windows.Forms.TabControl
        Me.tpDesign = New System.Windows.Forms.TabPage
        Me.pColor = New System.Windows.Forms.Panel
        Me.lMore = New System.Windows.Forms.Label
        Me.lWh = New System.Windows.Forms.Label
        Me.lAq = New System.Windows.Forms.Label
        Me.lFu = New System.Windows.Forms.Label
        Me.lBlu = New System.Windows.Forms.Label
        Me.lYe = New System.Windows.Forms.Label
        Me.lLi = New System.Windows.Forms.Label
        Me.lRe = New System.Windows.Forms.Label
        Me.lSi = New System.Windows.Forms.Label
        Me.lGra = New System.Windows.Forms.Label
        Me.lTe = New System.Windows.Forms.Label
        Me.lPu = New System.Windows.Forms.Label
        Me.lNa = New System.Windows.Forms.Label
        Me.lOl = New System.Windows.Forms.Label
        Me.lGr = New System.Windows.Forms.Label
        Me.lMa = New System.Windows.Forms.Label
        Me.lBl = New System.Windows.Forms.Label
        Me.lWhC = New System.Windows.Forms.Label
        Me.lAqC = New System.Windows.Forms.Label
        Me.lFuC = New System.Windows.Forms.Label
        Me.lBluC = New System.Windows.Forms.Label
        Me.lYeC = New System.Windows.Forms.Label
        Me.lLiC = New System.Windows.Forms.Label
        Me.lReC = New System.Windows.Forms.Label
        Me.lSiC = New System.Windows.Forms.Label
        Me.lGraC = New System.Windows.Forms.Label
        Me.lTeC = New System.Windows.Forms.Label
        Me.lPuC = New System.Windows.Forms.Label
        Me.lNaC = New System.Windows.Forms.Label
        Me.lOlC = New System.Windows.Forms.Label
        Me.lGrC = New System.Windows.Forms.Label
        Me.lMaC = New System.Windows.Forms.Label
        Me.lBlC = New System.Windows.Forms.Label
        Me.pHTMLToolbar = New System.Windows.Forms.Panel
        Me.bBackground = New System.Windows.Forms.Button
        Me.bLine = New System.Windows.Forms.Button
        Me.bImg = New System.Windows.Forms.Button
        Me.bLink = New System.Windows.Forms.Button
        Me.bRLink = New System.Windows.Forms.Button
        Me.bRight = New System.Windows.Forms.Button
        Me.bLeft = New System.Windows.Forms.Button
        Me.bCenter = New System.Windows.Forms.Button
        Me.bInc = New System.Windows.Forms.Button
        Me.bSymbol = New System.Windows.Forms.Button
        Me.bNum = New System.Windows.Forms.Button
        Me.bDec = New System.Windows.Forms.Button
        Me.bBack = New System.Windows.Forms.Button
        Me.bUnderline = New System.Windows.Forms.Button
        Me.bFore = New System.Windows.Forms.Button
        Me.bItalic = New System.Windows.Forms.Button
        Me.cbFontSize = New System.Windows.Forms.ComboBox
        Me.cbFontName = New System.Windows.Forms.ComboBox
        Me.bBold = New System.Windows.Forms.Button
        Me.wbDesign = New System.Windows.Forms.WebBrowser
        Me.tpSource = New System.Windows.Forms.TabPage
        Me.tbSource = New System.Windows.Forms.TextBox
        Me.tpPreview = New System.Windows.Forms.TabPage
        Me.wbPreview = New System.Windows.Forms.WebBrowser
        Me.ilTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiPic = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCol = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSound = New System.Windows.Forms.ToolStripMenuItem
        Me.tss = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiRPic = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRCol = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRSound = New System.Windows.Forms.ToolStripMenuItem
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbGet = New System.Windows.Forms.ToolStripButton
        Me.tsddbInsert = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiMacro = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRec = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSend = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiText = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton
        Me.tss5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lTip = New System.Windows.Forms.Label
        Me.tc.SuspendLayout()
        Me.tpDesign.SuspendLayout()
        Me.pColor.SuspendLayout()
        Me.pHTMLToolbar.SuspendLayout()
        Me.tpSource.SuspendLayout()
        Me.tpPreview.SuspendLayout()
        Me.cms.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpDesign)
        Me.tc.Controls.Add(Me.tpSource)
        Me.tc.Controls.Add(Me.tpPreview)
        Me.tc.ImageList = Me.ilTabs
        Me.tc.Location = New System.Drawing.Point(9, 77)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(769, 400)
        Me.tc.TabIndex = 2
        '
        'tpDesign
        '
        Me.tpDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpDesign.Controls.Add(Me.pColor)
        Me.tpDesign.Controls.Add(Me.pHTMLToolbar)
        Me.tpDesign.Controls.Add(Me.wbDesign)
        Me.tpDesign.ImageIndex = 0
        Me.tpDesign.Location = New System.Drawing.Point(4, 23)
        Me.tpDesign.Name = "tpDesign"
        Me.tpDesign.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDesign.Size = New System.Drawing.Size(761, 373)
        Me.tpDesign.TabIndex = 0
        Me.tpDesign.Text = "Design"
        Me.tpDesign.UseVisualStyleBackColor = True
        '
        'pColor
        '
        Me.pColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColor.Controls.Add(Me.lMore)
        Me.pColor.Controls.Add(Me.lWh)
        Me.pColor.Controls.Add(Me.lAq)
        Me.pColor.Controls.Add(Me.lFu)
        Me.pColor.Controls.Add(Me.lBlu)
        Me.pColor.Controls.Add(Me.lYe)
        Me.pColor.Controls.Add(Me.lLi)
        Me.pColor.Controls.Add(Me.lRe)
        Me.pColor.Controls.Add(Me.lSi)
        Me.pColor.Controls.Add(Me.lGra)
        Me.pColor.Controls.Add(Me.lTe)
        Me.pColor.Controls.Add(Me.lPu)
        Me.pColor.Controls.Add(Me.lNa)
        Me.pColor.Controls.Add(Me.lOl)
        Me.pColor.Controls.Add(Me.lGr)
        Me.pColor.Controls.Add(Me.lMa)
        Me.pColor.Controls.Add(Me.lBl)
        Me.pColor.Controls.Add(Me.lWhC)
        Me.pColor.Controls.Add(Me.lAqC)
        Me.pColor.Controls.Add(Me.lFuC)
        Me.pColor.Controls.Add(Me.lBluC)
        Me.pColor.Controls.Add(Me.lYeC)
        Me.pColor.Controls.Add(Me.lLiC)
        Me.pColor.Controls.Add(Me.lReC)
        Me.pColor.Controls.Add(Me.lSiC)
        Me.pColor.Controls.Add(Me.lGraC)
        Me.pColor.Controls.Add(Me.lTeC)
        Me.pColor.Controls.Add(Me.lPuC)
        Me.pColor.Controls.Add(Me.lNaC)
        Me.pColor.Controls.Add(Me.lOlC)
        Me.pColor.Controls.Add(Me.lGrC)
        Me.pColor.Controls.Add(Me.lMaC)
        Me.pColor.Controls.Add(Me.lBlC)
        Me.pColor.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pColor.Location = New System.Drawing.Point(323, 96)
        Me.pColor.Name = "pColor"
        Me.pColor.Size = New System.Drawing.Size(81, 271)
        Me.pColor.TabIndex = 22
        Me.pColor.Visible = False
        '
        'lMore
        '
        Me.lMore.AutoSize = True
        Me.lMore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lMore.Location = New System.Drawing.Point(38, 255)
        Me.lMore.Name = "lMore"
        Me.lMore.Size = New System.Drawing.Size(43, 13)
        Me.lMore.TabIndex = 2
        Me.lMore.Text = "More..."
        '
        'lWh
        '
        Me.lWh.AutoSize = True
        Me.lWh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lWh.Location = New System.Drawing.Point(38, 240)
        Me.lWh.Name = "lWh"
        Me.lWh.Size = New System.Drawing.Size(35, 13)
        Me.lWh.TabIndex = 2
        Me.lWh.Text = "White"
        '
        'lAq
        '
        Me.lAq.AutoSize = True
        Me.lAq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lAq.Location = New System.Drawing.Point(38, 224)
        Me.lAq.Name = "lAq"
        Me.lAq.Size = New System.Drawing.Size(32, 13)
        Me.lAq.TabIndex = 2
        Me.lAq.Text = "Aqua"
        '
        'lFu
        '
        Me.lFu.AutoSize = True
        Me.lFu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lFu.Location = New System.Drawing.Point(38, 208)
        Me.lFu.Name = "lFu"
        Me.lFu.Size = New System.Drawing.Size(43, 13)
        Me.lFu.TabIndex = 2
        Me.lFu.Text = "Fuchsia"
        '
        'lBlu
        '
        Me.lBlu.AutoSize = True
        Me.lBlu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lBlu.Location = New System.Drawing.Point(38, 192)
        Me.lBlu.Name = "lBlu"
        Me.lBlu.Size = New System.Drawing.Size(27, 13)
        Me.lBlu.TabIndex = 2
        Me.lBlu.Text = "Blue"
        '
        'lYe
        '
        Me.lYe.AutoSize = True
        Me.lYe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lYe.Location = New System.Drawing.Point(38, 176)
        Me.lYe.Name = "lYe"
        Me.lYe.Size = New System.Drawing.Size(37, 13)
        Me.lYe.TabIndex = 2
        Me.lYe.Text = "Yellow"
        '
        'lLi
        '
        Me.lLi.AutoSize = True
        Me.lLi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lLi.Location = New System.Drawing.Point(38, 161)
        Me.lLi.Name = "lLi"
        Me.lLi.Size = New System.Drawing.Size(28, 13)
        Me.lLi.TabIndex = 2
        Me.lLi.Text = "Lime"
        '
        'lRe
        '
        Me.lRe.AutoSize = True
        Me.lRe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lRe.Location = New System.Drawing.Point(38, 145)
        Me.lRe.Name = "lRe"
        Me.lRe.Size = New System.Drawing.Size(26, 13)
        Me.lRe.TabIndex = 2
        Me.lRe.Text = "Red"
        '
        'lSi
        '
        Me.lSi.AutoSize = True
        Me.lSi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lSi.Location = New System.Drawing.Point(38, 129)
        Me.lSi.Name = "lSi"
        Me.lSi.Size = New System.Drawing.Size(33, 13)
        Me.lSi.TabIndex = 2
        Me.lSi.Text = "Silver"
        '
        'lGra
        '
        Me.lGra.AutoSize = True
        Me.lGra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lGra.Location = New System.Drawing.Point(38, 113)
        Me.lGra.Name = "lGra"
        Me.lGra.Size = New System.Drawing.Size(30, 13)
        Me.lGra.TabIndex = 2
        Me.lGra.Text = "Gray"
        '
        'lTe
        '
        Me.lTe.AutoSize = True
        Me.lTe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lTe.Location = New System.Drawing.Point(38, 97)
        Me.lTe.Name = "lTe"
        Me.lTe.Size = New System.Drawing.Size(27, 13)
        Me.lTe.TabIndex = 2
        Me.lTe.Text = "Teal"
        '
        'lPu
        '
        Me.lPu.AutoSize = True
        Me.lPu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lPu.Location = New System.Drawing.Point(38, 82)
        Me.lPu.Name = "lPu"
        Me.lPu.Size = New System.Drawing.Size(37, 13)
        Me.lPu.TabIndex = 2
        Me.lPu.Text = "Purple"
        '
        'lNa
        '
        Me.lNa.AutoSize = True
        Me.lNa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lNa.Location = New System.Drawing.Point(38, 66)
        Me.lNa.Name = "lNa"
        Me.lNa.Size = New System.Drawing.Size(32, 13)
        Me.lNa.TabIndex = 2
        Me.lNa.Text = "Navy"
        '
        'lOl
        '
        Me.lOl.AutoSize = True
        Me.lOl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lOl.Location = New System.Drawing.Point(38, 50)
        Me.lOl.Name = "lOl"
        Me.lOl.Size = New System.Drawing.Size(31, 13)
        Me.lOl.TabIndex = 2
        Me.lOl.Text = "Olive"
        '
        'lGr
        '
        Me.lGr.AutoSize = True
        Me.lGr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lGr.Location = New System.Drawing.Point(38, 34)
        Me.lGr.Name = "lGr"
        Me.lGr.Size = New System.Drawing.Size(36, 13)
        Me.lGr.TabIndex = 2
        Me.lGr.Text = "Green"
        '
        'lMa
        '
        Me.lMa.AutoSize = True
        Me.lMa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lMa.Location = New System.Drawing.Point(38, 19)
        Me.lMa.Name = "lMa"
        Me.lMa.Size = New System.Drawing.Size(43, 13)
        Me.lMa.TabIndex = 2
        Me.lMa.Text = "Maroon"
        '
        'lBl
        '
        Me.lBl.AutoSize = True
        Me.lBl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lBl.Location = New System.Drawing.Point(38, 3)
        Me.lBl.Name = "lBl"
        Me.lBl.Size = New System.Drawing.Size(31, 13)
        Me.lBl.TabIndex = 2
        Me.lBl.Text = "Black"
        '
        'lWhC
        '
        Me.lWhC.BackColor = System.Drawing.Color.White
        Me.lWhC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lWhC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lWhC.Location = New System.Drawing.Point(3, 240)
        Me.lWhC.Name = "lWhC"
        Me.lWhC.Size = New System.Drawing.Size(33, 13)
        Me.lWhC.TabIndex = 1
        '
        'lAqC
        '
        Me.lAqC.BackColor = System.Drawing.Color.Aqua
        Me.lAqC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lAqC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lAqC.Location = New System.Drawing.Point(3, 224)
        Me.lAqC.Name = "lAqC"
        Me.lAqC.Size = New System.Drawing.Size(33, 13)
        Me.lAqC.TabIndex = 1
        '
        'lFuC
        '
        Me.lFuC.BackColor = System.Drawing.Color.Fuchsia
        Me.lFuC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lFuC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lFuC.Location = New System.Drawing.Point(3, 208)
        Me.lFuC.Name = "lFuC"
        Me.lFuC.Size = New System.Drawing.Size(33, 13)
        Me.lFuC.TabIndex = 1
        '
        'lBluC
        '
        Me.lBluC.BackColor = System.Drawing.Color.Blue
        Me.lBluC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBluC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lBluC.Location = New System.Drawing.Point(3, 192)
        Me.lBluC.Name = "lBluC"
        Me.lBluC.Size = New System.Drawing.Size(33, 13)
        Me.lBluC.TabIndex = 1
        '
        'lYeC
        '
        Me.lYeC.BackColor = System.Drawing.Color.Yellow
        Me.lYeC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lYeC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lYeC.Location = New System.Drawing.Point(3, 176)
        Me.lYeC.Name = "lYeC"
        Me.lYeC.Size = New System.Drawing.Size(33, 13)
        Me.lYeC.TabIndex = 1
        '
        'lLiC
        '
        Me.lLiC.BackColor = System.Drawing.Color.Lime
        Me.lLiC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLiC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lLiC.Location = New System.Drawing.Point(3, 161)
        Me.lLiC.Name = "lLiC"
        Me.lLiC.Size = New System.Drawing.Size(33, 13)
        Me.lLiC.TabIndex = 1
        '
        'lReC
        '
        Me.lReC.BackColor = System.Drawing.Color.Red
        Me.lReC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lReC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lReC.Location = New System.Drawing.Point(3, 145)
        Me.lReC.Name = "lReC"
        Me.lReC.Size = New System.Drawing.Size(33, 13)
        Me.lReC.TabIndex = 1
        '
        'lSiC
        '
        Me.lSiC.BackColor = System.Drawing.Color.Silver
        Me.lSiC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSiC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lSiC.Location = New System.Drawing.Point(3, 129)
        Me.lSiC.Name = "lSiC"
        Me.lSiC.Size = New System.Drawing.Size(33, 13)
        Me.lSiC.TabIndex = 1
        '
        'lGraC
        '
        Me.lGraC.BackColor = System.Drawing.Color.Gray
        Me.lGraC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lGraC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lGraC.Location = New System.Drawing.Point(3, 113)
        Me.lGraC.Name = "lGraC"
        Me.lGraC.Size = New System.Drawing.Size(33, 13)
        Me.lGraC.TabIndex = 1
        '
        'lTeC
        '
        Me.lTeC.BackColor = System.Drawing.Color.Teal
        Me.lTeC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lTeC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lTeC.Location = New System.Drawing.Point(3, 97)
        Me.lTeC.Name = "lTeC"
        Me.lTeC.Size = New System.Drawing.Size(33, 13)
        Me.lTeC.TabIndex = 1
        '
        'lPuC
        '
        Me.lPuC.BackColor = System.Drawing.Color.Purple
        Me.lPuC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPuC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lPuC.Location = New System.Drawing.Point(3, 82)
        Me.lPuC.Name = "lPuC"
        Me.lPuC.Size = New System.Drawing.Size(33, 13)
        Me.lPuC.TabIndex = 1
        '
        'lNaC
        '
        Me.lNaC.BackColor = System.Drawing.Color.Navy
        Me.lNaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lNaC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lNaC.Location = New System.Drawing.Point(3, 66)
        Me.lNaC.Name = "lNaC"
        Me.lNaC.Size = New System.Drawing.Size(33, 13)
        Me.lNaC.TabIndex = 1
        '
        'lOlC
        '
        Me.lOlC.BackColor = System.Drawing.Color.Olive
        Me.lOlC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lOlC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lOlC.Location = New System.Drawing.Point(3, 50)
        Me.lOlC.Name = "lOlC"
        Me.lOlC.Size = New System.Drawing.Size(33, 13)
        Me.lOlC.TabIndex = 1
        '
        'lGrC
        '
        Me.lGrC.BackColor = System.Drawing.Color.Green
        Me.lGrC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lGrC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lGrC.Location = New System.Drawing.Point(3, 34)
        Me.lGrC.Name = "lGrC"
        Me.lGrC.Size = New System.Drawing.Size(33, 13)
        Me.lGrC.TabIndex = 1
        '
        'lMaC
        '
        Me.lMaC.BackColor = System.Drawing.Color.Maroon
        Me.lMaC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMaC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lMaC.Location = New System.Drawing.Point(3, 19)
        Me.lMaC.Name = "lMaC"
        Me.lMaC.Size = New System.Drawing.Size(33, 13)
        Me.lMaC.TabIndex = 1
        '
        'lBlC
        '
        Me.lBlC.BackColor = System.Drawing.Color.Black
        Me.lBlC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBlC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lBlC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lBlC.Location = New System.Drawing.Point(3, 3)
        Me.lBlC.Name = "lBlC"
        Me.lBlC.Size = New System.Drawing.Size(33, 13)
        Me.lBlC.TabIndex = 0
        '
        'pHTMLToolbar
        '
        Me.pHTMLToolbar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pHTMLToolbar.Controls.Add(Me.bBackground)
        Me.pHTMLToolbar.Controls.Add(Me.bLine)
        Me.pHTMLToolbar.Controls.Add(Me.bImg)
        Me.pHTMLToolbar.Controls.Add(Me.bLink)
        Me.pHTMLToolbar.Controls.Add(Me.bRLink)
        Me.pHTMLToolbar.Controls.Add(Me.bRight)
        Me.pHTMLToolbar.Controls.Add(Me.bLeft)
        Me.pHTMLToolbar.Controls.Add(Me.bCenter)
        Me.pHTMLToolbar.Controls.Add(Me.bInc)
        Me.pHTMLToolbar.Controls.Add(Me.bSymbol)
        Me.pHTMLToolbar.Controls.Add(Me.bNum)
        Me.pHTMLToolbar.Controls.Add(Me.bDec)
        Me.pHTMLToolbar.Controls.Add(Me.bBack)
        Me.pHTMLToolbar.Controls.Add(Me.bUnderline)
        Me.pHTMLToolbar.Controls.Add(Me.bFore)
        Me.pHTMLToolbar.Controls.Add(Me.bItalic)
        Me.pHTMLToolbar.Controls.Add(Me.cbFontSize)
        Me.pHTMLToolbar.Controls.Add(Me.cbFontName)
        Me.pHTMLToolbar.Controls.Add(Me.bBold)
        Me.pHTMLToolbar.Location = New System.Drawing.Point(0, 0)
        Me.pHTMLToolbar.Name = "pHTMLToolbar"
        Me.pHTMLToolbar.Size = New System.Drawing.Size(602, 20)
        Me.pHTMLToolbar.TabIndex = 51
        '
        'bBackground
        '
        Me.bBackground.AutoSize = True
        Me.bBackground.FlatAppearance.BorderSize = 0
        Me.bBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBackground.Image = CType(resources.GetObject("bBackground.Image"), System.Drawing.Image)
        Me.bBackground.Location = New System.Drawing.Point(577, -3)
        Me.bBackground.Name = "bBackground"
        Me.bBackground.Size = New System.Drawing.Size(22, 22)
        Me.bBackground.TabIndex = 21
        Me.tt.SetToolTip(Me.bBackground, "Background...")
        Me.bBackground.UseVisualStyleBackColor = True
        '
        'bLine
        '
        Me.bLine.AutoSize = True
        Me.bLine.FlatAppearance.BorderSize = 0
        Me.bLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bLine.Image = CType(resources.GetObject("bLine.Image"), System.Drawing.Image)
        Me.bLine.Location = New System.Drawing.Point(555, -3)
        Me.bLine.Name = "bLine"
        Me.bLine.Size = New System.Drawing.Size(22, 22)
        Me.bLine.TabIndex = 20
        Me.tt.SetToolTip(Me.bLine, "Horizontal line.")
        Me.bLine.UseVisualStyleBackColor = True
        '
        'bImg
        '
        Me.bImg.AutoSize = True
        Me.bImg.FlatAppearance.BorderSize = 0
        Me.bImg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bImg.Image = CType(resources.GetObject("bImg.Image"), System.Drawing.Image)
        Me.bImg.Location = New System.Drawing.Point(533, -3)
        Me.bImg.Name = "bImg"
        Me.bImg.Size = New System.Drawing.Size(22, 22)
        Me.bImg.TabIndex = 19
        Me.tt.SetToolTip(Me.bImg, "Adds image.")
        Me.bImg.UseVisualStyleBackColor = True
        '
        'bLink
        '
        Me.bLink.AutoSize = True
        Me.bLink.FlatAppearance.BorderSize = 0
        Me.bLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bLink.Image = CType(resources.GetObject("bLink.Image"), System.Drawing.Image)
        Me.bLink.Location = New System.Drawing.Point(489, -3)
        Me.bLink.Name = "bLink"
        Me.bLink.Size = New System.Drawing.Size(22, 22)
        Me.bLink.TabIndex = 17
        Me.tt.SetToolTip(Me.bLink, "Adds hyperlink.")
        Me.bLink.UseVisualStyleBackColor = True
        '
        'bRLink
        '
        Me.bRLink.AutoSize = True
        Me.bRLink.FlatAppearance.BorderSize = 0
        Me.bRLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRLink.Image = CType(resources.GetObject("bRLink.Image"), System.Drawing.Image)
        Me.bRLink.Location = New System.Drawing.Point(511, -3)
        Me.bRLink.Name = "bRLink"
        Me.bRLink.Size = New System.Drawing.Size(22, 22)
        Me.bRLink.TabIndex = 18
        Me.tt.SetToolTip(Me.bRLink, "Removes hyperlink.")
        Me.bRLink.UseVisualStyleBackColor = True
        '
        'bRight
        '
        Me.bRight.AutoSize = True
        Me.bRight.FlatAppearance.BorderSize = 0
        Me.bRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRight.Image = CType(resources.GetObject("bRight.Image"), System.Drawing.Image)
        Me.bRight.Location = New System.Drawing.Point(466, -3)
        Me.bRight.Name = "bRight"
        Me.bRight.Size = New System.Drawing.Size(22, 22)
        Me.bRight.TabIndex = 16
        Me.tt.SetToolTip(Me.bRight, "Aligns right.")
        Me.bRight.UseVisualStyleBackColor = True
        '
        'bLeft
        '
        Me.bLeft.AutoSize = True
        Me.bLeft.FlatAppearance.BorderSize = 0
        Me.bLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bLeft.Image = CType(resources.GetObject("bLeft.Image"), System.Drawing.Image)
        Me.bLeft.Location = New System.Drawing.Point(422, -3)
        Me.bLeft.Name = "bLeft"
        Me.bLeft.Size = New System.Drawing.Size(22, 22)
        Me.bLeft.TabIndex = 14
        Me.tt.SetToolTip(Me.bLeft, "Aligns left.")
        Me.bLeft.UseVisualStyleBackColor = True
        '
        'bCenter
        '
        Me.bCenter.AutoSize = True
        Me.bCenter.FlatAppearance.BorderSize = 0
        Me.bCenter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCenter.Image = CType(resources.GetObject("bCenter.Image"), System.Drawing.Image)
        Me.bCenter.Location = New System.Drawing.Point(444, -3)
        Me.bCenter.Name = "bCenter"
        Me.bCenter.Size = New System.Drawing.Size(22, 22)
        Me.bCenter.TabIndex = 15
        Me.tt.SetToolTip(Me.bCenter, "Aligns center.")
        Me.bCenter.UseVisualStyleBackColor = True
        '
        'bInc
        '
        Me.bInc.AutoSize = True
        Me.bInc.FlatAppearance.BorderSize = 0
        Me.bInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bInc.Image = CType(resources.GetObject("bInc.Image"), System.Drawing.Image)
        Me.bInc.Location = New System.Drawing.Point(399, -3)
        Me.bInc.Name = "bInc"
        Me.bInc.Size = New System.Drawing.Size(22, 22)
        Me.bInc.TabIndex = 13
        Me.tt.SetToolTip(Me.bInc, "Increases indent.")
        Me.bInc.UseVisualStyleBackColor = True
        '
        'bSymbol
        '
        Me.bSymbol.AutoSize = True
        Me.bSymbol.FlatAppearance.BorderSize = 0
        Me.bSymbol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSymbol.Image = CType(resources.GetObject("bSymbol.Image"), System.Drawing.Image)
        Me.bSymbol.Location = New System.Drawing.Point(355, -3)
        Me.bSymbol.Name = "bSymbol"
        Me.bSymbol.Size = New System.Drawing.Size(22, 22)
        Me.bSymbol.TabIndex = 11
        Me.tt.SetToolTip(Me.bSymbol, "Symbol items.")
        Me.bSymbol.UseVisualStyleBackColor = True
        '
        'bNum
        '
        Me.bNum.AutoSize = True
        Me.bNum.FlatAppearance.BorderSize = 0
        Me.bNum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNum.Image = CType(resources.GetObject("bNum.Image"), System.Drawing.Image)
        Me.bNum.Location = New System.Drawing.Point(333, -3)
        Me.bNum.Name = "bNum"
        Me.bNum.Size = New System.Drawing.Size(22, 22)
        Me.bNum.TabIndex = 10
        Me.tt.SetToolTip(Me.bNum, "Numeric items.")
        Me.bNum.UseVisualStyleBackColor = True
        '
        'bDec
        '
        Me.bDec.AutoSize = True
        Me.bDec.FlatAppearance.BorderSize = 0
        Me.bDec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDec.Image = CType(resources.GetObject("bDec.Image"), System.Drawing.Image)
        Me.bDec.Location = New System.Drawing.Point(377, -3)
        Me.bDec.Name = "bDec"
        Me.bDec.Size = New System.Drawing.Size(22, 22)
        Me.bDec.TabIndex = 12
        Me.tt.SetToolTip(Me.bDec, "Decreases indent.")
        Me.bDec.UseVisualStyleBackColor = True
        '
        'bBack
        '
        Me.bBack.AutoSize = True
        Me.bBack.FlatAppearance.BorderSize = 0
        Me.bBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBack.Image = CType(resources.GetObject("bBack.Image"), System.Drawing.Image)
        Me.bBack.Location = New System.Drawing.Point(310, -3)
        Me.bBack.Name = "bBack"
        Me.bBack.Size = New System.Drawing.Size(22, 22)
        Me.bBack.TabIndex = 9
        Me.tt.SetToolTip(Me.bBack, "Background color.")
        Me.bBack.UseVisualStyleBackColor = True
        '
        'bUnderline
        '
        Me.bUnderline.AutoSize = True
        Me.bUnderline.FlatAppearance.BorderSize = 0
        Me.bUnderline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUnderline.Image = CType(resources.GetObject("bUnderline.Image"), System.Drawing.Image)
        Me.bUnderline.Location = New System.Drawing.Point(266, -3)
        Me.bUnderline.Name = "bUnderline"
        Me.bUnderline.Size = New System.Drawing.Size(22, 22)
        Me.bUnderline.TabIndex = 7
        Me.tt.SetToolTip(Me.bUnderline, "Underline.")
        Me.bUnderline.UseVisualStyleBackColor = True
        '
        'bFore
        '
        Me.bFore.AutoSize = True
        Me.bFore.FlatAppearance.BorderSize = 0
        Me.bFore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bFore.Image = CType(resources.GetObject("bFore.Image"), System.Drawing.Image)
        Me.bFore.Location = New System.Drawing.Point(288, -3)
        Me.bFore.Name = "bFore"
        Me.bFore.Size = New System.Drawing.Size(22, 22)
        Me.bFore.TabIndex = 8
        Me.tt.SetToolTip(Me.bFore, "Foreground color.")
        Me.bFore.UseVisualStyleBackColor = True
        '
        'bItalic
        '
        Me.bItalic.AutoSize = True
        Me.bItalic.FlatAppearance.BorderSize = 0
        Me.bItalic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bItalic.Image = CType(resources.GetObject("bItalic.Image"), System.Drawing.Image)
        Me.bItalic.Location = New System.Drawing.Point(244, -3)
        Me.bItalic.Name = "bItalic"
        Me.bItalic.Size = New System.Drawing.Size(22, 22)
        Me.bItalic.TabIndex = 6
        Me.tt.SetToolTip(Me.bItalic, "Italic.")
        Me.bItalic.UseVisualStyleBackColor = True
        '
        'cbFontSize
        '
        Me.cbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontSize.FormattingEnabled = True
        Me.cbFontSize.Items.AddRange(New Object() {"8", "10", "12", "14", "18", "24", "36"})
        Me.cbFontSize.Location = New System.Drawing.Point(183, -3)
        Me.cbFontSize.Name = "cbFontSize"
        Me.cbFontSize.Size = New System.Drawing.Size(39, 21)
        Me.cbFontSize.TabIndex = 4
        Me.tt.SetToolTip(Me.cbFontSize, "Sets font size for the selected text.")
        '
        'cbFontName
        '
        Me.cbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontName.FormattingEnabled = True
        Me.cbFontName.Location = New System.Drawing.Point(0, -3)
        Me.cbFontName.Name = "cbFontName"
        Me.cbFontName.Size = New System.Drawing.Size(184, 21)
        Me.cbFontName.TabIndex = 3
        Me.tt.SetToolTip(Me.cbFontName, "Sets font name for the selected text.")
        '
        'bBold
        '
        Me.bBold.AutoSize = True
        Me.bBold.FlatAppearance.BorderSize = 0
        Me.bBold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBold.Image = CType(resources.GetObject("bBold.Image"), System.Drawing.Image)
        Me.bBold.Location = New System.Drawing.Point(222, -3)
        Me.bBold.Name = "bBold"
        Me.bBold.Size = New System.Drawing.Size(22, 22)
        Me.bBold.TabIndex = 5
        Me.tt.SetToolTip(Me.bBold, "Bold.")
        Me.bBold.UseVisualStyleBackColor = True
        '
        'wbDesign
        '
        Me.wbDesign.IsWebBrowserContextMenuEnabled = False
        Me.wbDesign.Location = New System.Drawing.Point(0, 20)
        Me.wbDesign.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDesign.Name = "wbDesign"
        Me.wbDesign.Size = New System.Drawing.Size(702, 343)
        Me.wbDesign.TabIndex = 32
        '
        'tpSource
        '
        Me.tpSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpSource.Controls.Add(Me.tbSource)
        Me.tpSource.ImageIndex = 1
        Me.tpSource.Location = New System.Drawing.Point(4, 23)
        Me.tpSource.Name = "tpSource"
        Me.tpSource.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSource.Size = New System.Drawing.Size(761, 373)
        Me.tpSource.TabIndex = 1
        Me.tpSource.Text = "Source"
        Me.tpSource.UseVisualStyleBackColor = True
        '
        'tbSource
        '
        Me.tbSource.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbSource.Location = New System.Drawing.Point(0, 0)
        Me.tbSource.MaxLength = 327670
        Me.tbSource.Multiline = True
        Me.tbSource.Name = "tbSource"
        Me.tbSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbSource.Size = New System.Drawing.Size(730, 326)
        Me.tbSource.TabIndex = 31
        '
        'tpPreview
        '
        Me.tpPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpPreview.Controls.Add(Me.wbPreview)
        Me.tpPreview.ImageIndex = 2
        Me.tpPreview.Location = New System.Drawing.Point(4, 23)
        Me.tpPreview.Name = "tpPreview"
        Me.tpPreview.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPreview.Size = New System.Drawing.Size(761, 373)
        Me.tpPreview.TabIndex = 2
        Me.tpPreview.Text = "Preview"
        Me.tpPreview.UseVisualStyleBackColor = True
        '
        'wbPreview
        '
        Me.wbPreview.Location = New System.Drawing.Point(0, 0)
        Me.wbPreview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbPreview.Name = "wbPreview"
        Me.wbPreview.Size = New System.Drawing.Size(701, 360)
        Me.wbPreview.TabIndex = 33
        '
        'ilTabs
        '
        Me.ilTabs.ImageStream = CType(resources.GetObject("ilTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTabs.TransparentColor = System.Drawing.Color.Transparent
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPic, Me.tsmiCol, Me.tsmiSound, Me.tss, Me.tsmiRPic, Me.tsmiRCol, Me.tsmiRSound})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(158, 142)
        '
        'tsmiPic
        '
        Me.tsmiPic.Name = "tsmiPic"
        Me.tsmiPic.Size = New System.Drawing.Size(157, 22)
        Me.tsmiPic.Text = "Picture..."
        '
        'tsmiCol
        '
        Me.tsmiCol.Name = "tsmiCol"
        Me.tsmiCol.Size = New System.Drawing.Size(157, 22)
        Me.tsmiCol.Text = "Color..."
        '
        'tsmiSound
        '
        Me.tsmiSound.Name = "tsmiSound"
        Me.tsmiSound.Size = New System.Drawing.Size(157, 22)
        Me.tsmiSound.Text = "Sound..."
        '
        'tss
        '
        Me.tss.Name = "tss"
        Me.tss.Size = New System.Drawing.Size(154, 6)
        '
        'tsmiRPic
        '
        Me.tsmiRPic.Name = "tsmiRPic"
        Me.tsmiRPic.Size = New System.Drawing.Size(157, 22)
        Me.tsmiRPic.Text = "Remove Picture"
        '
        'tsmiRCol
        '
        Me.tsmiRCol.Name = "tsmiRCol"
        Me.tsmiRCol.Size = New System.Drawing.Size(157, 22)
        Me.tsmiRCol.Text = "Remove Color"
        '
        'tsmiRSound
        '
        Me.tsmiRSound.Name = "tsmiRSound"
        Me.tsmiRSound.Size = New System.Drawing.Size(157, 22)
        Me.tsmiRSound.Text = "Remove Sound"
        '
        'ts
        '
        Me.ts.Dock = System.Windows.Forms.DockStyle.None
        Me.ts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbGet, Me.tsddbInsert, Me.tsbSearch, Me.tss5, Me.tsbHelp, Me.tsbClose})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(351, 68)
        Me.ts.TabIndex = 0
        '
        'tsbSave
        '
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(52, 65)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.ToolTipText = "Saves the source code of current HTML email content to a HTML file."
        '
        'tsbGet
        '
        Me.tsbGet.Image = CType(resources.GetObject("tsbGet.Image"), System.Drawing.Image)
        Me.tsbGet.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGet.Name = "tsbGet"
        Me.tsbGet.Size = New System.Drawing.Size(64, 65)
        Me.tsbGet.Text = "Get Source"
        Me.tsbGet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbGet.ToolTipText = "Gets the source code of current HTML email content."
        '
        'tsddbInsert
        '
        Me.tsddbInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMacro, Me.tsmiText})
        Me.tsddbInsert.Image = CType(resources.GetObject("tsddbInsert.Image"), System.Drawing.Image)
        Me.tsddbInsert.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbInsert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbInsert.Name = "tsddbInsert"
        Me.tsddbInsert.Size = New System.Drawing.Size(61, 65)
        Me.tsddbInsert.Text = "Insert"
        Me.tsddbInsert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsddbInsert.ToolTipText = "Inserts something into content."
        '
        'tsmiMacro
        '
        Me.tsmiMacro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRec, Me.tsmiSend, Me.tsmiMy, Me.tsmiOth})
        Me.tsmiMacro.Name = "tsmiMacro"
        Me.tsmiMacro.Size = New System.Drawing.Size(152, 22)
        Me.tsmiMacro.Text = "Macro"
        '
        'tsmiRec
        '
        Me.tsmiRec.Name = "tsmiRec"
        Me.tsmiRec.Size = New System.Drawing.Size(177, 22)
        Me.tsmiRec.Text = "Recipient Information"
        '
        'tsmiSend
        '
        Me.tsmiSend.Name = "tsmiSend"
        Me.tsmiSend.Size = New System.Drawing.Size(177, 22)
        Me.tsmiSend.Text = "Sending Date Time"
        '
        'tsmiMy
        '
        Me.tsmiMy.Name = "tsmiMy"
        Me.tsmiMy.Size = New System.Drawing.Size(177, 22)
        Me.tsmiMy.Text = "My Information"
        '
        'tsmiOth
        '
        Me.tsmiOth.Name = "tsmiOth"
        Me.tsmiOth.Size = New System.Drawing.Size(177, 22)
        Me.tsmiOth.Text = "Other Information"
        '
        'tsmiText
        '
        Me.tsmiText.Name = "tsmiText"
        Me.tsmiText.Size = New System.Drawing.Size(152, 22)
        Me.tsmiText.Text = "Text from File..."
        '
        'tsbSearch
        '
        Me.tsbSearch.Image = CType(resources.GetObject("tsbSearch.Image"), System.Drawing.Image)
        Me.tsbSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Size = New System.Drawing.Size(52, 65)
        Me.tsbSearch.Text = "Search"
        Me.tsbSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSearch.ToolTipText = "Finds text in content <Ctrl+F>."
        '
        'tss5
        '
        Me.tss5.Name = "tss5"
        Me.tss5.Size = New System.Drawing.Size(6, 68)
        '
        'tsbHelp
        '
        Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.tsbHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(52, 65)
        Me.tsbHelp.Text = "Help"
        Me.tsbHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbHelp.ToolTipText = "Displays online help."
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(52, 65)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbClose.ToolTipText = "Closes this window <Alt+F4>."
        '
        'lTip
        '
        Me.lTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.lTip.Location = New System.Drawing.Point(359, 16)
        Me.lTip.Name = "lTip"
        Me.lTip.Size = New System.Drawing.Size(418, 39)
        Me.lTip.TabIndex = 1
        Me.lTip.Text = resources.GetString("lTip.Text")
        '
        'HTMLEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.lTip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "HTMLEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rich Text (HTML) Email Content Editor"
        Me.tc.ResumeLayout(False)
        Me.tpDesign.ResumeLayout(False)
        Me.pColor.ResumeLayout(False)
        Me.pColor.PerformLayout()
        Me.pHTMLToolbar.ResumeLayout(False)
        Me.pHTMLToolbar.PerformLayout()
        Me.tpSource.ResumeLayout(False)
        Me.tpSource.PerformLayout()
        Me.tpPreview.ResumeLayout(False)
        Me.cms.ResumeLayout(False)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpDesign As System.Windows.Forms.TabPage
    Friend WithEvents wbDesign As System.Windows.Forms.WebBrowser
    Friend WithEvents tpSource As System.Windows.Forms.TabPage
    Friend WithEvents tbSource As System.Windows.Forms.TextBox
    Friend WithEvents tpPreview As System.Windows.Forms.TabPage
    Friend WithEvents wbPreview As System.Windows.Forms.WebBrowser
    Friend WithEvents pHTMLToolbar As System.Windows.Forms.Panel
    Friend WithEvents bBackground As System.Windows.Forms.Button
    Friend WithEvents bLine As System.Windows.Forms.Button
    Friend WithEvents bImg As System.Windows.Forms.Button
    Friend WithEvents bLink As System.Windows.Forms.Button
    Friend WithEvents bRLink As System.Windows.Forms.Button
    Friend WithEvents bRight As System.Windows.Forms.Button
    Friend WithEvents bLeft As System.Windows.Forms.Button
    Friend WithEvents bCenter As System.Windows.Forms.Button
    Friend WithEvents bInc As System.Windows.Forms.Button
    Friend WithEvents bSymbol As System.Windows.Forms.Button
    Friend WithEvents bNum As System.Windows.Forms.Button
    Friend WithEvents bDec As System.Windows.Forms.Button
    Friend WithEvents bBack As System.Windows.Forms.Button
    Friend WithEvents bUnderline As System.Windows.Forms.Button
    Friend WithEvents bFore As System.Windows.Forms.Button
    Friend WithEvents bItalic As System.Windows.Forms.Button
    Friend WithEvents cbFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents bBold As System.Windows.Forms.Button
    Friend WithEvents ilTabs As System.Windows.Forms.ImageList
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSound As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRPic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRCol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRSound As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGet As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddbInsert As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiMacro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lTip As System.Windows.Forms.Label
    Friend WithEvents pColor As System.Windows.Forms.Panel
    Friend WithEvents lMore As System.Windows.Forms.Label
    Friend WithEvents lWh As System.Windows.Forms.Label
    Friend WithEvents lAq As System.Windows.Forms.Label
    Friend WithEvents lFu As System.Windows.Forms.Label
    Friend WithEvents lBlu As System.Windows.Forms.Label
    Friend WithEvents lYe As System.Windows.Forms.Label
    Friend WithEvents lLi As System.Windows.Forms.Label
    Friend WithEvents lRe As System.Windows.Forms.Label
    Friend WithEvents lSi As System.Windows.Forms.Label
    Friend WithEvents lGra As System.Windows.Forms.Label
    Friend WithEvents lTe As System.Windows.Forms.Label
    Friend WithEvents lPu As System.Windows.Forms.Label
    Friend WithEvents lNa As System.Windows.Forms.Label
    Friend WithEvents lOl As System.Windows.Forms.Label
    Friend WithEvents lGr As System.Windows.Forms.Label
    Friend WithEvents lMa As System.Windows.Forms.Label
    Friend WithEvents lBl As System.Windows.Forms.Label
    Friend WithEvents lWhC As System.Windows.Forms.Label
    Friend WithEvents lAqC As System.Windows.Forms.Label
    Friend WithEvents lFuC As System.Windows.Forms.Label
    Friend WithEvents lBluC As System.Windows.Forms.Label
    Friend WithEvents lYeC As System.Windows.Forms.Label
    Friend WithEvents lLiC As System.Windows.Forms.Label
    Friend WithEvents lReC As System.Windows.Forms.Label
    Friend WithEvents lSiC As System.Windows.Forms.Label
    Friend WithEvents lGraC As System.Windows.Forms.Label
    Friend WithEvents lTeC As System.Windows.Forms.Label
    Friend WithEvents lPuC As System.Windows.Forms.Label
    Friend WithEvents lNaC As System.Windows.Forms.Label
    Friend WithEvents lOlC As System.Windows.Forms.Label
    Friend WithEvents lGrC As System.Windows.Forms.Label
    Friend WithEvents lMaC As System.Windows.Forms.Label
    Friend WithEvents lBlC As System.Windows.Forms.Label
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton

End Class
