<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HashTablesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HashTablesForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenIconsHashxmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLabelsHashxmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenTextHashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.prLoad = New System.Windows.Forms.ToolStripProgressBar
        Me.lvHash = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnFindByID = New System.Windows.Forms.Button
        Me.tbFID = New System.Windows.Forms.TextBox
        Me.lbAlredyAdded = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnFindByKnownId = New System.Windows.Forms.Button
        Me.tbFKnownId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnFindByGenId = New System.Windows.Forms.Button
        Me.tbFGenId = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnFindByHash = New System.Windows.Forms.Button
        Me.tbFHash = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.tbDispID = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbDescription = New System.Windows.Forms.TextBox
        Me.tbDispKnownId = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbDispGenId = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbDispHash = New System.Windows.Forms.TextBox
        Me.btnGen = New System.Windows.Forms.Button
        Me.tbGenId = New System.Windows.Forms.TextBox
        Me.tbHash = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportNewFromIconCVSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportNewFromTextCVSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(485, 463)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Image = My.Resources.Resources.ok
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Image = My.Resources.Resources.cancel1
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(631, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenIconsHashxmlToolStripMenuItem, Me.OpenLabelsHashxmlToolStripMenuItem, Me.ToolStripSeparator1, Me.OpenToolStripMenuItem, Me.OpenTextHashToolStripMenuItem, Me.ToolStripSeparator2, Me.ImportNewFromIconCVSToolStripMenuItem, Me.ImportNewFromTextCVSToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = My.Resources.Resources.file_obj
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenIconsHashxmlToolStripMenuItem
        '
        Me.OpenIconsHashxmlToolStripMenuItem.Image = My.Resources.Resources.file_picture
        Me.OpenIconsHashxmlToolStripMenuItem.Name = "OpenIconsHashxmlToolStripMenuItem"
        Me.OpenIconsHashxmlToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.OpenIconsHashxmlToolStripMenuItem.Text = "Open IconsHash.xml"
        '
        'OpenLabelsHashxmlToolStripMenuItem
        '
        Me.OpenLabelsHashxmlToolStripMenuItem.Image = My.Resources.Resources.text
        Me.OpenLabelsHashxmlToolStripMenuItem.Name = "OpenLabelsHashxmlToolStripMenuItem"
        Me.OpenLabelsHashxmlToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.OpenLabelsHashxmlToolStripMenuItem.Text = "Open LabelsHash.xml"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(359, 6)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.file_picture
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.OpenToolStripMenuItem.Text = "Open &Icon Hash-ID Table (Binary)..."
        '
        'OpenTextHashToolStripMenuItem
        '
        Me.OpenTextHashToolStripMenuItem.Image = My.Resources.Resources.text
        Me.OpenTextHashToolStripMenuItem.Name = "OpenTextHashToolStripMenuItem"
        Me.OpenTextHashToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.OpenTextHashToolStripMenuItem.Text = "Open &Text Hash-ID Table (Binary)..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prLoad})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 495)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(631, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'prLoad
        '
        Me.prLoad.Name = "prLoad"
        Me.prLoad.Size = New System.Drawing.Size(100, 16)
        '
        'lvHash
        '
        Me.lvHash.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvHash.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvHash.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5})
        Me.lvHash.FullRowSelect = True
        Me.lvHash.HideSelection = False
        Me.lvHash.Location = New System.Drawing.Point(0, 106)
        Me.lvHash.MultiSelect = False
        Me.lvHash.Name = "lvHash"
        Me.lvHash.ShowItemToolTips = True
        Me.lvHash.Size = New System.Drawing.Size(628, 232)
        Me.lvHash.TabIndex = 14
        Me.lvHash.UseCompatibleStateImageBehavior = False
        Me.lvHash.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "#"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "ID (hex)"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Hash (hex)"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Gen_NAME"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Known_NAME"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Description"
        Me.ColumnHeader5.Width = 200
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindByID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbAlredyAdded)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindByKnownId)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFKnownId)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindByGenId)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFGenId)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFindByHash)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbFHash)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvHash)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnSave)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDispID)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDescription)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDispKnownId)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDispGenId)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDispHash)
        Me.SplitContainer1.Size = New System.Drawing.Size(631, 430)
        Me.SplitContainer1.SplitterDistance = 341
        Me.SplitContainer1.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "ID (Hex):"
        '
        'btnFindByID
        '
        Me.btnFindByID.Image = My.Resources.Resources.insp_sbook
        Me.btnFindByID.Location = New System.Drawing.Point(230, 1)
        Me.btnFindByID.Name = "btnFindByID"
        Me.btnFindByID.Size = New System.Drawing.Size(30, 23)
        Me.btnFindByID.TabIndex = 34
        Me.btnFindByID.UseVisualStyleBackColor = True
        '
        'tbFID
        '
        Me.tbFID.Location = New System.Drawing.Point(91, 3)
        Me.tbFID.MaxLength = 6
        Me.tbFID.Name = "tbFID"
        Me.tbFID.Size = New System.Drawing.Size(133, 20)
        Me.tbFID.TabIndex = 33
        '
        'lbAlredyAdded
        '
        Me.lbAlredyAdded.ForeColor = System.Drawing.Color.Red
        Me.lbAlredyAdded.Location = New System.Drawing.Point(276, 6)
        Me.lbAlredyAdded.Name = "lbAlredyAdded"
        Me.lbAlredyAdded.Size = New System.Drawing.Size(323, 95)
        Me.lbAlredyAdded.TabIndex = 32
        Me.lbAlredyAdded.Text = "Already Added"
        Me.lbAlredyAdded.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Known_NAME:"
        '
        'btnFindByKnownId
        '
        Me.btnFindByKnownId.Image = My.Resources.Resources.insp_sbook
        Me.btnFindByKnownId.Location = New System.Drawing.Point(230, 79)
        Me.btnFindByKnownId.Name = "btnFindByKnownId"
        Me.btnFindByKnownId.Size = New System.Drawing.Size(30, 23)
        Me.btnFindByKnownId.TabIndex = 26
        Me.btnFindByKnownId.UseVisualStyleBackColor = True
        '
        'tbFKnownId
        '
        Me.tbFKnownId.Location = New System.Drawing.Point(91, 81)
        Me.tbFKnownId.MaxLength = 99999
        Me.tbFKnownId.Name = "tbFKnownId"
        Me.tbFKnownId.Size = New System.Drawing.Size(133, 20)
        Me.tbFKnownId.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Gen_NAME:"
        '
        'btnFindByGenId
        '
        Me.btnFindByGenId.Image = My.Resources.Resources.insp_sbook
        Me.btnFindByGenId.Location = New System.Drawing.Point(230, 53)
        Me.btnFindByGenId.Name = "btnFindByGenId"
        Me.btnFindByGenId.Size = New System.Drawing.Size(30, 23)
        Me.btnFindByGenId.TabIndex = 23
        Me.btnFindByGenId.UseVisualStyleBackColor = True
        '
        'tbFGenId
        '
        Me.tbFGenId.Location = New System.Drawing.Point(91, 55)
        Me.tbFGenId.MaxLength = 6
        Me.tbFGenId.Name = "tbFGenId"
        Me.tbFGenId.Size = New System.Drawing.Size(133, 20)
        Me.tbFGenId.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Hash (Hex):"
        '
        'btnFindByHash
        '
        Me.btnFindByHash.Image = My.Resources.Resources.insp_sbook
        Me.btnFindByHash.Location = New System.Drawing.Point(230, 27)
        Me.btnFindByHash.Name = "btnFindByHash"
        Me.btnFindByHash.Size = New System.Drawing.Size(30, 23)
        Me.btnFindByHash.TabIndex = 20
        Me.btnFindByHash.UseVisualStyleBackColor = True
        '
        'tbFHash
        '
        Me.tbFHash.Location = New System.Drawing.Point(91, 29)
        Me.tbFHash.MaxLength = 6
        Me.tbFHash.Name = "tbFHash"
        Me.tbFHash.Size = New System.Drawing.Size(133, 20)
        Me.tbFHash.TabIndex = 19
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.Image = My.Resources.Resources.save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(509, 29)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(119, 53)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tbDispID
        '
        Me.tbDispID.Location = New System.Drawing.Point(69, 3)
        Me.tbDispID.MaxLength = 6
        Me.tbDispID.Name = "tbDispID"
        Me.tbDispID.ReadOnly = True
        Me.tbDispID.Size = New System.Drawing.Size(55, 20)
        Me.tbDispID.TabIndex = 33
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(0, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "ID (Hex):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Description:"
        '
        'tbDescription
        '
        Me.tbDescription.AcceptsReturn = True
        Me.tbDescription.AcceptsTab = True
        Me.tbDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbDescription.Location = New System.Drawing.Point(69, 29)
        Me.tbDescription.Multiline = True
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbDescription.Size = New System.Drawing.Size(434, 53)
        Me.tbDescription.TabIndex = 30
        '
        'tbDispKnownId
        '
        Me.tbDispKnownId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDispKnownId.Location = New System.Drawing.Point(500, 3)
        Me.tbDispKnownId.MaxLength = 9999999
        Me.tbDispKnownId.Name = "tbDispKnownId"
        Me.tbDispKnownId.Size = New System.Drawing.Size(128, 20)
        Me.tbDispKnownId.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(414, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Known_NAME:"
        '
        'tbDispGenId
        '
        Me.tbDispGenId.Location = New System.Drawing.Point(344, 3)
        Me.tbDispGenId.MaxLength = 6
        Me.tbDispGenId.Name = "tbDispGenId"
        Me.tbDispGenId.ReadOnly = True
        Me.tbDispGenId.Size = New System.Drawing.Size(64, 20)
        Me.tbDispGenId.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(271, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Gen_NAME:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(132, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Hash (Hex):"
        '
        'tbDispHash
        '
        Me.tbDispHash.Location = New System.Drawing.Point(201, 3)
        Me.tbDispHash.MaxLength = 6
        Me.tbDispHash.Name = "tbDispHash"
        Me.tbDispHash.ReadOnly = True
        Me.tbDispHash.Size = New System.Drawing.Size(64, 20)
        Me.tbDispHash.TabIndex = 19
        '
        'btnGen
        '
        Me.btnGen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGen.Location = New System.Drawing.Point(139, 466)
        Me.btnGen.Name = "btnGen"
        Me.btnGen.Size = New System.Drawing.Size(99, 23)
        Me.btnGen.TabIndex = 16
        Me.btnGen.Text = "Generate Name"
        Me.btnGen.UseVisualStyleBackColor = True
        '
        'tbGenId
        '
        Me.tbGenId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbGenId.Location = New System.Drawing.Point(244, 468)
        Me.tbGenId.Name = "tbGenId"
        Me.tbGenId.ReadOnly = True
        Me.tbGenId.Size = New System.Drawing.Size(75, 20)
        Me.tbGenId.TabIndex = 17
        '
        'tbHash
        '
        Me.tbHash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbHash.Location = New System.Drawing.Point(69, 468)
        Me.tbHash.MaxLength = 6
        Me.tbHash.Name = "tbHash"
        Me.tbHash.Size = New System.Drawing.Size(64, 20)
        Me.tbHash.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 471)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Hash (Hex):"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(359, 6)
        '
        'ImportNewFromIconCVSToolStripMenuItem
        '
        Me.ImportNewFromIconCVSToolStripMenuItem.Enabled = False
        Me.ImportNewFromIconCVSToolStripMenuItem.Name = "ImportNewFromIconCVSToolStripMenuItem"
        Me.ImportNewFromIconCVSToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ImportNewFromIconCVSToolStripMenuItem.Text = "Import New Names from Icon CSV (hash;id;name;desc)..."
        '
        'ImportNewFromTextCVSToolStripMenuItem
        '
        Me.ImportNewFromTextCVSToolStripMenuItem.Enabled = False
        Me.ImportNewFromTextCVSToolStripMenuItem.Name = "ImportNewFromTextCVSToolStripMenuItem"
        Me.ImportNewFromTextCVSToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ImportNewFromTextCVSToolStripMenuItem.Text = "Import New Names from Text CSV (hash;id;name;desc)..."
        '
        'HashTablesForm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(631, 517)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbHash)
        Me.Controls.Add(Me.tbGenId)
        Me.Controls.Add(Me.btnGen)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "HashTablesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hash Tables"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lvHash As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents OpenTextHashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents prLoad As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnGen As System.Windows.Forms.Button
    Friend WithEvents tbGenId As System.Windows.Forms.TextBox
    Friend WithEvents tbHash As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFindByHash As System.Windows.Forms.Button
    Friend WithEvents tbFHash As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFindByKnownId As System.Windows.Forms.Button
    Friend WithEvents tbFKnownId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFindByGenId As System.Windows.Forms.Button
    Friend WithEvents tbFGenId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
    Friend WithEvents tbDispKnownId As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbDispGenId As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbDispHash As System.Windows.Forms.TextBox
    Friend WithEvents lbAlredyAdded As System.Windows.Forms.Label
    Friend WithEvents OpenIconsHashxmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLabelsHashxmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnFindByID As System.Windows.Forms.Button
    Friend WithEvents tbFID As System.Windows.Forms.TextBox
    Friend WithEvents tbDispID As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportNewFromIconCVSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportNewFromTextCVSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
