''' <summary>
''' Shows and partly edits a language file's header, character blocks and label length/position
''' tables, all handed in by the caller through the properties before the form is shown. On Load the
''' header fields fill labels and text boxes, each block becomes a row tagged with its own
''' ArrayList, and the two label lists are paired by index into a second list. Picking a block row
''' reads that tag to fill the character list. Renaming the language writes into the held header,
''' which the caller can read back through LngHeader whichever button closed the dialog; OK and
''' Cancel only set DialogResult.
''' </summary>
Public Class SpecialDlg

    Public Property LngHeader() As LngEditForm.clHeader
        Get
            Return lngHeader_
        End Get
        Set(ByVal value As LngEditForm.clHeader)
            lngHeader_ = value
        End Set
    End Property
    Public Property CharBlocks() As ArrayList()
        Get
            Return bloks
        End Get
        Set(ByVal value As ArrayList())
            bloks = value
        End Set
    End Property
    Public Property BlocksCount() As Integer
        Get
            Return nChBlockCount_
        End Get
        Set(ByVal value As Integer)
            nChBlockCount_ = value
        End Set
    End Property
    Public Property LabelLNG() As ArrayList
        Get
            Return saLen
        End Get
        Set(ByVal value As ArrayList)
            saLen = value
        End Set
    End Property
    Public Property LabelPos() As ArrayList
        Get
            Return saBitPos
        End Get
        Set(ByVal value As ArrayList)
            saBitPos = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private lngHeader_ As LngEditForm.clHeader = Nothing
    ''' <summary>
    ''' Eighteen empty slots by default; Load reads only the first BlocksCount entries of whatever
    ''' array is assigned, so BlocksCount must not exceed its length.
    ''' </summary>
    Private bloks(17) As ArrayList
    Private nChBlockCount_ As Integer = 0
    Private saLen As ArrayList = Nothing
    Private saBitPos As ArrayList = Nothing

    Private Sub SpecialDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not IsNothing(lngHeader_) Then
            lbUnk.Text = ByteArrayToString(lngHeader_.header)
            lbUnk2.Text = IntToHex(lngHeader_.unkInt)
            tbLngName.Text = lngHeader_.sLanguage
            tbVisLab.Text = CStr(lngHeader_.numVisibleLabels)
            lbLngEdition.Text = lngHeader_.TextPkgVers
        End If
        If Not IsNothing(CharBlocks) Then
            lvCharsBlock.BeginUpdate()
            ' Each row is tagged with its block's ArrayList for the selection handler; the second
            ' column shows one less than the entry count, so a 5-entry block shows 4.
            For i As Integer = 0 To BlocksCount - 1
                ' DoEvents lets the form repaint and take clicks during long fills, which is why
                ' the selection handler re-checks its selection on each pass.
                Application.DoEvents()
                Dim sa As ArrayList = CharBlocks(i)
                Dim lvItem As ListViewItem = lvCharsBlock.Items.Add(i)
                lvItem.Tag = sa
                lvItem.SubItems.Add(sa.Count - 1)
            Next
            lvCharsBlock.EndUpdate()
        End If
        If Not IsNothing(LabelLNG) AndAlso Not IsNothing(LabelPos) Then
            lvLabLenPos.BeginUpdate()
            ' Rows pair the two lists by index, so LabelPos needs at least as many items as
            ' LabelLNG.
            For i As Integer = 0 To LabelLNG.Count - 1
                Application.DoEvents()
                Dim lvItem As ListViewItem = lvLabLenPos.Items.Add(i)
                lvItem.SubItems.Add(LabelLNG.Item(i))
                lvItem.SubItems.Add(LabelPos.Item(i))
            Next
            lvLabLenPos.EndUpdate()
        End If
    End Sub

    Private Sub lvCharsBlock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCharsBlock.SelectedIndexChanged
        If lvCharsBlock.Items.Count > 0 Then
            Try
                ' Any exception, such as reading SelectedItems(0) right after the selection is
                ' cleared, is swallowed below and ends the fill quietly.
                Dim saData As ArrayList = CType(lvCharsBlock.SelectedItems(0).Tag, ArrayList)
                lvChars.Items.Clear()
                For i As Integer = 0 To saData.Count - 1
                    Application.DoEvents()
                    ' Another block chosen during DoEvents has listed itself, so this one stops.
                    If lvCharsBlock.SelectedItems.Count = 0 OrElse lvCharsBlock.SelectedItems(0).Tag IsNot saData Then Exit For
                    Dim chi As LngEditForm.ChInfo = CType(saData.Item(i), LngEditForm.ChInfo)
                    Dim lvItem As ListViewItem = lvChars.Items.Add(i)
                    ' Entries flagged bHasSub show only "null" and get no code column.
                    If chi.bHasSub Then
                        lvItem.SubItems.Add("null")
                    Else
                        lvItem.SubItems.Add(chi.ch)
                        lvItem.SubItems.Add(chi.code)
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub tbLngName_TextChanged(sender As Object, e As EventArgs) Handles tbLngName.TextChanged
        ' Clearing the box keeps the last non-empty name in the header; this handler also runs
        ' when Load fills the box.
        If tbLngName.Text.Length > 0 Then
            lngHeader_.sLanguage = tbLngName.Text
        End If
    End Sub
    ''' <summary>
    ''' Each byte becomes two hex digits and a space; with nCountPerRow &gt; 0 a line break follows
    ''' every nCountPerRow-th byte, and with bAddLineCount each row opens with its number. For
    ''' example, {&amp;HA, &amp;HFF, 7} with 2 per row and numbering gives "1) 0A FF" and "2) 07" on
    ''' two lines.
    ''' </summary>
    Private Function ByteArrayToString(ByVal ba() As Byte, Optional ByVal nCountPerRow As Integer = -1, _
                        Optional ByVal bTrimIfBig As Boolean = False, Optional ByVal bAddLineCount As Boolean = False) As String
        Dim str As String = ""
        Dim c As Integer = 0
        Dim n As Integer = 0 'row number
        For i As Integer = 0 To ba.Length - 1
            Dim s As String = Hex(ba(i))
            If s.Length = 1 Then s = "0" & s
            s &= " "
            c += 1
            If nCountPerRow > 0 Then
                If c = nCountPerRow Then
                    s &= vbCrLf
                    c = 0
                End If
                If bAddLineCount AndAlso c = 1 Then
                    n += 1
                    s = n & ") " & s
                End If
            End If
            str &= s
            ' Truncation waits for a row end, so it needs nCountPerRow > 0; past byte index 200
            ' the string stops after the current row.
            If bTrimIfBig AndAlso i > 200 AndAlso c = 0 Then
                str &= " ... (very big)"
                Exit For
            End If
        Next
        str = str.Trim.ToUpper
        Return str
    End Function
    Private Function IntToHex(ByVal int As Integer) As String
        ' GetBytes follows the machine's byte order, so on little-endian systems 1 shows as "01 00
        ' 00 00".
        Dim ba() As Byte = BitConverter.GetBytes(int)
        Return ByteArrayToString(ba)
    End Function
    Private Function Int16ToHex(ByVal int As Int16) As String
        Dim ba() As Byte = BitConverter.GetBytes(int)
        Return ByteArrayToString(ba)
    End Function
    Private Function GetIntFromBytes(ByVal ba() As Byte) As Integer
        ' ReDim Preserve yields exactly four bytes: shorter input is zero-padded, longer input is
        ' cut, and only the local reference changes, not the caller's array.
        If ba.Length <> 4 Then ReDim Preserve ba(3)
        Return BitConverter.ToInt32(ba, 0)
    End Function
End Class
