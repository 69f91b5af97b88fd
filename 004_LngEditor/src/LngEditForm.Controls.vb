Partial Class LngEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control here is declared WithEvents, so any method of this class whose Handles clause
    ''' names one is bound to that control's events when the field is assigned. Replacing the
    ''' field's object, or setting it to Nothing, moves or drops those handlers.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' lvLabels is Private, unlike the Friend controls around it, so only code inside this class
    ''' can reach it, not other code in the assembly.
    ''' </summary>
    Private WithEvents lvLabels As System.Windows.Forms.ListView
    Friend WithEvents chL As System.Windows.Forms.ColumnHeader
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' lvFind is Private for the same reason as lvLabels.
    ''' </summary>
    Private WithEvents lvFind As System.Windows.Forms.ListView
    Friend WithEvents chN As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExtendedInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tbLab As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Two separate ToolTip components are held, so each can keep its own delays and display
    ''' settings apart from the other.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnLNGo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbLineNum As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnSubstFind As System.Windows.Forms.Button
    Friend WithEvents tbSubstr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbErr As System.Windows.Forms.Label
    Friend WithEvents lbStrLen As System.Windows.Forms.Label
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException if its Value is set outside Minimum to
    ''' Maximum, so any value written here must be kept in that range.
    ''' </summary>
    Friend WithEvents pbChars As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSet As System.Windows.Forms.Button
    ''' <summary>
    ''' An ImageList only shows in a ListView once it is assigned to that view's image list
    ''' property. Items then pick an image by index or key, and an index past the list's end shows
    ''' no image.
    ''' </summary>
    Friend WithEvents imLabelsView As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents rtReplaceWith As System.Windows.Forms.RichTextBox
    Friend WithEvents rtReplaceWhat As System.Windows.Forms.RichTextBox
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDes As System.Windows.Forms.ColumnHeader
    Friend WithEvents DescriptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears on right-click only for controls whose ContextMenuStrip property
    ''' points to it.
    ''' </summary>
    Friend WithEvents cmsLvLabels As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DescriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The separators draw divider lines between menu groups and are never meant to be clicked.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbShowToolTip As System.Windows.Forms.CheckBox

End Class
