<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBaseAddress = New System.Windows.Forms.TextBox()
        Me.txtHexEditorOffset = New System.Windows.Forms.TextBox()
        Me.txtFullOffset = New System.Windows.Forms.TextBox()
        Me.txtFullOffsetBS = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Base address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Patch / Hex editor offset"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Full offset"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Entrypoint (byteswapped)"
        '
        'txtBaseAddress
        '
        Me.txtBaseAddress.Location = New System.Drawing.Point(12, 25)
        Me.txtBaseAddress.MaxLength = 8
        Me.txtBaseAddress.Name = "txtBaseAddress"
        Me.txtBaseAddress.Size = New System.Drawing.Size(140, 20)
        Me.txtBaseAddress.TabIndex = 4
        Me.txtBaseAddress.Text = "44140000"
        '
        'txtHexEditorOffset
        '
        Me.txtHexEditorOffset.Location = New System.Drawing.Point(12, 64)
        Me.txtHexEditorOffset.MaxLength = 8
        Me.txtHexEditorOffset.Name = "txtHexEditorOffset"
        Me.txtHexEditorOffset.Size = New System.Drawing.Size(140, 20)
        Me.txtHexEditorOffset.TabIndex = 5
        '
        'txtFullOffset
        '
        Me.txtFullOffset.Location = New System.Drawing.Point(12, 103)
        Me.txtFullOffset.MaxLength = 8
        Me.txtFullOffset.Name = "txtFullOffset"
        Me.txtFullOffset.Size = New System.Drawing.Size(140, 20)
        Me.txtFullOffset.TabIndex = 6
        '
        'txtFullOffsetBS
        '
        Me.txtFullOffsetBS.Location = New System.Drawing.Point(12, 142)
        Me.txtFullOffsetBS.MaxLength = 8
        Me.txtFullOffsetBS.Name = "txtFullOffsetBS"
        Me.txtFullOffsetBS.Size = New System.Drawing.Size(140, 20)
        Me.txtFullOffsetBS.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(115, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "(c) pridaria"
        '
        'lblDebug
        '
        Me.lblDebug.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebug.Location = New System.Drawing.Point(12, 168)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(140, 37)
        Me.lblDebug.TabIndex = 13
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(164, 214)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFullOffsetBS)
        Me.Controls.Add(Me.txtFullOffset)
        Me.Controls.Add(Me.txtHexEditorOffset)
        Me.Controls.Add(Me.txtBaseAddress)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Entrypoint Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBaseAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtHexEditorOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtFullOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtFullOffsetBS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDebug As System.Windows.Forms.Label

End Class
