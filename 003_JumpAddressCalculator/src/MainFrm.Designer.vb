<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.AddrTXT = New System.Windows.Forms.TextBox()
        Me.ResTXT = New System.Windows.Forms.TextBox()
        Me.BaseAddrLbl = New System.Windows.Forms.Label()
        Me.AddrLbl = New System.Windows.Forms.Label()
        Me.ResLbl = New System.Windows.Forms.Label()
        Me.CalculateBut = New System.Windows.Forms.Button()
        Me.ResBut = New System.Windows.Forms.Button()
        Me.BaseAddrComBox = New System.Windows.Forms.ComboBox()
        Me.PasteBut = New System.Windows.Forms.Button()
        Me.AutoCpyChbox = New System.Windows.Forms.CheckBox()
        Me.AlwaysOnTop = New System.Windows.Forms.CheckBox()
        Me.CpyBut = New System.Windows.Forms.Button()
        Me.AbtBut = New System.Windows.Forms.Button()
        Me.BelowExpandbut = New System.Windows.Forms.Button()
        Me.ClearNoteBut = New System.Windows.Forms.Button()
        Me.PasteNoteBut = New System.Windows.Forms.Button()
        Me.RightExpandBut = New System.Windows.Forms.Button()
        Me.ToHexBut = New System.Windows.Forms.Button()
        Me.ToDecBut = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ResTXTToHEX = New System.Windows.Forms.TextBox()
        Me.ValTXTToHEX = New System.Windows.Forms.TextBox()
        Me.ValueLbl = New System.Windows.Forms.Label()
        Me.PasteToHEX = New System.Windows.Forms.Button()
        Me.CpyToHEX = New System.Windows.Forms.Button()
        Me.ResultToHexLbl = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Conbut = New System.Windows.Forms.Button()
        Me.ResTXTCon = New System.Windows.Forms.TextBox()
        Me.ValTXTCon = New System.Windows.Forms.TextBox()
        Me.ValLblCon = New System.Windows.Forms.Label()
        Me.ResLblCon = New System.Windows.Forms.Label()
        Me.PasteCon = New System.Windows.Forms.Button()
        Me.CpyCon = New System.Windows.Forms.Button()
        Me.NotepadLbl = New System.Windows.Forms.Label()
        Me.NotePadTXT = New System.Windows.Forms.TextBox()
        Me.StrTXT = New System.Windows.Forms.TextBox()
        Me.StrToHEXbut = New System.Windows.Forms.Button()
        Me.HEXTXT = New System.Windows.Forms.TextBox()
        Me.HEXToStrBut = New System.Windows.Forms.Button()
        Me.PasteStrToHEX = New System.Windows.Forms.Button()
        Me.CpyStrToHEX = New System.Windows.Forms.Button()
        Me.PasteHEXToStr = New System.Windows.Forms.Button()
        Me.CpyHEXToStr = New System.Windows.Forms.Button()
        Me.DelChckBox = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AddrTXT
        '
        Me.AddrTXT.AcceptsTab = True
        Me.AddrTXT.AllowDrop = True
        Me.AddrTXT.Location = New System.Drawing.Point(105, 25)
        Me.AddrTXT.MaxLength = 8
        Me.AddrTXT.Name = "AddrTXT"
        Me.AddrTXT.Size = New System.Drawing.Size(75, 20)
        Me.AddrTXT.TabIndex = 0
        '
        'ResTXT
        '
        Me.ResTXT.Location = New System.Drawing.Point(271, 28)
        Me.ResTXT.Name = "ResTXT"
        Me.ResTXT.Size = New System.Drawing.Size(74, 20)
        Me.ResTXT.TabIndex = 1
        '
        'BaseAddrLbl
        '
        Me.BaseAddrLbl.AutoSize = True
        Me.BaseAddrLbl.Location = New System.Drawing.Point(12, 9)
        Me.BaseAddrLbl.Name = "BaseAddrLbl"
        Me.BaseAddrLbl.Size = New System.Drawing.Size(78, 13)
        Me.BaseAddrLbl.TabIndex = 3
        Me.BaseAddrLbl.Text = "Base Address :"
        '
        'AddrLbl
        '
        Me.AddrLbl.AutoSize = True
        Me.AddrLbl.Location = New System.Drawing.Point(119, 9)
        Me.AddrLbl.Name = "AddrLbl"
        Me.AddrLbl.Size = New System.Drawing.Size(51, 13)
        Me.AddrLbl.TabIndex = 4
        Me.AddrLbl.Text = "Address :"
        '
        'ResLbl
        '
        Me.ResLbl.AutoSize = True
        Me.ResLbl.Location = New System.Drawing.Point(286, 9)
        Me.ResLbl.Name = "ResLbl"
        Me.ResLbl.Size = New System.Drawing.Size(43, 13)
        Me.ResLbl.TabIndex = 5
        Me.ResLbl.Text = "Result :"
        '
        'CalculateBut
        '
        Me.CalculateBut.Location = New System.Drawing.Point(190, 25)
        Me.CalculateBut.Name = "CalculateBut"
        Me.CalculateBut.Size = New System.Drawing.Size(75, 23)
        Me.CalculateBut.TabIndex = 3
        Me.CalculateBut.Text = "Calculate"
        Me.CalculateBut.UseVisualStyleBackColor = True
        '
        'ResBut
        '
        Me.ResBut.Location = New System.Drawing.Point(12, 52)
        Me.ResBut.Name = "ResBut"
        Me.ResBut.Size = New System.Drawing.Size(75, 23)
        Me.ResBut.TabIndex = 13
        Me.ResBut.Text = "Reset"
        Me.ResBut.UseVisualStyleBackColor = True
        '
        'BaseAddrComBox
        '
        Me.BaseAddrComBox.AllowDrop = True
        Me.BaseAddrComBox.FormattingEnabled = True
        Me.BaseAddrComBox.Location = New System.Drawing.Point(13, 25)
        Me.BaseAddrComBox.Name = "BaseAddrComBox"
        Me.BaseAddrComBox.Size = New System.Drawing.Size(74, 21)
        Me.BaseAddrComBox.TabIndex = 1
        '
        'PasteBut
        '
        Me.PasteBut.Location = New System.Drawing.Point(105, 52)
        Me.PasteBut.Name = "PasteBut"
        Me.PasteBut.Size = New System.Drawing.Size(75, 23)
        Me.PasteBut.TabIndex = 14
        Me.PasteBut.Text = "Paste"
        Me.PasteBut.UseVisualStyleBackColor = True
        '
        'AutoCpyChbox
        '
        Me.AutoCpyChbox.AutoSize = True
        Me.AutoCpyChbox.Location = New System.Drawing.Point(12, 81)
        Me.AutoCpyChbox.Name = "AutoCpyChbox"
        Me.AutoCpyChbox.Size = New System.Drawing.Size(139, 17)
        Me.AutoCpyChbox.TabIndex = 15
        Me.AutoCpyChbox.Text = "Auto Copy To ClipBoard"
        Me.AutoCpyChbox.UseVisualStyleBackColor = True
        '
        'AlwaysOnTop
        '
        Me.AlwaysOnTop.AutoSize = True
        Me.AlwaysOnTop.Location = New System.Drawing.Point(13, 104)
        Me.AlwaysOnTop.Name = "AlwaysOnTop"
        Me.AlwaysOnTop.Size = New System.Drawing.Size(98, 17)
        Me.AlwaysOnTop.TabIndex = 16
        Me.AlwaysOnTop.Text = "Always On Top"
        Me.AlwaysOnTop.UseVisualStyleBackColor = True
        '
        'CpyBut
        '
        Me.CpyBut.Location = New System.Drawing.Point(271, 52)
        Me.CpyBut.Name = "CpyBut"
        Me.CpyBut.Size = New System.Drawing.Size(75, 23)
        Me.CpyBut.TabIndex = 17
        Me.CpyBut.Text = "Copy"
        Me.CpyBut.UseVisualStyleBackColor = True
        '
        'AbtBut
        '
        Me.AbtBut.Location = New System.Drawing.Point(271, 98)
        Me.AbtBut.Name = "AbtBut"
        Me.AbtBut.Size = New System.Drawing.Size(75, 23)
        Me.AbtBut.TabIndex = 18
        Me.AbtBut.Text = "About"
        Me.AbtBut.UseVisualStyleBackColor = True
        '
        'BelowExpandbut
        '
        Me.BelowExpandbut.Location = New System.Drawing.Point(0, 127)
        Me.BelowExpandbut.Name = "BelowExpandbut"
        Me.BelowExpandbut.Size = New System.Drawing.Size(371, 18)
        Me.BelowExpandbut.TabIndex = 19
        Me.BelowExpandbut.Text = "\/"
        Me.BelowExpandbut.UseVisualStyleBackColor = True
        '
        'ClearNoteBut
        '
        Me.ClearNoteBut.Location = New System.Drawing.Point(289, 271)
        Me.ClearNoteBut.Name = "ClearNoteBut"
        Me.ClearNoteBut.Size = New System.Drawing.Size(75, 23)
        Me.ClearNoteBut.TabIndex = 18
        Me.ClearNoteBut.Text = "Clear"
        Me.ClearNoteBut.UseVisualStyleBackColor = True
        '
        'PasteNoteBut
        '
        Me.PasteNoteBut.Location = New System.Drawing.Point(208, 271)
        Me.PasteNoteBut.Name = "PasteNoteBut"
        Me.PasteNoteBut.Size = New System.Drawing.Size(75, 23)
        Me.PasteNoteBut.TabIndex = 18
        Me.PasteNoteBut.Text = "Paste"
        Me.PasteNoteBut.UseVisualStyleBackColor = True
        '
        'RightExpandBut
        '
        Me.RightExpandBut.Location = New System.Drawing.Point(352, 3)
        Me.RightExpandBut.Name = "RightExpandBut"
        Me.RightExpandBut.Size = New System.Drawing.Size(19, 121)
        Me.RightExpandBut.TabIndex = 21
        Me.RightExpandBut.Text = ">"
        Me.RightExpandBut.UseVisualStyleBackColor = True
        '
        'ToHexBut
        '
        Me.ToHexBut.Location = New System.Drawing.Point(12, 85)
        Me.ToHexBut.Name = "ToHexBut"
        Me.ToHexBut.Size = New System.Drawing.Size(53, 23)
        Me.ToHexBut.TabIndex = 22
        Me.ToHexBut.Text = "To HEX"
        Me.ToHexBut.UseVisualStyleBackColor = True
        '
        'ToDecBut
        '
        Me.ToDecBut.Location = New System.Drawing.Point(92, 85)
        Me.ToDecBut.Name = "ToDecBut"
        Me.ToDecBut.Size = New System.Drawing.Size(52, 23)
        Me.ToDecBut.TabIndex = 22
        Me.ToDecBut.Text = "To Dec"
        Me.ToDecBut.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ToDecBut)
        Me.Panel1.Controls.Add(Me.ResTXTToHEX)
        Me.Panel1.Controls.Add(Me.ToHexBut)
        Me.Panel1.Controls.Add(Me.ValTXTToHEX)
        Me.Panel1.Controls.Add(Me.ValueLbl)
        Me.Panel1.Controls.Add(Me.PasteToHEX)
        Me.Panel1.Controls.Add(Me.CpyToHEX)
        Me.Panel1.Controls.Add(Me.ResultToHexLbl)
        Me.Panel1.Location = New System.Drawing.Point(6, 151)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(164, 117)
        Me.Panel1.TabIndex = 23
        '
        'ResTXTToHEX
        '
        Me.ResTXTToHEX.AcceptsTab = True
        Me.ResTXTToHEX.AllowDrop = True
        Me.ResTXTToHEX.Location = New System.Drawing.Point(84, 21)
        Me.ResTXTToHEX.MaxLength = 8
        Me.ResTXTToHEX.Name = "ResTXTToHEX"
        Me.ResTXTToHEX.Size = New System.Drawing.Size(75, 20)
        Me.ResTXTToHEX.TabIndex = 0
        '
        'ValTXTToHEX
        '
        Me.ValTXTToHEX.AcceptsTab = True
        Me.ValTXTToHEX.AllowDrop = True
        Me.ValTXTToHEX.Location = New System.Drawing.Point(3, 22)
        Me.ValTXTToHEX.MaxLength = 0
        Me.ValTXTToHEX.Name = "ValTXTToHEX"
        Me.ValTXTToHEX.Size = New System.Drawing.Size(75, 20)
        Me.ValTXTToHEX.TabIndex = 0
        '
        'ValueLbl
        '
        Me.ValueLbl.AutoSize = True
        Me.ValueLbl.Location = New System.Drawing.Point(25, 5)
        Me.ValueLbl.Name = "ValueLbl"
        Me.ValueLbl.Size = New System.Drawing.Size(40, 13)
        Me.ValueLbl.TabIndex = 5
        Me.ValueLbl.Text = "Value :"
        '
        'PasteToHEX
        '
        Me.PasteToHEX.Location = New System.Drawing.Point(3, 48)
        Me.PasteToHEX.Name = "PasteToHEX"
        Me.PasteToHEX.Size = New System.Drawing.Size(75, 23)
        Me.PasteToHEX.TabIndex = 14
        Me.PasteToHEX.Text = "Paste"
        Me.PasteToHEX.UseVisualStyleBackColor = True
        '
        'CpyToHEX
        '
        Me.CpyToHEX.Location = New System.Drawing.Point(84, 48)
        Me.CpyToHEX.Name = "CpyToHEX"
        Me.CpyToHEX.Size = New System.Drawing.Size(75, 23)
        Me.CpyToHEX.TabIndex = 17
        Me.CpyToHEX.Text = "Copy"
        Me.CpyToHEX.UseVisualStyleBackColor = True
        '
        'ResultToHexLbl
        '
        Me.ResultToHexLbl.AutoSize = True
        Me.ResultToHexLbl.Location = New System.Drawing.Point(96, 5)
        Me.ResultToHexLbl.Name = "ResultToHexLbl"
        Me.ResultToHexLbl.Size = New System.Drawing.Size(43, 13)
        Me.ResultToHexLbl.TabIndex = 5
        Me.ResultToHexLbl.Text = "Result :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Conbut)
        Me.Panel2.Controls.Add(Me.ResTXTCon)
        Me.Panel2.Controls.Add(Me.ValTXTCon)
        Me.Panel2.Controls.Add(Me.ValLblCon)
        Me.Panel2.Controls.Add(Me.ResLblCon)
        Me.Panel2.Controls.Add(Me.PasteCon)
        Me.Panel2.Controls.Add(Me.CpyCon)
        Me.Panel2.Location = New System.Drawing.Point(185, 151)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(179, 114)
        Me.Panel2.TabIndex = 23
        '
        'Conbut
        '
        Me.Conbut.Location = New System.Drawing.Point(51, 85)
        Me.Conbut.Name = "Conbut"
        Me.Conbut.Size = New System.Drawing.Size(75, 23)
        Me.Conbut.TabIndex = 22
        Me.Conbut.Text = "Convert"
        Me.Conbut.UseVisualStyleBackColor = True
        '
        'ResTXTCon
        '
        Me.ResTXTCon.AcceptsTab = True
        Me.ResTXTCon.AllowDrop = True
        Me.ResTXTCon.Location = New System.Drawing.Point(99, 22)
        Me.ResTXTCon.MaxLength = 8
        Me.ResTXTCon.Name = "ResTXTCon"
        Me.ResTXTCon.Size = New System.Drawing.Size(75, 20)
        Me.ResTXTCon.TabIndex = 0
        '
        'ValTXTCon
        '
        Me.ValTXTCon.AcceptsTab = True
        Me.ValTXTCon.AllowDrop = True
        Me.ValTXTCon.Location = New System.Drawing.Point(4, 21)
        Me.ValTXTCon.MaxLength = 4
        Me.ValTXTCon.Name = "ValTXTCon"
        Me.ValTXTCon.Size = New System.Drawing.Size(75, 20)
        Me.ValTXTCon.TabIndex = 0
        '
        'ValLblCon
        '
        Me.ValLblCon.AutoSize = True
        Me.ValLblCon.Location = New System.Drawing.Point(8, 5)
        Me.ValLblCon.Name = "ValLblCon"
        Me.ValLblCon.Size = New System.Drawing.Size(65, 13)
        Me.ValLblCon.TabIndex = 5
        Me.ValLblCon.Text = "Icon/Label :"
        '
        'ResLblCon
        '
        Me.ResLblCon.AutoSize = True
        Me.ResLblCon.Location = New System.Drawing.Point(108, 5)
        Me.ResLblCon.Name = "ResLblCon"
        Me.ResLblCon.Size = New System.Drawing.Size(59, 13)
        Me.ResLblCon.TabIndex = 5
        Me.ResLblCon.Text = "For Patch :"
        '
        'PasteCon
        '
        Me.PasteCon.Location = New System.Drawing.Point(4, 46)
        Me.PasteCon.Name = "PasteCon"
        Me.PasteCon.Size = New System.Drawing.Size(75, 23)
        Me.PasteCon.TabIndex = 14
        Me.PasteCon.Text = "Paste"
        Me.PasteCon.UseVisualStyleBackColor = True
        '
        'CpyCon
        '
        Me.CpyCon.Location = New System.Drawing.Point(99, 46)
        Me.CpyCon.Name = "CpyCon"
        Me.CpyCon.Size = New System.Drawing.Size(75, 23)
        Me.CpyCon.TabIndex = 17
        Me.CpyCon.Text = "Copy"
        Me.CpyCon.UseVisualStyleBackColor = True
        '
        'NotepadLbl
        '
        Me.NotepadLbl.AutoSize = True
        Me.NotepadLbl.Location = New System.Drawing.Point(3, 284)
        Me.NotepadLbl.Name = "NotepadLbl"
        Me.NotepadLbl.Size = New System.Drawing.Size(55, 13)
        Me.NotepadLbl.TabIndex = 5
        Me.NotepadLbl.Text = "NotePad :"
        '
        'NotePadTXT
        '
        Me.NotePadTXT.AcceptsTab = True
        Me.NotePadTXT.AllowDrop = True
        Me.NotePadTXT.Location = New System.Drawing.Point(6, 300)
        Me.NotePadTXT.MaxLength = 0
        Me.NotePadTXT.Multiline = True
        Me.NotePadTXT.Name = "NotePadTXT"
        Me.NotePadTXT.Size = New System.Drawing.Size(358, 174)
        Me.NotePadTXT.TabIndex = 0
        '
        'StrTXT
        '
        Me.StrTXT.Location = New System.Drawing.Point(457, 3)
        Me.StrTXT.Multiline = True
        Me.StrTXT.Name = "StrTXT"
        Me.StrTXT.Size = New System.Drawing.Size(284, 57)
        Me.StrTXT.TabIndex = 24
        '
        'StrToHEXbut
        '
        Me.StrToHEXbut.Location = New System.Drawing.Point(457, 61)
        Me.StrToHEXbut.Name = "StrToHEXbut"
        Me.StrToHEXbut.Size = New System.Drawing.Size(93, 23)
        Me.StrToHEXbut.TabIndex = 25
        Me.StrToHEXbut.Text = "Text To HEX"
        Me.StrToHEXbut.UseVisualStyleBackColor = True
        '
        'HEXTXT
        '
        Me.HEXTXT.Location = New System.Drawing.Point(457, 90)
        Me.HEXTXT.Multiline = True
        Me.HEXTXT.Name = "HEXTXT"
        Me.HEXTXT.Size = New System.Drawing.Size(284, 52)
        Me.HEXTXT.TabIndex = 26
        '
        'HEXToStrBut
        '
        Me.HEXToStrBut.Location = New System.Drawing.Point(556, 61)
        Me.HEXToStrBut.Name = "HEXToStrBut"
        Me.HEXToStrBut.Size = New System.Drawing.Size(84, 23)
        Me.HEXToStrBut.TabIndex = 27
        Me.HEXToStrBut.Text = "HEX To Text"
        Me.HEXToStrBut.UseVisualStyleBackColor = True
        '
        'PasteStrToHEX
        '
        Me.PasteStrToHEX.Location = New System.Drawing.Point(377, 4)
        Me.PasteStrToHEX.Name = "PasteStrToHEX"
        Me.PasteStrToHEX.Size = New System.Drawing.Size(75, 23)
        Me.PasteStrToHEX.TabIndex = 28
        Me.PasteStrToHEX.Text = "Paste"
        Me.PasteStrToHEX.UseVisualStyleBackColor = True
        '
        'CpyStrToHEX
        '
        Me.CpyStrToHEX.Location = New System.Drawing.Point(377, 33)
        Me.CpyStrToHEX.Name = "CpyStrToHEX"
        Me.CpyStrToHEX.Size = New System.Drawing.Size(75, 23)
        Me.CpyStrToHEX.TabIndex = 29
        Me.CpyStrToHEX.Text = "Copy"
        Me.CpyStrToHEX.UseVisualStyleBackColor = True
        '
        'PasteHEXToStr
        '
        Me.PasteHEXToStr.Location = New System.Drawing.Point(377, 90)
        Me.PasteHEXToStr.Name = "PasteHEXToStr"
        Me.PasteHEXToStr.Size = New System.Drawing.Size(75, 23)
        Me.PasteHEXToStr.TabIndex = 30
        Me.PasteHEXToStr.Text = "Paste"
        Me.PasteHEXToStr.UseVisualStyleBackColor = True
        '
        'CpyHEXToStr
        '
        Me.CpyHEXToStr.Location = New System.Drawing.Point(377, 119)
        Me.CpyHEXToStr.Name = "CpyHEXToStr"
        Me.CpyHEXToStr.Size = New System.Drawing.Size(75, 23)
        Me.CpyHEXToStr.TabIndex = 31
        Me.CpyHEXToStr.Text = "Copy"
        Me.CpyHEXToStr.UseVisualStyleBackColor = True
        '
        'DelChckBox
        '
        Me.DelChckBox.AutoSize = True
        Me.DelChckBox.Checked = True
        Me.DelChckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DelChckBox.Location = New System.Drawing.Point(647, 67)
        Me.DelChckBox.Name = "DelChckBox"
        Me.DelChckBox.Size = New System.Drawing.Size(91, 17)
        Me.DelChckBox.TabIndex = 32
        Me.DelChckBox.Text = "Delimiter(#32)"
        Me.DelChckBox.UseVisualStyleBackColor = True
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(372, 145)
        Me.Controls.Add(Me.DelChckBox)
        Me.Controls.Add(Me.CpyHEXToStr)
        Me.Controls.Add(Me.PasteHEXToStr)
        Me.Controls.Add(Me.CpyStrToHEX)
        Me.Controls.Add(Me.PasteStrToHEX)
        Me.Controls.Add(Me.HEXToStrBut)
        Me.Controls.Add(Me.HEXTXT)
        Me.Controls.Add(Me.StrToHEXbut)
        Me.Controls.Add(Me.StrTXT)
        Me.Controls.Add(Me.AddrTXT)
        Me.Controls.Add(Me.NotePadTXT)
        Me.Controls.Add(Me.RightExpandBut)
        Me.Controls.Add(Me.NotepadLbl)
        Me.Controls.Add(Me.BelowExpandbut)
        Me.Controls.Add(Me.PasteNoteBut)
        Me.Controls.Add(Me.ClearNoteBut)
        Me.Controls.Add(Me.AbtBut)
        Me.Controls.Add(Me.CpyBut)
        Me.Controls.Add(Me.AlwaysOnTop)
        Me.Controls.Add(Me.AutoCpyChbox)
        Me.Controls.Add(Me.PasteBut)
        Me.Controls.Add(Me.BaseAddrComBox)
        Me.Controls.Add(Me.ResBut)
        Me.Controls.Add(Me.CalculateBut)
        Me.Controls.Add(Me.ResLbl)
        Me.Controls.Add(Me.AddrLbl)
        Me.Controls.Add(Me.BaseAddrLbl)
        Me.Controls.Add(Me.ResTXT)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patcher Assistant"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AddrTXT As System.Windows.Forms.TextBox
    Friend WithEvents ResTXT As System.Windows.Forms.TextBox
    Friend WithEvents BaseAddrLbl As System.Windows.Forms.Label
    Friend WithEvents AddrLbl As System.Windows.Forms.Label
    Friend WithEvents ResLbl As System.Windows.Forms.Label
    Friend WithEvents CalculateBut As System.Windows.Forms.Button
    Friend WithEvents ResBut As System.Windows.Forms.Button
    Friend WithEvents BaseAddrComBox As System.Windows.Forms.ComboBox
    Friend WithEvents PasteBut As System.Windows.Forms.Button
    Friend WithEvents AutoCpyChbox As System.Windows.Forms.CheckBox
    Friend WithEvents AlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents CpyBut As System.Windows.Forms.Button
    Friend WithEvents AbtBut As System.Windows.Forms.Button
    Friend WithEvents BelowExpandbut As System.Windows.Forms.Button
    Friend WithEvents ClearNoteBut As System.Windows.Forms.Button
    Friend WithEvents PasteNoteBut As System.Windows.Forms.Button
    Friend WithEvents RightExpandBut As System.Windows.Forms.Button
    Friend WithEvents ToHexBut As System.Windows.Forms.Button
    Friend WithEvents ToDecBut As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ResTXTToHEX As System.Windows.Forms.TextBox
    Friend WithEvents ValTXTToHEX As System.Windows.Forms.TextBox
    Friend WithEvents ResultToHexLbl As System.Windows.Forms.Label
    Friend WithEvents ValueLbl As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Conbut As System.Windows.Forms.Button
    Friend WithEvents ValTXTCon As System.Windows.Forms.TextBox
    Friend WithEvents ValLblCon As System.Windows.Forms.Label
    Friend WithEvents ResLblCon As System.Windows.Forms.Label
    Friend WithEvents ResTXTCon As System.Windows.Forms.TextBox
    Friend WithEvents NotepadLbl As System.Windows.Forms.Label
    Friend WithEvents NotePadTXT As System.Windows.Forms.TextBox
    Friend WithEvents PasteToHEX As System.Windows.Forms.Button
    Friend WithEvents PasteCon As System.Windows.Forms.Button
    Friend WithEvents CpyCon As System.Windows.Forms.Button
    Friend WithEvents CpyToHEX As System.Windows.Forms.Button
    Friend WithEvents StrTXT As System.Windows.Forms.TextBox
    Friend WithEvents StrToHEXbut As System.Windows.Forms.Button
    Friend WithEvents HEXTXT As System.Windows.Forms.TextBox
    Friend WithEvents HEXToStrBut As System.Windows.Forms.Button
    Friend WithEvents PasteStrToHEX As System.Windows.Forms.Button
    Friend WithEvents CpyStrToHEX As System.Windows.Forms.Button
    Friend WithEvents PasteHEXToStr As System.Windows.Forms.Button
    Friend WithEvents CpyHEXToStr As System.Windows.Forms.Button
    Friend WithEvents DelChckBox As System.Windows.Forms.CheckBox

End Class
