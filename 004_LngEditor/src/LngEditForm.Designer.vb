Partial Class LngEditForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LngEditForm))
        Me.lvLabels = New System.Windows.Forms.ListView()
        Me.chN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chL = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chDes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsLvLabels = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.imLabelsView = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsPB = New System.Windows.Forms.ToolStripProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cbReplMC = New System.Windows.Forms.CheckBox()
        Me.cbSubstMC = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtReplaceWith = New System.Windows.Forms.RichTextBox()
        Me.rtReplaceWhat = New System.Windows.Forms.RichTextBox()
        Me.lvFind = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tbLineNum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbSubstr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chbInHex = New System.Windows.Forms.CheckBox()
        Me.cbShowToolTip = New System.Windows.Forms.CheckBox()
        Me.chNotControl = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chAuto = New System.Windows.Forms.CheckBox()
        Me.pbChars = New System.Windows.Forms.ProgressBar()
        Me.lbStrLen = New System.Windows.Forms.Label()
        Me.lbErr = New System.Windows.Forms.Label()
        Me.tbLab = New System.Windows.Forms.RichTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.btnReplace = New System.Windows.Forms.Button()
        Me.DescriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSubstFind = New System.Windows.Forms.Button()
        Me.btnLNGo = New System.Windows.Forms.Button()
        Me.btnInvest = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.btnDeleteLabel = New System.Windows.Forms.Button()
        Me.btnAddNewString = New System.Windows.Forms.Button()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAllAsChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompareFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenLNGLSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenLNGDATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.T9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtendedInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddCharsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescriptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLvLabels.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvLabels
        '
        Me.lvLabels.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvLabels.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvLabels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chN, Me.chL, Me.chDes})
        Me.lvLabels.ContextMenuStrip = Me.cmsLvLabels
        Me.lvLabels.FullRowSelect = True
        Me.lvLabels.HideSelection = False
        Me.lvLabels.Location = New System.Drawing.Point(0, 25)
        Me.lvLabels.MultiSelect = False
        Me.lvLabels.Name = "lvLabels"
        Me.lvLabels.ShowItemToolTips = True
        Me.lvLabels.Size = New System.Drawing.Size(597, 164)
        Me.lvLabels.SmallImageList = Me.imLabelsView
        Me.lvLabels.TabIndex = 7
        Me.lvLabels.UseCompatibleStateImageBehavior = False
        Me.lvLabels.View = System.Windows.Forms.View.Details
        '
        'chN
        '
        Me.chN.Text = "序号"
        '
        'chL
        '
        Me.chL.Text = "字串"
        Me.chL.Width = 300
        '
        'chDes
        '
        Me.chDes.Text = "修改字串"
        Me.chDes.Width = 100
        '
        'cmsLvLabels
        '
        Me.cmsLvLabels.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescriptionToolStripMenuItem})
        Me.cmsLvLabels.Name = "cmsLvLabels"
        Me.cmsLvLabels.Size = New System.Drawing.Size(139, 26)
        '
        'imLabelsView
        '
        Me.imLabelsView.ImageStream = CType(resources.GetObject("imLabelsView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imLabelsView.TransparentColor = System.Drawing.Color.Transparent
        Me.imLabelsView.Images.SetKeyName(0, "text_edit.png")
        Me.imLabelsView.Images.SetKeyName(1, "new_file.png")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.T9ToolStripMenuItem, Me.ExtendedInfoToolStripMenuItem, Me.AddCharsToolStripMenuItem, Me.DescriptionsToolStripMenuItem, Me.FontToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(597, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsPB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(597, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(116, 17)
        Me.ToolStripStatusLabel1.Text = "创建者: Sample Author"
        '
        'tsPB
        '
        Me.tsPB.Name = "tsPB"
        Me.tsPB.Size = New System.Drawing.Size(300, 16)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chNotControl)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chAuto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnSet)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbChars)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbStrLen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbErr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbLab)
        Me.SplitContainer1.Size = New System.Drawing.Size(597, 492)
        Me.SplitContainer1.SplitterDistance = 395
        Me.SplitContainer1.TabIndex = 3
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbReplMC)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbSubstMC)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnReplace)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtReplaceWith)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtReplaceWhat)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvFind)
        Me.SplitContainer2.Panel1.Controls.Add(Me.tbLineNum)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnSubstFind)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.tbSubstr)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnLNGo)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnInvest)
        Me.SplitContainer2.Panel2.Controls.Add(Me.chbInHex)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDown)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnUP)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDeleteLabel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnAddNewString)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbShowToolTip)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvLabels)
        Me.SplitContainer2.Size = New System.Drawing.Size(597, 395)
        Me.SplitContainer2.SplitterDistance = 199
        Me.SplitContainer2.TabIndex = 0
        '
        'cbReplMC
        '
        Me.cbReplMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbReplMC.AutoSize = True
        Me.cbReplMC.Checked = True
        Me.cbReplMC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbReplMC.Location = New System.Drawing.Point(474, 53)
        Me.cbReplMC.Name = "cbReplMC"
        Me.cbReplMC.Size = New System.Drawing.Size(82, 17)
        Me.cbReplMC.TabIndex = 9
        Me.cbReplMC.Text = "区分大小写"
        Me.cbReplMC.UseVisualStyleBackColor = True
        '
        'cbSubstMC
        '
        Me.cbSubstMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSubstMC.AutoSize = True
        Me.cbSubstMC.Location = New System.Drawing.Point(474, 27)
        Me.cbSubstMC.Name = "cbSubstMC"
        Me.cbSubstMC.Size = New System.Drawing.Size(82, 17)
        Me.cbSubstMC.TabIndex = 5
        Me.cbSubstMC.Text = "区分大小写"
        Me.cbSubstMC.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "更新为:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "查找内容:"
        '
        'rtReplaceWith
        '
        Me.rtReplaceWith.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtReplaceWith.Enabled = False
        Me.rtReplaceWith.Location = New System.Drawing.Point(82, 72)
        Me.rtReplaceWith.Multiline = False
        Me.rtReplaceWith.Name = "rtReplaceWith"
        Me.rtReplaceWith.Size = New System.Drawing.Size(474, 21)
        Me.rtReplaceWith.TabIndex = 11
        Me.rtReplaceWith.Text = ""
        '
        'rtReplaceWhat
        '
        Me.rtReplaceWhat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtReplaceWhat.Enabled = False
        Me.rtReplaceWhat.Location = New System.Drawing.Point(82, 50)
        Me.rtReplaceWhat.Multiline = False
        Me.rtReplaceWhat.Name = "rtReplaceWhat"
        Me.rtReplaceWhat.Size = New System.Drawing.Size(386, 21)
        Me.rtReplaceWhat.TabIndex = 8
        Me.rtReplaceWhat.Text = ""
        Me.ToolTip2.SetToolTip(Me.rtReplaceWhat, "区分大小写")
        '
        'lvFind
        '
        Me.lvFind.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvFind.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFind.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvFind.ContextMenuStrip = Me.cmsLvLabels
        Me.lvFind.FullRowSelect = True
        Me.lvFind.HideSelection = False
        Me.lvFind.Location = New System.Drawing.Point(0, 99)
        Me.lvFind.MultiSelect = False
        Me.lvFind.Name = "lvFind"
        Me.lvFind.ShowItemToolTips = True
        Me.lvFind.Size = New System.Drawing.Size(597, 100)
        Me.lvFind.TabIndex = 13
        Me.lvFind.UseCompatibleStateImageBehavior = False
        Me.lvFind.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "序号"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "字串"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "修改字串"
        Me.ColumnHeader3.Width = 100
        '
        'tbLineNum
        '
        Me.tbLineNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLineNum.Enabled = False
        Me.tbLineNum.Location = New System.Drawing.Point(82, 3)
        Me.tbLineNum.MaxLength = 5
        Me.tbLineNum.Name = "tbLineNum"
        Me.tbLineNum.Size = New System.Drawing.Size(474, 20)
        Me.tbLineNum.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "查找:"
        '
        'tbSubstr
        '
        Me.tbSubstr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSubstr.Enabled = False
        Me.tbSubstr.Location = New System.Drawing.Point(82, 24)
        Me.tbSubstr.MaxLength = 255
        Me.tbSubstr.Name = "tbSubstr"
        Me.tbSubstr.Size = New System.Drawing.Size(386, 20)
        Me.tbSubstr.TabIndex = 4
        Me.ToolTip2.SetToolTip(Me.tbSubstr, "Case Insensitive")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "字符串:"
        '
        'chbInHex
        '
        Me.chbInHex.AutoSize = True
        Me.chbInHex.Location = New System.Drawing.Point(101, 5)
        Me.chbInHex.Name = "chbInHex"
        Me.chbInHex.Size = New System.Drawing.Size(73, 17)
        Me.chbInHex.TabIndex = 1
        Me.chbInHex.Text = "ID=16进制"
        Me.chbInHex.UseVisualStyleBackColor = True
        '
        'cbShowToolTip
        '
        Me.cbShowToolTip.AutoSize = True
        Me.cbShowToolTip.Checked = True
        Me.cbShowToolTip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowToolTip.Location = New System.Drawing.Point(3, 4)
        Me.cbShowToolTip.Name = "cbShowToolTip"
        Me.cbShowToolTip.Size = New System.Drawing.Size(92, 17)
        Me.cbShowToolTip.TabIndex = 0
        Me.cbShowToolTip.Text = "显示浮动标签"
        Me.cbShowToolTip.UseVisualStyleBackColor = True
        '
        'chNotControl
        '
        Me.chNotControl.AutoSize = True
        Me.chNotControl.Location = New System.Drawing.Point(243, -1)
        Me.chNotControl.Name = "chNotControl"
        Me.chNotControl.Size = New System.Drawing.Size(151, 17)
        Me.chNotControl.TabIndex = 7
        Me.chNotControl.Text = "不要控制输入字符"
        Me.chNotControl.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(563, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "自动"
        '
        'chAuto
        '
        Me.chAuto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chAuto.AutoSize = True
        Me.chAuto.Location = New System.Drawing.Point(571, 67)
        Me.chAuto.Name = "chAuto"
        Me.chAuto.Size = New System.Drawing.Size(15, 14)
        Me.chAuto.TabIndex = 5
        Me.ToolTip2.SetToolTip(Me.chAuto, "自动应用")
        Me.chAuto.UseVisualStyleBackColor = True
        '
        'pbChars
        '
        Me.pbChars.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbChars.Location = New System.Drawing.Point(0, 88)
        Me.pbChars.Maximum = 255
        Me.pbChars.Name = "pbChars"
        Me.pbChars.Size = New System.Drawing.Size(561, 6)
        Me.pbChars.TabIndex = 6
        '
        'lbStrLen
        '
        Me.lbStrLen.AutoSize = True
        Me.lbStrLen.Location = New System.Drawing.Point(-3, -1)
        Me.lbStrLen.Name = "lbStrLen"
        Me.lbStrLen.Size = New System.Drawing.Size(43, 13)
        Me.lbStrLen.TabIndex = 0
        Me.lbStrLen.Text = "长度:"
        '
        'lbErr
        '
        Me.lbErr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbErr.AutoSize = True
        Me.lbErr.ForeColor = System.Drawing.Color.Red
        Me.lbErr.Location = New System.Drawing.Point(491, -1)
        Me.lbErr.Name = "lbErr"
        Me.lbErr.Size = New System.Drawing.Size(106, 13)
        Me.lbErr.TabIndex = 1
        Me.lbErr.Text = "NOT VALID CHAR!!!"
        Me.lbErr.Visible = False
        '
        'tbLab
        '
        Me.tbLab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLab.Enabled = False
        Me.tbLab.Location = New System.Drawing.Point(0, 16)
        Me.tbLab.MaxLength = 510
        Me.tbLab.Name = "tbLab"
        Me.tbLab.Size = New System.Drawing.Size(561, 72)
        Me.tbLab.TabIndex = 2
        Me.tbLab.Text = ""
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        ' AutomaticDelay = 0 makes AutoPopDelay 0 too, which Mono's tooltip timer refuses as an interval.
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.UseAnimation = False
        Me.ToolTip1.UseFading = False
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.ShowAlways = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.UseAnimation = False
        Me.ToolTip2.UseFading = False
        '
        'btnReplace
        '
        Me.btnReplace.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReplace.Enabled = False
        Me.btnReplace.Image = My.Resources.Resources.button_toolbar_replace
        Me.btnReplace.Location = New System.Drawing.Point(562, 53)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(32, 35)
        Me.btnReplace.TabIndex = 12
        Me.ToolTip2.SetToolTip(Me.btnReplace, "更新")
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'DescriptionToolStripMenuItem
        '
        Me.DescriptionToolStripMenuItem.Image = My.Resources.Resources.description
        Me.DescriptionToolStripMenuItem.Name = "DescriptionToolStripMenuItem"
        Me.DescriptionToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.DescriptionToolStripMenuItem.Text = "修改字串"
        '
        'btnSubstFind
        '
        Me.btnSubstFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubstFind.Enabled = False
        Me.btnSubstFind.Image = My.Resources.Resources.insp_sbook
        Me.btnSubstFind.Location = New System.Drawing.Point(562, 24)
        Me.btnSubstFind.Name = "btnSubstFind"
        Me.btnSubstFind.Size = New System.Drawing.Size(32, 21)
        Me.btnSubstFind.TabIndex = 6
        Me.ToolTip2.SetToolTip(Me.btnSubstFind, "Search substring in all strings")
        Me.btnSubstFind.UseVisualStyleBackColor = True
        '
        'btnLNGo
        '
        Me.btnLNGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLNGo.Enabled = False
        Me.btnLNGo.Image = My.Resources.Resources.insp_sbook
        Me.btnLNGo.Location = New System.Drawing.Point(562, 3)
        Me.btnLNGo.Name = "btnLNGo"
        Me.btnLNGo.Size = New System.Drawing.Size(32, 21)
        Me.btnLNGo.TabIndex = 2
        Me.ToolTip2.SetToolTip(Me.btnLNGo, "Go to line #")
        Me.btnLNGo.UseVisualStyleBackColor = True
        '
        'btnInvest
        '
        Me.btnInvest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInvest.Enabled = False
        Me.btnInvest.FlatAppearance.BorderSize = 0
        Me.btnInvest.Image = My.Resources.Resources.quickassist_obj1
        Me.btnInvest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInvest.Location = New System.Drawing.Point(288, 0)
        Me.btnInvest.Name = "btnInvest"
        Me.btnInvest.Size = New System.Drawing.Size(29, 25)
        Me.btnInvest.TabIndex = 2
        Me.btnInvest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.btnInvest, "只检查语言")
        Me.btnInvest.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Enabled = False
        Me.btnDown.FlatAppearance.BorderSize = 0
        Me.btnDown.Image = My.Resources.Resources.move_down
        Me.btnDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDown.Location = New System.Drawing.Point(382, 0)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(29, 25)
        Me.btnDown.TabIndex = 4
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.btnDown, "往下移动")
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUP
        '
        Me.btnUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUP.Enabled = False
        Me.btnUP.FlatAppearance.BorderSize = 0
        Me.btnUP.Image = My.Resources.Resources.move_up
        Me.btnUP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUP.Location = New System.Drawing.Point(347, 0)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(29, 25)
        Me.btnUP.TabIndex = 3
        Me.btnUP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.btnUP, "往上移动")
        Me.btnUP.UseVisualStyleBackColor = True
        '
        'btnDeleteLabel
        '
        Me.btnDeleteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteLabel.Enabled = False
        Me.btnDeleteLabel.FlatAppearance.BorderSize = 0
        Me.btnDeleteLabel.Image = My.Resources.Resources.i_delete
        Me.btnDeleteLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteLabel.Location = New System.Drawing.Point(506, 0)
        Me.btnDeleteLabel.Name = "btnDeleteLabel"
        Me.btnDeleteLabel.Size = New System.Drawing.Size(91, 25)
        Me.btnDeleteLabel.TabIndex = 6
        Me.btnDeleteLabel.Text = "删除字串"
        Me.btnDeleteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.btnDeleteLabel, "删除字串")
        Me.btnDeleteLabel.UseVisualStyleBackColor = True
        '
        'btnAddNewString
        '
        Me.btnAddNewString.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewString.Enabled = False
        Me.btnAddNewString.FlatAppearance.BorderSize = 0
        Me.btnAddNewString.Image = My.Resources.Resources.new_file
        Me.btnAddNewString.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewString.Location = New System.Drawing.Point(417, 0)
        Me.btnAddNewString.Name = "btnAddNewString"
        Me.btnAddNewString.Size = New System.Drawing.Size(83, 25)
        Me.btnAddNewString.TabIndex = 5
        Me.btnAddNewString.Text = "添加字串"
        Me.btnAddNewString.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.btnAddNewString, "添加新的字串")
        Me.btnAddNewString.UseVisualStyleBackColor = True
        '
        'btnSet
        '
        Me.btnSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSet.Enabled = False
        Me.btnSet.FlatAppearance.BorderSize = 0
        Me.btnSet.Image = My.Resources.Resources.testok
        Me.btnSet.Location = New System.Drawing.Point(562, 16)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(32, 31)
        Me.btnSet.TabIndex = 3
        Me.ToolTip2.SetToolTip(Me.btnSet, "应用")
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveasToolStripMenuItem, Me.ToolStripMenuItem1, Me.SaveAllAsChangesToolStripMenuItem, Me.SaveChangesToolStripMenuItem, Me.LoadChangesToolStripMenuItem, Me.ToolStripMenuItem3, Me.CompareFilesToolStripMenuItem, Me.ToolStripMenuItem2, Me.OpenLNGLSTToolStripMenuItem, Me.OpenLNGDATToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = My.Resources.Resources.file_obj
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.FileToolStripMenuItem.Text = "文件(LNG)"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.browse2
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.OpenToolStripMenuItem.Text = "打开..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.Resources.save
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SaveToolStripMenuItem.Text = "保存"
        '
        'SaveasToolStripMenuItem
        '
        Me.SaveasToolStripMenuItem.Image = My.Resources.Resources.document_save_as
        Me.SaveasToolStripMenuItem.Name = "SaveasToolStripMenuItem"
        Me.SaveasToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SaveasToolStripMenuItem.Text = "另存为..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(191, 6)
        '
        'SaveAllAsChangesToolStripMenuItem
        '
        Me.SaveAllAsChangesToolStripMenuItem.Enabled = False
        Me.SaveAllAsChangesToolStripMenuItem.Image = My.Resources.Resources.change
        Me.SaveAllAsChangesToolStripMenuItem.Name = "SaveAllAsChangesToolStripMenuItem"
        Me.SaveAllAsChangesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SaveAllAsChangesToolStripMenuItem.Text = "保存所有更改..."
        '
        'SaveChangesToolStripMenuItem
        '
        Me.SaveChangesToolStripMenuItem.Enabled = False
        Me.SaveChangesToolStripMenuItem.Image = My.Resources.Resources.file_change
        Me.SaveChangesToolStripMenuItem.Name = "SaveChangesToolStripMenuItem"
        Me.SaveChangesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SaveChangesToolStripMenuItem.Text = "保存更新..."
        '
        'LoadChangesToolStripMenuItem
        '
        Me.LoadChangesToolStripMenuItem.Enabled = False
        Me.LoadChangesToolStripMenuItem.Image = My.Resources.Resources.search_ref_obj
        Me.LoadChangesToolStripMenuItem.Name = "LoadChangesToolStripMenuItem"
        Me.LoadChangesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LoadChangesToolStripMenuItem.Text = "更新修改..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(191, 6)
        '
        'CompareFilesToolStripMenuItem
        '
        Me.CompareFilesToolStripMenuItem.Image = My.Resources.Resources.tsuite
        Me.CompareFilesToolStripMenuItem.Name = "CompareFilesToolStripMenuItem"
        Me.CompareFilesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CompareFilesToolStripMenuItem.Text = "对比文件..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(191, 6)
        '
        'OpenLNGLSTToolStripMenuItem
        '
        Me.OpenLNGLSTToolStripMenuItem.Image = My.Resources.Resources.debugt_obj
        Me.OpenLNGLSTToolStripMenuItem.Name = "OpenLNGLSTToolStripMenuItem"
        Me.OpenLNGLSTToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.OpenLNGLSTToolStripMenuItem.Text = "打开 LNG.LST..."
        '
        'OpenLNGDATToolStripMenuItem
        '
        Me.OpenLNGDATToolStripMenuItem.Image = My.Resources.Resources.debugt_obj
        Me.OpenLNGDATToolStripMenuItem.Name = "OpenLNGDATToolStripMenuItem"
        Me.OpenLNGDATToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.OpenLNGDATToolStripMenuItem.Text = "打开 LNG.DAT..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(191, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.ico_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ExitToolStripMenuItem.Text = "退出"
        '
        'T9ToolStripMenuItem
        '
        Me.T9ToolStripMenuItem.Image = My.Resources.Resources.t9
        Me.T9ToolStripMenuItem.Name = "T9ToolStripMenuItem"
        Me.T9ToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.T9ToolStripMenuItem.Text = "T9 (WDB)"
        '
        'ExtendedInfoToolStripMenuItem
        '
        Me.ExtendedInfoToolStripMenuItem.Image = My.Resources.Resources.monitor_obj
        Me.ExtendedInfoToolStripMenuItem.Name = "ExtendedInfoToolStripMenuItem"
        Me.ExtendedInfoToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.ExtendedInfoToolStripMenuItem.Text = "扩展信息"
        '
        'AddCharsToolStripMenuItem
        '
        Me.AddCharsToolStripMenuItem.Image = My.Resources.Resources._22add
        Me.AddCharsToolStripMenuItem.Name = "AddCharsToolStripMenuItem"
        Me.AddCharsToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.AddCharsToolStripMenuItem.Text = "添加新的字串"
        '
        'DescriptionsToolStripMenuItem
        '
        Me.DescriptionsToolStripMenuItem.Image = My.Resources.Resources.description
        Me.DescriptionsToolStripMenuItem.Name = "DescriptionsToolStripMenuItem"
        Me.DescriptionsToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.DescriptionsToolStripMenuItem.Text = "修改字串"
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.Image = My.Resources.Resources.font
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.FontToolStripMenuItem.Text = "字体"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = My.Resources.Resources.innerinterface_public_obj
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.InfoToolStripMenuItem.Text = "关于"
        '
        'LngEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 538)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "LngEditForm"
        Me.Text = "语言包编辑器_中文版"
        Me.cmsLvLabels.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
