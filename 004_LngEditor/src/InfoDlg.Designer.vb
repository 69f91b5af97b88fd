<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoDlg))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.l1 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.l3 = New System.Windows.Forms.Label()
        Me.l4 = New System.Windows.Forms.Label()
        Me.l5 = New System.Windows.Forms.Label()
        Me.l6 = New System.Windows.Forms.Label()
        Me.l7 = New System.Windows.Forms.Label()
        Me.l8 = New System.Windows.Forms.Label()
        Me.l9 = New System.Windows.Forms.Label()
        Me.l10 = New System.Windows.Forms.Label()
        Me.l11 = New System.Windows.Forms.Label()
        Me.l12 = New System.Windows.Forms.Label()
        Me.l13 = New System.Windows.Forms.Label()
        Me.l14 = New System.Windows.Forms.Label()
        Me.l15 = New System.Windows.Forms.Label()
        Me.l16 = New System.Windows.Forms.Label()
        Me.l17 = New System.Windows.Forms.Label()
        Me.l18 = New System.Windows.Forms.Label()
        Me.l19 = New System.Windows.Forms.Label()
        Me.l20 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(69, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "创建者: SampleDev"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Version: 0.0.1.2"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(81, 49)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(110, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "sebbs.it168.com"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(111, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "小林汉化于09-01-13   "
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Location = New System.Drawing.Point(12, 132)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(43, 13)
        Me.l1.TabIndex = 6
        Me.l1.Text = "neo_fox"
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.l2.Location = New System.Drawing.Point(69, 145)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(36, 13)
        Me.l2.TabIndex = 7
        Me.l2.Text = "Quartz"
        '
        'l3
        '
        Me.l3.AutoSize = True
        Me.l3.Location = New System.Drawing.Point(12, 106)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(25, 13)
        Me.l3.TabIndex = 8
        Me.l3.Text = "owl"
        '
        'l4
        '
        Me.l4.AutoSize = True
        Me.l4.Location = New System.Drawing.Point(12, 119)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(47, 13)
        Me.l4.TabIndex = 9
        Me.l4.Text = "Pixelon"
        '
        'l5
        '
        Me.l5.AutoSize = True
        Me.l5.Location = New System.Drawing.Point(68, 105)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(42, 13)
        Me.l5.TabIndex = 10
        Me.l5.Text = "Ёжик"
        '
        'l6
        '
        Me.l6.AutoSize = True
        Me.l6.Location = New System.Drawing.Point(12, 92)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(38, 13)
        Me.l6.TabIndex = 11
        Me.l6.Text = "ravex"
        '
        'l7
        '
        Me.l7.AutoSize = True
        Me.l7.Location = New System.Drawing.Point(142, 145)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(46, 13)
        Me.l7.TabIndex = 12
        Me.l7.Text = "Lynx77"
        '
        'l8
        '
        Me.l8.AutoSize = True
        Me.l8.Location = New System.Drawing.Point(69, 119)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(57, 13)
        Me.l8.TabIndex = 13
        Me.l8.Text = "FrostByte"
        '
        'l9
        '
        Me.l9.AutoSize = True
        Me.l9.Location = New System.Drawing.Point(142, 119)
        Me.l9.Name = "l9"
        Me.l9.Size = New System.Drawing.Size(51, 13)
        Me.l9.TabIndex = 14
        Me.l9.Text = "VOLTage--"
        '
        'l10
        '
        Me.l10.AutoSize = True
        Me.l10.Location = New System.Drawing.Point(142, 92)
        Me.l10.Name = "l10"
        Me.l10.Size = New System.Drawing.Size(33, 13)
        Me.l10.TabIndex = 15
        Me.l10.Text = "zeRo"
        '
        'l11
        '
        Me.l11.AutoSize = True
        Me.l11.Location = New System.Drawing.Point(12, 145)
        Me.l11.Name = "l11"
        Me.l11.Size = New System.Drawing.Size(47, 13)
        Me.l11.TabIndex = 16
        Me.l11.Text = "AceQZ"
        '
        'l12
        '
        Me.l12.AutoSize = True
        Me.l12.Location = New System.Drawing.Point(68, 92)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(68, 13)
        Me.l12.TabIndex = 17
        Me.l12.Text = "RadarW800"
        '
        'l13
        '
        Me.l13.AutoSize = True
        Me.l13.Location = New System.Drawing.Point(142, 132)
        Me.l13.Name = "l13"
        Me.l13.Size = New System.Drawing.Size(25, 13)
        Me.l13.TabIndex = 18
        Me.l13.Text = "Nemo"
        '
        'l14
        '
        Me.l14.AutoSize = True
        Me.l14.Location = New System.Drawing.Point(204, 145)
        Me.l14.Name = "l14"
        Me.l14.Size = New System.Drawing.Size(45, 13)
        Me.l14.TabIndex = 19
        Me.l14.Text = "m4ntis"
        '
        'l15
        '
        Me.l15.AutoSize = True
        Me.l15.Location = New System.Drawing.Point(204, 132)
        Me.l15.Name = "l15"
        Me.l15.Size = New System.Drawing.Size(58, 13)
        Me.l15.TabIndex = 20
        Me.l15.Text = "Tavernick"
        '
        'l16
        '
        Me.l16.AutoSize = True
        Me.l16.Location = New System.Drawing.Point(204, 92)
        Me.l16.Name = "l16"
        Me.l16.Size = New System.Drawing.Size(55, 13)
        Me.l16.TabIndex = 21
        Me.l16.Text = "Olek-RTS"
        '
        'l17
        '
        Me.l17.AutoSize = True
        Me.l17.Location = New System.Drawing.Point(204, 119)
        Me.l17.Name = "l17"
        Me.l17.Size = New System.Drawing.Size(32, 13)
        Me.l17.TabIndex = 22
        Me.l17.Text = "Brann"
        '
        'l18
        '
        Me.l18.AutoSize = True
        Me.l18.Location = New System.Drawing.Point(142, 106)
        Me.l18.Name = "l18"
        Me.l18.Size = New System.Drawing.Size(46, 13)
        Me.l18.TabIndex = 23
        Me.l18.Text = "Pavel_z"
        '
        'l19
        '
        Me.l19.AutoSize = True
        Me.l19.Location = New System.Drawing.Point(204, 106)
        Me.l19.Name = "l19"
        Me.l19.Size = New System.Drawing.Size(34, 13)
        Me.l19.TabIndex = 24
        Me.l19.Text = "_KaT_"
        '
        'l20
        '
        Me.l20.AutoSize = True
        Me.l20.Location = New System.Drawing.Point(68, 132)
        Me.l20.Name = "l20"
        Me.l20.Size = New System.Drawing.Size(51, 13)
        Me.l20.TabIndex = 25
        Me.l20.Text = "MegaBeam"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Image = My.Resources.Resources.ok
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(104, 181)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK    "
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "the_prism"
        '
        'InfoDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(271, 212)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.l20)
        Me.Controls.Add(Me.l19)
        Me.Controls.Add(Me.l18)
        Me.Controls.Add(Me.l17)
        Me.Controls.Add(Me.l16)
        Me.Controls.Add(Me.l15)
        Me.Controls.Add(Me.l14)
        Me.Controls.Add(Me.l13)
        Me.Controls.Add(Me.l12)
        Me.Controls.Add(Me.l11)
        Me.Controls.Add(Me.l10)
        Me.Controls.Add(Me.l9)
        Me.Controls.Add(Me.l8)
        Me.Controls.Add(Me.l7)
        Me.Controls.Add(Me.l6)
        Me.Controls.Add(Me.l5)
        Me.Controls.Add(Me.l4)
        Me.Controls.Add(Me.l3)
        Me.Controls.Add(Me.l2)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InfoDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "语言包编辑器_小林汉化"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents l2 As System.Windows.Forms.Label
    Friend WithEvents l3 As System.Windows.Forms.Label
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents l5 As System.Windows.Forms.Label
    Friend WithEvents l6 As System.Windows.Forms.Label
    Friend WithEvents l7 As System.Windows.Forms.Label
    Friend WithEvents l8 As System.Windows.Forms.Label
    Friend WithEvents l9 As System.Windows.Forms.Label
    Friend WithEvents l10 As System.Windows.Forms.Label
    Friend WithEvents l11 As System.Windows.Forms.Label
    Friend WithEvents l12 As System.Windows.Forms.Label
    Friend WithEvents l13 As System.Windows.Forms.Label
    Friend WithEvents l14 As System.Windows.Forms.Label
    Friend WithEvents l15 As System.Windows.Forms.Label
    Friend WithEvents l16 As System.Windows.Forms.Label
    Friend WithEvents l17 As System.Windows.Forms.Label
    Friend WithEvents l18 As System.Windows.Forms.Label
    Friend WithEvents l19 As System.Windows.Forms.Label
    Friend WithEvents l20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
