<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompareFilesDlg
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompareFilesDlg))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lv2 = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tbF1 = New System.Windows.Forms.TextBox
        Me.tbF2 = New System.Windows.Forms.TextBox
        Me.lvChanges1 = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.btnBrowse1 = New System.Windows.Forms.Button
        Me.btnBrowse2 = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsPB = New System.Windows.Forms.ToolStripProgressBar
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.btnUnChAll1 = New System.Windows.Forms.Button
        Me.btnChAll1 = New System.Windows.Forms.Button
        Me.btnSaveChk1 = New System.Windows.Forms.Button
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.tb1 = New System.Windows.Forms.RichTextBox
        Me.btnSave1 = New System.Windows.Forms.Button
        Me.btnUnChAll2 = New System.Windows.Forms.Button
        Me.btnChAll2 = New System.Windows.Forms.Button
        Me.btnSaveChk2 = New System.Windows.Forms.Button
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.lvChanges2 = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tb2 = New System.Windows.Forms.RichTextBox
        Me.btnSave2 = New System.Windows.Forms.Button
        Me.btnCompare = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(569, 513)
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
        Me.OK_Button.Text = "确定"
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
        Me.Cancel_Button.Text = "返回"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lv1
        '
        Me.lv1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lv1.FullRowSelect = True
        Me.lv1.HideSelection = False
        Me.lv1.Location = New System.Drawing.Point(0, 29)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.ShowItemToolTips = True
        Me.lv1.Size = New System.Drawing.Size(351, 189)
        Me.lv1.TabIndex = 8
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "序号"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "字串"
        Me.ColumnHeader2.Width = 200
        '
        'lv2
        '
        Me.lv2.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lv2.FullRowSelect = True
        Me.lv2.HideSelection = False
        Me.lv2.Location = New System.Drawing.Point(2, 29)
        Me.lv2.MultiSelect = False
        Me.lv2.Name = "lv2"
        Me.lv2.ShowItemToolTips = True
        Me.lv2.Size = New System.Drawing.Size(356, 189)
        Me.lv2.TabIndex = 9
        Me.lv2.UseCompatibleStateImageBehavior = False
        Me.lv2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "序号"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "字串"
        Me.ColumnHeader4.Width = 200
        '
        'tbF1
        '
        Me.tbF1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF1.Location = New System.Drawing.Point(3, 2)
        Me.tbF1.Name = "tbF1"
        Me.tbF1.ReadOnly = True
        Me.tbF1.Size = New System.Drawing.Size(315, 20)
        Me.tbF1.TabIndex = 12
        '
        'tbF2
        '
        Me.tbF2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2.Location = New System.Drawing.Point(3, 2)
        Me.tbF2.Name = "tbF2"
        Me.tbF2.ReadOnly = True
        Me.tbF2.Size = New System.Drawing.Size(322, 20)
        Me.tbF2.TabIndex = 13
        '
        'lvChanges1
        '
        Me.lvChanges1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvChanges1.CheckBoxes = True
        Me.lvChanges1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvChanges1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvChanges1.FullRowSelect = True
        Me.lvChanges1.HideSelection = False
        Me.lvChanges1.Location = New System.Drawing.Point(0, 0)
        Me.lvChanges1.MultiSelect = False
        Me.lvChanges1.Name = "lvChanges1"
        Me.lvChanges1.ShowItemToolTips = True
        Me.lvChanges1.Size = New System.Drawing.Size(353, 129)
        Me.lvChanges1.TabIndex = 14
        Me.lvChanges1.UseCompatibleStateImageBehavior = False
        Me.lvChanges1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "序号"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "字串"
        Me.ColumnHeader6.Width = 200
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lv1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnBrowse1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbF1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbF2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnBrowse2)
        Me.SplitContainer1.Size = New System.Drawing.Size(715, 218)
        Me.SplitContainer1.SplitterDistance = 352
        Me.SplitContainer1.TabIndex = 18
        '
        'btnBrowse1
        '
        Me.btnBrowse1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse1.Image = My.Resources.Resources.browse1
        Me.btnBrowse1.Location = New System.Drawing.Point(324, 0)
        Me.btnBrowse1.Name = "btnBrowse1"
        Me.btnBrowse1.Size = New System.Drawing.Size(28, 23)
        Me.btnBrowse1.TabIndex = 10
        Me.btnBrowse1.UseVisualStyleBackColor = True
        '
        'btnBrowse2
        '
        Me.btnBrowse2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse2.Image = My.Resources.Resources.browse1
        Me.btnBrowse2.Location = New System.Drawing.Point(331, 0)
        Me.btnBrowse2.Name = "btnBrowse2"
        Me.btnBrowse2.Size = New System.Drawing.Size(28, 23)
        Me.btnBrowse2.TabIndex = 11
        Me.btnBrowse2.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPB})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 545)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(715, 22)
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsPB
        '
        Me.tsPB.Name = "tsPB"
        Me.tsPB.Size = New System.Drawing.Size(100, 16)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 2)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnCompare)
        Me.SplitContainer2.Size = New System.Drawing.Size(715, 505)
        Me.SplitContainer2.SplitterDistance = 218
        Me.SplitContainer2.TabIndex = 20
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(1, 28)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnUnChAll1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnChAll1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnSaveChk1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnSave1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnUnChAll2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnChAll2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnSaveChk2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer5)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnSave2)
        Me.SplitContainer3.Size = New System.Drawing.Size(712, 254)
        Me.SplitContainer3.SplitterDistance = 354
        Me.SplitContainer3.TabIndex = 18
        '
        'btnUnChAll1
        '
        Me.btnUnChAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnChAll1.Enabled = False
        Me.btnUnChAll1.Image = My.Resources.Resources.UNCHECKA
        Me.btnUnChAll1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnChAll1.Location = New System.Drawing.Point(90, 204)
        Me.btnUnChAll1.Name = "btnUnChAll1"
        Me.btnUnChAll1.Size = New System.Drawing.Size(93, 23)
        Me.btnUnChAll1.TabIndex = 21
        Me.btnUnChAll1.Text = "UnCheck All"
        Me.btnUnChAll1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnChAll1.UseVisualStyleBackColor = True
        '
        'btnChAll1
        '
        Me.btnChAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnChAll1.Enabled = False
        Me.btnChAll1.Image = My.Resources.Resources.CHECKALL
        Me.btnChAll1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChAll1.Location = New System.Drawing.Point(0, 204)
        Me.btnChAll1.Name = "btnChAll1"
        Me.btnChAll1.Size = New System.Drawing.Size(84, 23)
        Me.btnChAll1.TabIndex = 20
        Me.btnChAll1.Text = "Check All"
        Me.btnChAll1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChAll1.UseVisualStyleBackColor = True
        '
        'btnSaveChk1
        '
        Me.btnSaveChk1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChk1.Enabled = False
        Me.btnSaveChk1.Image = My.Resources.Resources.translate
        Me.btnSaveChk1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveChk1.Location = New System.Drawing.Point(160, 228)
        Me.btnSaveChk1.Name = "btnSaveChk1"
        Me.btnSaveChk1.Size = New System.Drawing.Size(190, 23)
        Me.btnSaveChk1.TabIndex = 19
        Me.btnSaveChk1.Text = "Save Checked Labels for File1..."
        Me.btnSaveChk1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveChk1.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.Location = New System.Drawing.Point(-1, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.lvChanges1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.tb1)
        Me.SplitContainer4.Size = New System.Drawing.Size(353, 203)
        Me.SplitContainer4.SplitterDistance = 129
        Me.SplitContainer4.TabIndex = 18
        '
        'tb1
        '
        Me.tb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb1.Location = New System.Drawing.Point(0, 0)
        Me.tb1.Name = "tb1"
        Me.tb1.ReadOnly = True
        Me.tb1.Size = New System.Drawing.Size(353, 70)
        Me.tb1.TabIndex = 17
        Me.tb1.Text = ""
        '
        'btnSave1
        '
        Me.btnSave1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave1.Enabled = False
        Me.btnSave1.Image = My.Resources.Resources.output_folder_attrib
        Me.btnSave1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave1.Location = New System.Drawing.Point(0, 229)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(154, 23)
        Me.btnSave1.TabIndex = 16
        Me.btnSave1.Text = "Save Changes for File1..."
        Me.btnSave1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave1.UseVisualStyleBackColor = True
        '
        'btnUnChAll2
        '
        Me.btnUnChAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnChAll2.Enabled = False
        Me.btnUnChAll2.Image = My.Resources.Resources.UNCHECKA
        Me.btnUnChAll2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUnChAll2.Location = New System.Drawing.Point(261, 204)
        Me.btnUnChAll2.Name = "btnUnChAll2"
        Me.btnUnChAll2.Size = New System.Drawing.Size(93, 23)
        Me.btnUnChAll2.TabIndex = 24
        Me.btnUnChAll2.Text = "UnCheck All"
        Me.btnUnChAll2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnChAll2.UseVisualStyleBackColor = True
        '
        'btnChAll2
        '
        Me.btnChAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChAll2.Enabled = False
        Me.btnChAll2.Image = My.Resources.Resources.CHECKALL
        Me.btnChAll2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChAll2.Location = New System.Drawing.Point(171, 204)
        Me.btnChAll2.Name = "btnChAll2"
        Me.btnChAll2.Size = New System.Drawing.Size(84, 23)
        Me.btnChAll2.TabIndex = 23
        Me.btnChAll2.Text = "检查全部"
        Me.btnChAll2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChAll2.UseVisualStyleBackColor = True
        '
        'btnSaveChk2
        '
        Me.btnSaveChk2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChk2.Enabled = False
        Me.btnSaveChk2.Image = My.Resources.Resources.translate
        Me.btnSaveChk2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveChk2.Location = New System.Drawing.Point(3, 228)
        Me.btnSaveChk2.Name = "btnSaveChk2"
        Me.btnSaveChk2.Size = New System.Drawing.Size(190, 23)
        Me.btnSaveChk2.TabIndex = 22
        Me.btnSaveChk2.Text = "Save Checked Labels for File2..."
        Me.btnSaveChk2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveChk2.UseVisualStyleBackColor = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.lvChanges2)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.tb2)
        Me.SplitContainer5.Size = New System.Drawing.Size(356, 203)
        Me.SplitContainer5.SplitterDistance = 129
        Me.SplitContainer5.TabIndex = 21
        '
        'lvChanges2
        '
        Me.lvChanges2.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvChanges2.CheckBoxes = True
        Me.lvChanges2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvChanges2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvChanges2.FullRowSelect = True
        Me.lvChanges2.HideSelection = False
        Me.lvChanges2.Location = New System.Drawing.Point(0, 0)
        Me.lvChanges2.MultiSelect = False
        Me.lvChanges2.Name = "lvChanges2"
        Me.lvChanges2.ShowItemToolTips = True
        Me.lvChanges2.Size = New System.Drawing.Size(356, 129)
        Me.lvChanges2.TabIndex = 19
        Me.lvChanges2.UseCompatibleStateImageBehavior = False
        Me.lvChanges2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "序号"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "字串"
        Me.ColumnHeader8.Width = 200
        '
        'tb2
        '
        Me.tb2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb2.Location = New System.Drawing.Point(0, 0)
        Me.tb2.Name = "tb2"
        Me.tb2.ReadOnly = True
        Me.tb2.Size = New System.Drawing.Size(356, 70)
        Me.tb2.TabIndex = 20
        Me.tb2.Text = ""
        '
        'btnSave2
        '
        Me.btnSave2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave2.Enabled = False
        Me.btnSave2.Image = My.Resources.Resources.output_folder_attrib
        Me.btnSave2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave2.Location = New System.Drawing.Point(199, 228)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(155, 23)
        Me.btnSave2.TabIndex = 17
        Me.btnSave2.Text = "Save Changes for File2..."
        Me.btnSave2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave2.UseVisualStyleBackColor = True
        '
        'btnCompare
        '
        Me.btnCompare.Enabled = False
        Me.btnCompare.Image = My.Resources.Resources.tsuite
        Me.btnCompare.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompare.Location = New System.Drawing.Point(0, 1)
        Me.btnCompare.Name = "btnCompare"
        Me.btnCompare.Size = New System.Drawing.Size(110, 23)
        Me.btnCompare.TabIndex = 15
        Me.btnCompare.Text = "对比字串"
        Me.btnCompare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCompare.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CompareFilesDlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(715, 567)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CompareFilesDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "对比文件"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnBrowse1 As System.Windows.Forms.Button
    Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
    Friend WithEvents tbF1 As System.Windows.Forms.TextBox
    Friend WithEvents tbF2 As System.Windows.Forms.TextBox
    Friend WithEvents lvChanges1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCompare As System.Windows.Forms.Button
    Friend WithEvents btnSave1 As System.Windows.Forms.Button
    Friend WithEvents btnSave2 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvChanges2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents tb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents tb2 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSaveChk1 As System.Windows.Forms.Button
    Friend WithEvents btnSaveChk2 As System.Windows.Forms.Button
    Friend WithEvents btnChAll1 As System.Windows.Forms.Button
    Friend WithEvents btnUnChAll1 As System.Windows.Forms.Button
    Friend WithEvents btnUnChAll2 As System.Windows.Forms.Button
    Friend WithEvents btnChAll2 As System.Windows.Forms.Button

End Class
