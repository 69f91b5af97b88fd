' Declares the data holders for the binary language files, two ListView sorters, and the handlers
' for the label list, id display, saved settings and menus. The label list lvLabels and the string
' list SarrText are kept parallel by index, and the delete, move and test-prefix handlers change
' both together. Before using an index, each of these handlers resets lvLabels to ascending
' numeric Tag order, so rows line up with SarrText again after any column sort. The menu handlers
' read LNG.DAT and LNG.LST into the types below and hand them to separate viewer forms.
Imports System.Runtime.InteropServices

Partial Public Class LngEditForm
    Inherits System.Windows.Forms.Form

#Region "TYPES"

    ''' <summary>
    ''' Holds one character with a code string and integer w; a new instance starts with bHasSub
    ''' True and ch set to U+0000.
    ''' </summary>
    Public Class ChInfo
        Public bHasSub As Boolean = True
        Public ch As Char = ChrW(0)
        Public code As String = ""
        Public w As Integer
    End Class

    ''' <summary>
    ''' One 28-byte LNG.DAT record as read by OpenLngDat: ten UTF-16 chars, then two Int32 values.
    ''' The 11-element array declared here is replaced by the 10-char array that ReadChars returns.
    ''' </summary>
    Public Class darRow
        Public ch(10) As Char
        Public int1 As Integer
        Public int2 As Integer
    End Class

    ''' <summary>
    ''' Parsed LNG.LST header filled by OpenLngLst: the first byte, the 10 version bytes both raw
    ''' and as a string, the two counts, and the lists of language and T9 bytes.
    ''' </summary>
    Public Class LngLst
        Public bt1 As Byte
        Public TextPackVersion As Byte()
        Public strTPV As String
        Public nCountLanguages As Byte
        Public nCountT9 As Byte
        Public arLng As ArrayList
        Public arT9 As ArrayList
    End Class

    ''' <summary>
    ''' Header values for the label file; in this code only numVisibleLabels is changed, lowered by
    ''' one for each deleted label.
    ''' </summary>
    Public Structure clHeader
        Public header As Byte()
        Public numVisibleLabels As Short
        Public nOfsTextPackVersion As Integer
        Public nLangName As Integer
        Public nBlockSpec As Integer
        Public nBlockPos1 As Integer
        Public nBlockPos2 As Integer
        Public nBlockPos3 As Integer
        Public nEndFilePos As Integer
        Public unkInt As Integer
        Public TextPackVersion As Byte()
        Public TextPkgVers As String
        Public sLanguage As String
    End Structure

#End Region

#Region "SORTERS"

    ''' <summary>
    ''' Sorts items by their Tag read as an integer, so tags 2 and 10 give 2.CompareTo(10) = -1 and
    ''' 2 comes first, unlike a text sort. The column index is stored but not used. A Tag that fails
    ''' to parse lands in the Catch, and the function then returns 0, so such items compare equal.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Dim bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Try
                Dim intX As Integer = Integer.Parse(DirectCast(x, ListViewItem).Tag)
                Dim intY As Integer = Integer.Parse(DirectCast(y, ListViewItem).Tag)

                If bSortOrder = False Then
                    Return intX.CompareTo(intY)
                End If
                Return intY.CompareTo(intX)

            Catch ex As Exception
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Sorts by the text of subitem col with String.Compare; descending order swaps the two
    ''' arguments. A missing subitem throws, the Catch swallows it and the function returns 0.
    ''' </summary>
    Public Class ListViewItemComparerStr
        Implements IComparer

        Private col As Integer
        Dim bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Try
                If bSortOrder = False Then
                    Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
                End If
                Return [String].Compare(DirectCast(y, ListViewItem).SubItems(col).Text, DirectCast(x, ListViewItem).SubItems(col).Text)

            Catch ex As Exception
            End Try
        End Function

    End Class

#End Region


#Region "Buttons"

    ''' <summary>
    ''' Resets to ascending Tag order so the selected row index matches its place in SarrText, then
    ''' removes the label from both lists and renumbers the rows that follow.
    ''' </summary>
    Private Sub btnDeleteLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLabel.Click
        bSort_Col1 = False
        Me.lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
        Try
            Me.lvLabels.SelectedItems(0).EnsureVisible()
        Catch ex As Exception
        End Try
        ' A click on the list's empty part leaves no label selected.
        If Me.lvLabels.SelectedIndices.Count = 0 Then Exit Sub
        Dim index As Integer = Me.lvLabels.SelectedIndices(0)

        'If the selected line is in desription 
        '(with index where its assigned to some line) 
        Dim bAsk As Boolean = True
        ' Labels showing image 1 are deleted without the confirmation prompt.
        If Me.lvLabels.Items(index).ImageIndex = 1 Then bAsk = False

        If bAsk Then
            If MsgBox("DO YOU REALY WHANT DELETE THIS LABEL ???" & vbCrLf & vbCrLf & _
                      "After deleting if you use description - descriptions positions may be not valid" & _
                      vbCrLf & "And will be Reordered Labels Indexes!", _
                      MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, _
                      "语言包编辑器_zenlalia") = MsgBoxResult.No Then Exit Sub
        End If

        Me.lvLabels.Items.RemoveAt(index)
        Me.SarrText.RemoveAt(index)

        Me.clh.numVisibleLabels -= 1
        ' Keeps ids contiguous and 1-based. Example: deleting index 3 of 6 rows leaves 5, and rows
        ' 3 and 4 get Tags 4 and 5, shown as decimal or hex as chbInHex says.
        For i As Integer = index To Me.lvLabels.Items.Count - 1
            ' The integer is converted implicitly to its decimal text.
            Dim s As String = i + 1
            If Me.chbInHex.Checked Then
                s = (i + 1).ToString("X")
            End If
            Me.lvLabels.Items(i).SubItems(0).Text = s
            Me.lvLabels.Items(i).Tag = i + 1
        Next

        ' After a removal there may be no focused item; the Try absorbs that case.
        Try
            Me.lvLabels.FocusedItem.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves a label's text one row up by swapping the strings in SarrText and in column 1; Tags
    ''' and ids stay with their rows, so only the text moves.
    ''' </summary>
    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click
        bSort_Col1 = False
        Me.lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
        Try
            Me.lvLabels.SelectedItems(0).EnsureVisible()
        Catch ex As Exception
        End Try

        ' A click on the list's empty part leaves no label selected.
        If Me.lvLabels.SelectedIndices.Count = 0 Then Exit Sub
        Dim current As Integer = Me.lvLabels.SelectedIndices(0)
        Dim lviCurrent As ListViewItem = Me.lvLabels.Items(current)

        Dim nextIndex As Integer = current - 1
        ' The top row has nowhere to move, so nothing changes.
        If nextIndex < 0 Then Exit Sub
        Dim lviNext As ListViewItem = Me.lvLabels.Items(nextIndex)

        Dim s1 As String = Me.SarrText.Item(current)
        Dim s2 As String = Me.SarrText.Item(nextIndex)

        Me.SarrText.Item(current) = s2
        Me.SarrText.Item(nextIndex) = s1

        lviCurrent.SubItems(1).Text = s2
        lviNext.SubItems(1).Text = s1

        ' The selection follows the moved text to its new row.
        lviNext.Selected = True
        lviNext.Focused = True
        lviNext.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Mirror of btnUP_Click: swaps the text with the row below, and the last row leaves everything
    ''' unchanged.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        bSort_Col1 = False

        Me.lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
        Try
            Me.lvLabels.SelectedItems(0).EnsureVisible()
        Catch ex As Exception
        End Try

        ' A click on the list's empty part leaves no label selected.
        If Me.lvLabels.SelectedIndices.Count = 0 Then Exit Sub
        Dim current As Integer = Me.lvLabels.SelectedIndices(0)
        Dim lviCurrent As ListViewItem = Me.lvLabels.Items(current)

        Dim nextIndex As Integer = current + 1
        If nextIndex >= Me.lvLabels.Items.Count Then Exit Sub
        Dim lviNext As ListViewItem = Me.lvLabels.Items(nextIndex)

        Dim s1 As String = Me.SarrText.Item(current)
        Dim s2 As String = Me.SarrText.Item(nextIndex)

        Me.SarrText.Item(current) = s2
        Me.SarrText.Item(nextIndex) = s1

        lviCurrent.SubItems(1).Text = s2
        lviNext.SubItems(1).Text = s1

        lviNext.Selected = True
        lviNext.Focused = True
        lviNext.EnsureVisible()
    End Sub

#End Region

#Region "IdInHex"

    ''' <summary>
    ''' Rebuilds the id column of lvLabels and lvFind from each Tag, either as decimal or as
    ''' uppercase hex (Tag 26 shows as "1A"). Because the Tag is never changed here, switching back
    ''' and forth loses nothing.
    ''' </summary>
    Private Sub IdInHex(ByVal bH As Boolean)
        For Each lvi As ListViewItem In Me.lvLabels.Items
            If bH = False Then
                lvi.SubItems(0).Text = lvi.Tag
            Else
                lvi.SubItems(0).Text = CInt(lvi.Tag).ToString("X")
            End If
        Next

        For Each lvi As ListViewItem In Me.lvFind.Items
            If bH = False Then
                lvi.SubItems(0).Text = lvi.Tag
            Else
                lvi.SubItems(0).Text = CInt(lvi.Tag).ToString("X")
            End If
        Next

    End Sub

    Private Sub chbInHex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbInHex.CheckedChanged
        IdInHex(Me.chbInHex.Checked)
    End Sub

    Private Sub lvFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFind.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' After confirmation, puts each label's shown id in brackets before its text, from row 2 on,
    ''' so id 5 gives "[5] text" in decimal mode and "[1A] ..." for id 26 in hex mode. Rows 0 and 1
    ''' are left as they are.
    ''' </summary>
    Private Sub btnInvest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvest.Click

        If MsgBox("这个动作只是测试检查字串的", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            bSort_Col1 = False
            Me.lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
            Try
                Me.lvLabels.SelectedItems(0).EnsureVisible()
            Catch ex As Exception
            End Try

            For i As Integer = 2 To Me.lvLabels.Items.Count - 1
                Me.lvLabels.Items(i).SubItems(1).Text = "[" & Me.lvLabels.Items(i).SubItems(0).Text & "] " & Me.lvLabels.Items(i).SubItems(1).Text
                If Me.lvLabels.Items(i).Selected Then
                    Me.tbLab.Text = Me.lvLabels.Items(i).SubItems(1).Text
                End If
                ' The prefixed text is written back to SarrText too, keeping both lists equal.
                Me.SarrText(i) = Me.lvLabels.Items(i).SubItems(1).Text

                Me.lvLabels.Items(i).ImageIndex = 0
            Next i

            ' Disabling the button stops a second prefix from being added in this session.
            Me.btnInvest.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Enter runs the same go-to-line action as its button.
    ''' </summary>
    Private Sub tbLineNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLineNum.KeyDown
        If e.KeyCode = Keys.Enter Then btnLNGoclc()
    End Sub

    ''' <summary>
    ''' Enter runs the same substring search as its button.
    ''' </summary>
    Private Sub tbSubstr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSubstr.KeyDown
        If e.KeyCode = Keys.Enter Then btnSubstFindclc()
    End Sub

#End Region

    ''Code For Registry
#Region "Code For Registry"
    ''' <summary>
    ''' CreateSubKey opens the key under HKEY_CURRENT_USER or creates it if it is missing. SetValue
    ''' stores each Boolean as its text, "True" or "False", which CBool reads back in
    ''' LoadSettingsFromRegistry.
    ''' </summary>
    Private Sub SaveSettingsToRegistry()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = _
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey( _
            "语言包编辑器_zenlalia")

        If Not IsNothing(regKey) Then
            regKey.SetValue("cbSubstMCChecked", cbSubstMC.Checked)
            regKey.SetValue("cbReplMCChecked", cbReplMC.Checked)
            regKey.SetValue("chAutoChecked", chAuto.Checked)
            regKey.SetValue("chNotControl", chNotControl.Checked)
            regKey.SetValue("cbShowToolTipChecked", cbShowToolTip.Checked)
            regKey.SetValue("chbInHexChecked", chbInHex.Checked)
            regKey.Close()
        End If
    End Sub

    ''' <summary>
    ''' If the key is missing nothing is changed; a missing value comes back as Nothing and CBool
    ''' makes it False. Setting chbInHex.Checked to a new value raises CheckedChanged, which redraws
    ''' the ids through IdInHex.
    ''' </summary>
    Private Sub LoadSettingsFromRegistry()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = _
            Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
            "语言包编辑器_zenlalia", True)

        If Not IsNothing(regKey) Then
            cbSubstMC.Checked = CBool(regKey.GetValue("cbSubstMCChecked"))
            cbReplMC.Checked = CBool(regKey.GetValue("cbReplMCChecked"))
            chAuto.Checked = CBool(regKey.GetValue("chAutoChecked"))
            chNotControl.Checked = CBool(regKey.GetValue("chNotControl"))
            cbShowToolTip.Checked = CBool(regKey.GetValue("cbShowToolTipChecked"))
            chbInHex.Checked = CBool(regKey.GetValue("chbInHexChecked"))
            regKey.Close()
        End If
    End Sub

#End Region

#Region "Menu1_Click"
    ''' <summary>
    ''' The filter names the file exactly, so the dialog lists only files called LNG.DAT.
    ''' </summary>
    Private Sub OpenLNGDATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLNGDATToolStripMenuItem.Click
        Me.OpenFileDialog1.FileName = "LNG.DAT"
        Me.OpenFileDialog1.Filter = "LNG.DAT|LNG.DAT"
        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OpenLngDat(Me.OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub OpenLNGLSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLNGLSTToolStripMenuItem.Click
        Me.OpenFileDialog1.FileName = "LNG.LST"
        Me.OpenFileDialog1.Filter = "LNG.LST|LNG.LST"
        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OpenLngLst(Me.OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads LNG.DAT as a flat run of fixed records and shows them in a new LngDatForm. If the file
    ''' cannot be opened, a message is shown and nothing else happens.
    ''' </summary>
    Private Sub OpenLngDat(ByVal sPathToFile As String)
        Dim fi As New IO.FileInfo(sPathToFile)

        Dim nFileLenght As Integer = fi.Length
        Dim fs As IO.FileStream
        Try
            fs = fi.OpenRead
        Catch ex As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Dim arDat As New ArrayList
        Dim br As New IO.BinaryReader(fs, System.Text.Encoding.Unicode)
        ' Each record is 28 bytes long: 20 bytes for ten UTF-16 chars and 8 bytes for two Int32
        ' values. Bytes after the last whole record are not read.
        While fs.Position + 28 <= fi.Length
            ' Example: a 60-byte file gives two records (bytes 0 to 55), and its last 4 bytes are
            ' skipped.
            Dim drow As New darRow
            drow.ch = br.ReadChars(10)
            drow.int1 = br.ReadInt32
            drow.int2 = br.ReadInt32
            arDat.Add(drow)
        End While
        br.Close()
        fs.Close()

        Dim f As New LngDatForm
        f.Text = "LNG.DAT : " & sPathToFile
        f.arDat = arDat
        f.Show()
    End Sub

    ''' <summary>
    ''' Reads the fixed LNG.LST layout. Byte 0 is bt1, bytes 1 to 10 are the version, byte 11 is the
    ''' language count, byte 12 is the T9 count, and the language bytes start at 13. The T9 bytes
    ''' are read from offset 63 whatever the language count is.
    ''' </summary>
    Private Sub OpenLngLst(ByVal sPathToFile As String)
        Dim fi As New IO.FileInfo(sPathToFile)
        Dim nFileLenght As Integer = fi.Length
        Dim fs As IO.FileStream
        Try
            fs = fi.OpenRead
        Catch ex As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        Dim br As IO.BinaryReader = New System.IO.BinaryReader(fs, System.Text.Encoding.Unicode)
        Dim lnglst As New LngLst
        Dim bt1 As Byte = br.ReadByte()
        Dim ar() As Byte = br.ReadBytes(10)
        Dim sTPV As String = ""
        ' Each version byte becomes one character with the same code (byte 0x41 gives "A"); no
        ' text encoding is applied.
        For i As Integer = 0 To ar.Length - 1
            sTPV = sTPV & ChrW(ar(i))
        Next


        Dim nCountLanguages As Byte = br.ReadByte()
        Dim nCountT9 As Byte = br.ReadByte()

        Dim arLng As New ArrayList
        ' A count of 0 gives the range 0 To -1, so no bytes are read.
        For i As Integer = 0 To nCountLanguages - 1
            Dim nLng As Byte = br.ReadByte
            arLng.Add(nLng)
        Next
        ' With 3 languages, reading stops after offset 15; the seek then skips the bytes up to 63.
        fs.Seek(63, IO.SeekOrigin.Begin)
        Dim arT9 As New ArrayList
        For i As Integer = 0 To nCountT9 - 1
            Dim nT9 As Byte = br.ReadByte
            arT9.Add(nT9)
        Next

        br.Close()
        fs.Close()

        lnglst.bt1 = bt1
        lnglst.TextPackVersion = ar
        lnglst.strTPV = sTPV
        lnglst.nCountLanguages = nCountLanguages
        lnglst.nCountT9 = nCountT9
        lnglst.arLng = arLng
        lnglst.arT9 = arT9
        ' The path goes to the viewer form together with the parsed data, and the form is shown
        ' non-modally.
        Dim f As New LngLstForm
        f.sPathToFile = sPathToFile
        f.LngLst = lnglst
        f.Text = "LNG.LST : " & sPathToFile
        f.Show()

    End Sub
#End Region

#Region "Menu2_Click"

    ''' <summary>
    ''' Passes the character-block data and the current AddChars string to AddCharForm and waits for
    ''' it to close. If a non-empty string comes back, it replaces AddChars, and every character in
    ''' it is appended to symb.
    ''' </summary>
    Private Sub AddCharsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCharsToolStripMenuItem.Click
        Dim AddCharsFormInstance As AddCharForm  ' 生成窗体的一个新的实例
        AddCharsFormInstance = New AddCharForm
        AddCharsFormInstance.bloks = Me.bloks
        AddCharsFormInstance.nChBlockCount = Me.nChBlockCount
        AddCharsFormInstance.arrCharBlocksLastIndexes = Me.arrCharBlocksLastIndexes
        AddCharsFormInstance.AddChars = Me.AddChars
        AddCharsFormInstance.ShowDialog()

        If Not IsNothing(AddCharsFormInstance.AddChars) AndAlso AddCharsFormInstance.AddChars.Length > 0 Then
            Me.AddChars = AddCharsFormInstance.AddChars
            Dim s As String = Me.AddChars
            For i As Integer = 0 To s.Length - 1
                Me.symb.Add(s.Chars(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opens a new T9Form non-modally each time the item is clicked.
    ''' </summary>
    Private Sub T9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T9ToolStripMenuItem.Click
        Dim t9 As New T9Form

        t9.Show()

    End Sub

#End Region

End Class
