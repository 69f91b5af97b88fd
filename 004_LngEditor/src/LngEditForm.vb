Imports System.IO
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LngEditForm
    Inherits System.Windows.Forms.Form

    ' /AddTextID signature
    Dim sAdd_ As String
    ' Used to decode text. Each char in the file stored with some bit offset
    ' and with some bit length. Array 'saLen' contains bit offsets for each character 
    ' in the file and the array 'bitArr' contains bits
    Dim bitarr As BitArray = Nothing ' This array contains bits of all characters in the lng file
    ' consequtively
    Dim saLen As ArrayList = Nothing ' Length of each char in bits
    ''' <summary>
    ''' bitarr, saLen and this list all start as Nothing, so nothing can be indexed in them until a
    ''' file has been decoded.
    ''' </summary>
    Dim saBitPos As ArrayList = Nothing ' starting position (offset) of each char in bitarr

    ' ================================================================================
    ' This section was added to alter the mapping of characters with arrays
    Dim bloks(17) As ArrayList      ' To store 18 blocks of chars (256 chars in each)
    ''' <summary>
    ''' bloks above has 18 slots, indices 0 to 17, and each stays Nothing until a list is assigned
    ''' to it. This count starts at 0.
    ''' </summary>
    Dim nChBlockCount As Integer = 0
    ''' <summary>
    ''' Unlike the bit lists above, this list is created empty with the form, so it can be added to
    ''' without a Nothing check.
    ''' </summary>
    Dim arrCharBlocksLastIndexes As New ArrayList
    ' end of mods
    ' ================================================================================

    ' Original text of the file
    Dim SarrText As New ArrayList ' This array contains original text of the file
    ' As we modify an individual text, this array is updated (the
    ' modifications change original element in this array)

    Private sFileName As String = Nothing
    Private sFileNameShort As String = Nothing ' without extension
    ' Content of file header
    ''' <summary>
    ''' clHeader is a Structure, so assigning clh copies it and a copy changed elsewhere leaves clh
    ''' as it was. Its strings and byte arrays start as Nothing.
    ''' </summary>
    Private clh As clHeader

    ' Contents of .sym file (Symbolic)(Identifiers for chars corresponding
    ' to each text in the lng file)
    Dim symb As ArrayList

    ' As it doesn't matter, which symbol is used for a given position in .lng file,
    ' Label.Tag has always Reference to the Label
    ' that is (or MUST be) stored on that position

    ' ================================================================================
    ' This section was added to make the Description column (in lvLabel) editable 
    Private bhAdd_ As Boolean = True
    Private lvi_ As ListViewItem = Nothing
    ' end of modifications
    ' ================================================================================

    ' ================================================================================
    ' This section was added to allow to sort columns by clicking on header
    Dim bSort_Col1 As Boolean = False
    Dim bSort_Col2 As Boolean = False
    Dim bSort_Col3 As Boolean = False 'only for descriptions
    ' end of modifications
    ' ================================================================================

    Public Sub New()
        InitializeComponent()
    End Sub

    ' Overriden Dispose method to clear program components
    ' correctly on exit
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, not on the finalizer
            ' path, and the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its window handle and child
            ' controls when disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This container is disposed together with the form, and Dispose checks it for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SaveAllAsChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CompareFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddNewString As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLabel As System.Windows.Forms.Button
    Friend WithEvents btnUP As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chbInHex As System.Windows.Forms.CheckBox
    Friend WithEvents btnInvest As System.Windows.Forms.Button
    Friend WithEvents cbReplMC As System.Windows.Forms.CheckBox
    Friend WithEvents cbSubstMC As System.Windows.Forms.CheckBox
    Friend WithEvents OpenLNGDATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLNGLSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddCharsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chNotControl As System.Windows.Forms.CheckBox
    Friend WithEvents T9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
