' A Windows Forms dialog for browsing and editing hash tables. It reads a binary file of 32-bit
' hash/ID pairs into a list view and derives a four-character code from each hash. It then joins
' the rows to Item entries of IconsHash.xml or LabelsHash.xml, kept in a Hash folder under the
' startup path, matching on the hash's hex text. The loaded XmlDocument is held in lvHash.Tag and
' each row's linked Item in the Tag of its hash column; the known-ID and description boxes write
' through to both, CSV import merges new names into the same document, and Save writes it to the
' path kept in btnSave.Tag. A table has to be loaded first, because editing, import and save all
' work on that shared document.
Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports System.Text.Encoding
Imports System.Globalization
Imports System.Xml

Public Class HashTablesForm
    ''' <summary>
    ''' Chooses the XML table (icon: IconsHash.xml, text: LabelsHash.xml), the window title and
    ''' which of the two CSV import menus is enabled.
    ''' </summary>
    Public Enum enHashType
        icon
        text
    End Enum

    ''' <summary>
    ''' Path of the last file passed to LoadHashFile or LoadXmlFile.
    ''' </summary>
    Dim sFileName As String = Nothing

    ''' <summary>
    ''' Turns the low 24 bits of a hash into four characters, six bits each, most significant group
    ''' first: 0-9 give digits, 10-35 give A-Z, 36 gives "_", 37-62 give a-z and 63 gives "?". For
    ''' example, 0x123456 splits into the groups 4, 35, 17 and 22, which gives "4ZHM". Bits above
    ''' bit 23 never reach the output.
    ''' </summary>
    Private Function hash2str(ByVal nHash As Integer) As String

        Dim bSym As Byte
        Dim outS As String = ""

        Dim nP As Integer 'счетчик позиции в хеше
        For nP = 0 To 3 Step 1
            ' In VB the shift binds tighter than And, so this is (nHash >> 18) And 63: bits 18-23
            ' of the current value, always 0-63, so CByte cannot overflow.
            bSym = CByte(nHash >> 18 And 63)
            ' Moves the next six bits into position 18-23 for the next pass; after four passes
            ' bits 0-5 of the original have been read.
            nHash = nHash << 6

            '
            'Перевод чисел хеша в символы
            '

            If (bSym = 36) Then
                '"_"
                Dim s As Char
                ' Group 36 becomes the ASCII code of "_", taken by converting the UTF-16 bytes of
                ' the character to ASCII.
                s = "_"
                bSym = Encoding.Convert(Unicode, ASCII, Unicode.GetBytes(s))(0)
            Else
                ' Digits: the group is added to the ASCII code of "0" (48), so 0 gives "0" and 9
                ' gives "9".
                If (bSym >= 0 AndAlso bSym <= 9) Then
                    'цифры
                    Dim s As Char
                    Dim bPre As Byte
                    s = "0"
                    bPre = Encoding.Convert(Unicode, ASCII, Unicode.GetBytes(s))(0)
                    bSym = (bSym + bPre)

                Else
                    ' Upper-case letters: 55 is added, so 10 gives 65 ("A") and 35 gives 90 ("Z").
                    If (bSym >= 10 AndAlso bSym <= 35) Then
                        'большие буквы
                        Dim s As Char
                        Dim bPre() As Byte
                        s = "A"
                        bPre = Unicode.GetBytes(s)
                        ' The first UTF-16 byte of "A" is 65; subtracting 10 leaves the 55 offset,
                        ' so adding the group lands on the right letter.
                        bPre(0) = CByte(bPre(0) - 10)
                        bSym = bSym + Encoding.Convert(Unicode, ASCII, bPre)(0)
                    Else
                        ' Lower-case letters: 60 is added, so 37 gives 97 ("a") and 62 gives 122
                        ' ("z").
                        If (bSym >= 37 AndAlso bSym <= 62) Then
                            'маленькие буквы
                            Dim s As Char
                            Dim bPre() As Byte
                            s = "a"
                            bPre = Unicode.GetBytes(s)
                            ' 97 for "a" minus 37 gives the 60 offset.
                            bPre(0) = CByte(bPre(0) - 37)
                            bSym = bSym + Encoding.Convert(Unicode, ASCII, bPre)(0)
                        Else
                            ' Only group 63 can reach this branch, because the mask limits groups
                            ' to 0-63.
                            Dim s As Char
                            s = "?" 'нет варианта, возможно искажение файла
                            bSym = Encoding.Convert(Unicode, ASCII, Unicode.GetBytes(s))(0)
                        End If
                    End If
                End If
            End If

            ' Every pass appends exactly one character, so the result is always four characters
            ' long.
            outS += System.Convert.ToChar(bSym)
        Next

        Return outS
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any file picked here is read as a binary hash table and joined to IconsHash.xml.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.*|*.*"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            LoadHashFile(OpenFileDialog1.FileName, enHashType.icon)
        End If

    End Sub

    ''' <summary>
    ''' Same as the icon menu, but the file is joined to LabelsHash.xml and the text import menu is
    ''' enabled.
    ''' </summary>
    Private Sub OpenTextHashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenTextHashToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.*|*.*"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            LoadHashFile(OpenFileDialog1.FileName, enHashType.text)
        End If
    End Sub

    ''' <summary>
    ''' Loads a binary file of 8-byte records (Int32 hash, Int32 ID) into the list. It then links
    ''' each row to the Item of the matching XML table with the same Hash text and appends rows for
    ''' Items that the binary file does not contain. Columns are: 0 row number, 1 ID, 2 hash, 3
    ''' generated code, 4 known ID, 5 description.
    ''' </summary>
    Public Sub LoadHashFile(ByVal sPathToFile As String, ByVal ft As enHashType)
        sFileName = sPathToFile 'запоминаем имя файла на будующее

        ' Create a new FileInfo object.
        Dim fInfo As New FileInfo(sPathToFile)

        ' Get the file size.
        Dim nSz As Integer = CInt(fInfo.Length)
        ' If the file cannot be opened, the method returns before any part of the form has been
        ' changed.
        Dim fStream As FileStream
        Try
            ' Get the FileStream object.
            fStream = fInfo.OpenRead()
        Catch eL As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Return
        End Try


        ' The title shows which table type is loaded.
        If (ft = enHashType.icon) Then
            Me.Text = "Hash Tables : ICON"
        End If

        If (ft = enHashType.text) Then
            Me.Text = "Hash Tables : TEXT"
        End If

        ' The list is cleared before the boxes are blanked. Blanking tbDispKnownId and
        ' tbDescription fires their TextChanged handlers, and with no row left selected those
        ' handlers throw inside their Try and write nothing into a row.
        lvHash.Items.Clear()
        SetDefaultSort()

        tbDispHash.Text = ""
        tbDispGenId.Text = ""
        tbDispKnownId.Text = ""
        tbDescription.Text = ""
        lbAlredyAdded.Visible = False
        lbAlredyAdded.Text = ""

        'id
        tbDispID.Text = ""

        ' Re-enabled only once an XML table with a Hashes root has been loaded further down.
        btnSave.Enabled = False


        'progres
        prLoad.Maximum = CInt(fStream.Length / 8)
        ' The maximum set just above gives one progress step per 8-byte record.
        prLoad.Value = 0


        ' BinaryReader object.
        Dim br As New BinaryReader(fStream, Encoding.Unicode)

        ' BinaryReader reads each Int32 in little-endian order.
        Dim nHash As Int32
        Dim nId As Int32
        Dim lvi As ListViewItem
        Dim sHash As String
        Dim sID As String
        Dim nProgress As Integer = 0

        ' Reads records until the stream position reaches the file length.
        While (fStream.Position <> fStream.Length)
            ' The bar shows the count before it is incremented, so it runs 0 to records-1.
            prLoad.Value = nProgress : nProgress += 1
            nHash = br.ReadInt32
            nId = 0
            ' A file that ends after a hash with no ID gets ID 0 for that last record.
            Try
                nId = br.ReadInt32
            Catch ex As Exception
                'if last element then error read
                nId = 0
            End Try


            ' Only positive IDs are shown, as hex padded to four digits: 0x53B becomes "053B",
            ' while 0 and negative IDs leave the column blank.
            sID = ""
            If (nId > 0) Then
                sID = nId.ToString("X")
                If (sID.Length = 1) Then sID = "000" & sID
                If (sID.Length = 2) Then sID = "00" & sID
                If (sID.Length = 3) Then sID = "0" & sID
            End If

            ' Hash text is upper-case hex padded to six digits when it has 2-5 digits: 0x1A2C0
            ' becomes "01A2C0". One-digit and seven- or eight-digit values, including negative
            ' ones, are kept as they are. This exact text is the key used to match XML Items
            ' below.
            sHash = nHash.ToString("X")
            If (sHash.Length = 2) Then sHash = "0000" & sHash
            If (sHash.Length = 3) Then sHash = "000" & sHash
            If (sHash.Length = 4) Then sHash = "00" & sHash
            If (sHash.Length = 5) Then sHash = "0" & sHash

            ' Item key and column 2 hold the hash text; column 0 holds the 1-based record number,
            ' which the column 0 sort parses as a decimal number.
            lvi = lvHash.Items.Add(sHash, nProgress.ToString, "")
            ' The numeric hash is kept in Tag so that Find by Hash compares numbers rather than
            ' text.
            lvi.Tag = nHash
            lvi.SubItems.Add(sID)
            lvi.SubItems.Add(sHash)
            lvi.SubItems.Add(hash2str(nHash))
            ' Placeholders for the known ID (column 4) and description (column 5), filled from the
            ' XML table when a matching Item exists.
            lvi.SubItems.Add("")
            lvi.SubItems.Add("")

        End While
        prLoad.Value = 0

        br.Close()
        fStream.Close()


        'level 2 link to Descriptions
        Dim sPath As String = Application.StartupPath
        ' The XML tables are looked up only in the Hash folder next to the executable.
        sPath += "\Hash"
        Dim dInfo As New DirectoryInfo(sPath)
        If (dInfo.Exists()) Then
            Dim sName As String
            Dim sNameFile As String = ""
            ' The table type picks the XML file name and leaves only the matching CSV import menu
            ' enabled.
            If (ft = enHashType.text) Then
                sNameFile = "LabelsHash.xml"
                sName = sPath + "\LabelsHash.xml"

                ImportNewFromIconCVSToolStripMenuItem.Enabled = False
                ImportNewFromTextCVSToolStripMenuItem.Enabled = True
            Else
                sNameFile = "IconsHash.xml"
                sName = sPath + "\IconsHash.xml"

                ImportNewFromIconCVSToolStripMenuItem.Enabled = True
                ImportNewFromTextCVSToolStripMenuItem.Enabled = False
            End If

            Dim fInfo2 As New FileInfo(sName)
            ' Any failure while loading or linking the XML is swallowed; rows built up to that
            ' point stay in the list.
            Try
                ' The document is shared through lvHash.Tag with the edit handlers, CSV import and
                ' Save.
                Dim xDoc As New XmlDocument()
                xDoc.Load(fInfo2.FullName)
                lvHash.Tag = xDoc


                ' Without a Hashes root element the list keeps only the binary rows and Save stays
                ' disabled.
                If (Not IsNothing(xDoc.Item("Hashes"))) Then
                    Dim x As XmlNode = xDoc.Item("Hashes")

                    'progres
                    prLoad.Maximum = x.ChildNodes.Count
                    prLoad.Value = 0


                    ' Save writes back to this same XML file.
                    btnSave.Tag = fInfo2.FullName
                    btnSave.Text = "Save " + vbCrLf + sNameFile
                    btnSave.Enabled = True

                    Dim sSameHash As String = ""
                    ' Maps Hash attribute text to its Item node so each row can be linked with a
                    ' single lookup.
                    Dim hashNodes As New Hashtable

                    For i As Integer = 0 To x.ChildNodes().Count - 1
                        prLoad.Value = i

                        Dim y As XmlNode = x.ChildNodes(i)
                        Dim sHash2 As String = y.Attributes("Hash").Value
                        ' Hashtable.Add throws on a repeated key, so the first Item for a hash is
                        ' kept and later ones are only listed in the warning label. The later ones
                        ' still stay in the document and are saved.
                        Try
                            hashNodes.Add(sHash2, y)
                        Catch exSameHash As Exception
                            sSameHash += sHash2 + " "
                        End Try
                    Next

                    If (sSameHash.Length > 0) Then
                        lbAlredyAdded.Visible = True
                        lbAlredyAdded.Text = "Multi Apperance in " + sNameFile + " (Hashes): " + vbCrLf + sSameHash
                    End If

                    'progres
                    prLoad.Maximum = lvHash.Items.Count
                    prLoad.Value = 0

                    'base hash
                    For i As Integer = 0 To lvHash.Items.Count - 1
                        prLoad.Value = i

                        ' The lookup uses the padded text from column 2 and is exact and
                        ' case-sensitive, so an Item with Hash "1A2C0" does not link to the row
                        ' "01A2C0".
                        Dim sHash2 As String = lvHash.Items.Item(i).SubItems(2).Text

                        Dim nodeItem As XmlNode
                        nodeItem = CType(hashNodes(sHash2), XmlNode)

                        If (Not (IsNothing(nodeItem))) Then
                            ' Linking the Item lets the edit handlers update it in place instead
                            ' of appending a new one.
                            lvHash.Items.Item(i).SubItems(2).Tag = nodeItem
                            lvHash.Items.Item(i).SubItems(4).Text = nodeItem.Attributes("KnownID").Value
                            lvHash.Items.Item(i).SubItems(5).Text = nodeItem.InnerText

                            ' Removing linked entries leaves only the Items that match no binary
                            ' record, and the next loop adds those.
                            hashNodes.Remove(sHash2)
                        End If
                    Next


                    'extended hash
                    For Each y As Object In hashNodes.Keys
                        Dim yn As XmlNode
                        Dim sHash2 As String
                        yn = CType(hashNodes(y), XmlNode)
                        sHash2 = yn.Attributes("Hash").Value

                        Dim lvi2 As ListViewItem
                        lvi2 = Me.lvHash.Items.Add(sHash2, "---", "")
                        ' A Hash attribute that is not valid hex throws here, and the outer Catch
                        ' then stops adding the remaining Items.
                        Dim nId2 As Integer = Integer.Parse(sHash2, System.Globalization.NumberStyles.HexNumber)
                        lvi2.Tag = nId2
                        lvi2.SubItems.Add("---")
                        ' Items listed here are linked to their rows in the same way as the
                        ' matched ones.
                        lvi2.SubItems.Add(sHash2).Tag = yn
                        lvi2.SubItems.Add(yn.Attributes("GenID").Value)
                        lvi2.SubItems.Add(yn.Attributes("KnownID").Value)
                        lvi2.SubItems.Add(yn.InnerText)
                    Next

                    prLoad.Value = 0

                End If

            Catch ex As Exception

            End Try
        Else
            ' With no Hash folder, the folder is created and no XML table is linked for this load.
            dInfo.Create()
        End If
    End Sub

    Private Sub HashTablesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub HashTablesForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Keeps the progress bar 50 pixels narrower than the form.
        prLoad.Size = New Size(Me.Size.Width - 50, prLoad.Size.Height)
    End Sub


    ''' <summary>
    ''' Shows the four-character code for a typed hex hash. For example, "1a2c0" is rewritten as
    ''' "1A2C0" and gives "0QB0" (groups 0, 26, 11, 0). Text that is not hex leaves nHash at 0, so
    ''' the box shows "0" and the code is "0000".
    ''' </summary>
    Private Sub btnGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGen.Click
        tbGenId.Text = ""

        Dim sHash As String = tbHash.Text
        If (Not (IsNothing(sHash))) Then
            If (sHash.Length > 0) Then
                Dim nHash As Integer = 0
                Try
                    nHash = Integer.Parse(sHash, System.Globalization.NumberStyles.HexNumber)

                Catch ex As Exception

                End Try
                ' Rewrites the input in normalized form: upper case with no leading zeros.
                tbHash.Text = nHash.ToString("X")
                tbGenId.Text = hash2str(nHash)
            End If
        End If

    End Sub


    ''' <summary>
    ''' One direction flag per list column. A flag is flipped on each click of its column, and true
    ''' means descending.
    ''' </summary>
    Private bSort_Col1 As Boolean = False
    Private bSort_Col2 As Boolean = False
    Private bSort_Col3 As Boolean = False
    Private bSort_Col4 As Boolean = False
    Private bSort_Col5 As Boolean = False
    Private bSort_Col6 As Boolean = False
        

    ''' <summary>
    ''' Clears every direction flag and removes the sorter, so the next click on any column sorts it
    ''' descending first.
    ''' </summary>
    Private Sub SetDefaultSort()
        bSort_Col1 = False
        bSort_Col2 = False
        bSort_Col3 = False
        bSort_Col4 = False
        bSort_Col5 = False
        bSort_Col6 = False

        lvHash.ListViewItemSorter = Nothing
    End Sub

    ''' <summary>
    ''' Each click builds a fresh comparer for the clicked column with its flipped flag; assigning
    ''' ListViewItemSorter sorts the list at once.
    ''' </summary>
    Private Sub lvHash_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvHash.ColumnClick
        If (lvHash.Items.Count > 0) Then
            ' Column 0 holds row numbers and is compared as decimal integers.
            If (e.Column = 0) Then
                bSort_Col1 = Not (bSort_Col1)
                lvHash.ListViewItemSorter = New ListViewItemComparer(e.Column, bSort_Col1)
            End If

            ' ID and hash columns are compared as hex numbers, so "053B" and "53B" sort as equal
            ' values.
            If (e.Column = 1) Then
                bSort_Col2 = Not (bSort_Col2)
                lvHash.ListViewItemSorter = New ListViewItemComparerHex(e.Column, bSort_Col2)
            End If

            If (e.Column = 2) Then
                bSort_Col3 = Not (bSort_Col3)
                lvHash.ListViewItemSorter = New ListViewItemComparerHex(e.Column, bSort_Col3)
            End If

            ' Generated code, known ID and description are compared as text.
            If (e.Column = 3) Then
                bSort_Col4 = Not (bSort_Col4)
                lvHash.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col4)
            End If

            If (e.Column = 4) Then
                bSort_Col5 = Not (bSort_Col5)
                lvHash.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col5)
            End If

            If (e.Column = 5) Then
                bSort_Col6 = Not (bSort_Col6)
                lvHash.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col6)
            End If

            'focuse
            Try
                ' Scrolls the first selected row back into view after the sort; with nothing
                ' selected, the lookup throws and is ignored.
                Dim lvi As ListViewItem = lvHash.SelectedItems.Item(0)
                lvi.EnsureVisible()
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected row into the detail boxes. Setting tbDispKnownId and tbDescription fires
    ''' their TextChanged handlers, which write the values back into this row; for a row with no
    ''' linked Item, a new Item is appended when the text differs from what the box held before.
    ''' When the selection becomes empty, the lookup throws and the boxes keep their old text.
    ''' </summary>
    Private Sub lvHash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvHash.SelectedIndexChanged
        Try
            Dim lvi As ListViewItem = lvHash.SelectedItems.Item(0)

            tbDispID.Text = lvi.SubItems(1).Text
            tbDispHash.Text = lvi.SubItems(2).Text
            tbDispGenId.Text = lvi.SubItems(3).Text
            tbDispKnownId.Text = lvi.SubItems(4).Text
            tbDescription.Text = lvi.SubItems(5).Text
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Finds the first row whose ID column equals the typed hex value numerically, selects it and
    ''' fills the other find boxes from that row.
    ''' </summary>
    Private Sub btnFindByID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindByID.Click
        Dim sVal As String = tbFID.Text
        If (Not (IsNothing(sVal))) Then
            If (sVal.Length > 0) Then
                Dim nVal As Integer = 0
                Try
                    nVal = Integer.Parse(sVal, System.Globalization.NumberStyles.HexNumber)

                    Dim lvi As ListViewItem
                    For i As Integer = 0 To lvHash.Items.Count - 1
                        lvi = lvHash.Items.Item(i)
                        Dim sVal2 As String = lvi.SubItems(1).Text
                        If (sVal2.Length > 0) Then
                            Try
                                ' Rows whose ID is "---" fail to parse and are skipped by the
                                ' inner Catch.
                                Dim nVal2 As Integer = Integer.Parse(sVal2, System.Globalization.NumberStyles.HexNumber)
                                If (nVal = nVal2) Then
                                    lvi.Selected = True
                                    lvi.Focused = True
                                    lvi.EnsureVisible()

                                    tbFHash.Text = lvi.SubItems(2).Text
                                    tbFGenId.Text = lvi.SubItems(3).Text
                                    tbFKnownId.Text = lvi.SubItems(4).Text
                                    ' Stops at the first match; text in the box that is not hex
                                    ' ends the search through the outer Catch.
                                    Return '!
                                End If
                            Catch ex As Exception

                            End Try
                        End If
                    Next
                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the typed hex value with each row's numeric Tag, so "1a2c0" finds the row shown as
    ''' "01A2C0".
    ''' </summary>
    Private Sub btnFindByHash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByHash.Click
        Dim sHash As String = tbFHash.Text
        If (Not (IsNothing(sHash))) Then
            If (sHash.Length > 0) Then
                Dim nHash As Integer = 0
                Try
                    nHash = Integer.Parse(sHash, System.Globalization.NumberStyles.HexNumber)

                    Dim lvi As ListViewItem
                    Dim nHash2 As Integer
                    For i As Integer = 0 To lvHash.Items.Count - 1
                        lvi = lvHash.Items.Item(i)
                        nHash2 = CInt(lvi.Tag)
                        If (nHash = nHash2) Then
                            lvi.Selected = True
                            lvi.Focused = True
                            lvi.EnsureVisible()


                            tbFGenId.Text = lvi.SubItems(3).Text
                            tbFID.Text = lvi.SubItems(1).Text
                            tbFKnownId.Text = lvi.SubItems(4).Text
                            Return '!
                        End If
                    Next
                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the typed text is trimmed; it has to equal the row's generated code exactly.
    ''' </summary>
    Private Sub btnFindByGenId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByGenId.Click
        Dim sVal As String = tbFGenId.Text
        If (Not (IsNothing(sVal))) Then
            sVal = sVal.Trim
            If (sVal.Length > 0) Then
                Dim nVal As Integer
                For i As Integer = 0 To lvHash.Items.Count - 1
                    Dim lvi As ListViewItem = lvHash.Items.Item(i)
                    nVal = CInt(lvi.Tag)
                    Dim sVal2 As String
                    sVal2 = lvi.SubItems(3).Text
                    ' String.Equals is ordinal and case-sensitive, so "0qb0" does not find "0QB0".
                    If (sVal2.Equals(sVal)) Then
                        lvi.Selected = True
                        lvi.Focused = True
                        lvi.EnsureVisible()

                        tbFHash.Text = lvi.SubItems(2).Text
                        tbFID.Text = lvi.SubItems(1).Text
                        tbFKnownId.Text = lvi.SubItems(4).Text
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same search as by generated code, but on the known ID column; the first exact match wins.
    ''' </summary>
    Private Sub btnFindByKnownId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindByKnownId.Click
        Dim sVal As String = tbFKnownId.Text
        If (Not (IsNothing(sVal))) Then
            sVal = sVal.Trim
            If (sVal.Length > 0) Then
                Dim nVal As Integer
                For i As Integer = 0 To lvHash.Items.Count - 1
                    Dim lvi As ListViewItem = lvHash.Items.Item(i)
                    nVal = CInt(lvi.Tag)
                    Dim sVal2 As String
                    sVal2 = lvi.SubItems(4).Text
                    If (sVal2.Equals(sVal)) Then
                        lvi.Selected = True
                        lvi.Focused = True
                        lvi.EnsureVisible()

                        tbFHash.Text = lvi.SubItems(2).Text
                        tbFGenId.Text = lvi.SubItems(3).Text
                        tbFID.Text = lvi.SubItems(1).Text
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new Hashes document from a text file of lines "hash;id;knownid;description". Each
    ''' line becomes an Item with Hash, GenID and KnownID attributes and the description as inner
    ''' text.
    ''' </summary>
    Private Sub TepGen(ByVal strPath As String)

        Dim fiDst As New FileInfo(strPath)
        Dim srLoad As New StreamReader(strPath)

        'создаем файл конфигурации
        Dim sampleList As New XmlDocument()
        Dim root_Configuration As XmlElement = sampleList.CreateElement("Hashes")
        root_Configuration = sampleList.AppendChild(root_Configuration)

        Dim textLine As String
        While (srLoad.EndOfStream() = False)
            textLine = srLoad.ReadLine()

            If (Not (IsNothing(textLine))) Then
                If (textLine.Length > 0) Then
                    textLine = textLine.Trim

                    '0xFFF1A2C0;0x53B1;{unk}  	//(1810931072) dummy

                    Dim sString As String = textLine
                    Dim sSepList() As String
                    Dim sSepMask(0 To 0) As Char
                    sSepMask(0) = ";"
                    ' Splits on ";" only, so a description containing ";" is cut at its first
                    ' semicolon.
                    sSepList = sString.Split(sSepMask)

                    Dim ValHash As String = sSepList(0)
                    ' The "0x" prefix is removed but no padding is added, so "0xFFF1A2C0" is
                    ' stored as "FFF1A2C0".
                    ValHash = ValHash.Replace("0x", "")

                    Dim ValID As String = sSepList(1)

                    Dim ValKnownID As String = sSepList(2)


                    Dim ValDesc As String = ""
                    ' The description field may be missing; it then stays empty.
                    Try
                        ValDesc = sSepList(3)
                    Catch ex As Exception

                    End Try


                    Dim itemNode As XmlNode
                    Dim attrID As XmlAttribute
                    Dim attrGenID As XmlAttribute
                    Dim attrKnownID As XmlAttribute

                    itemNode = sampleList.CreateElement("Item")
                    attrID = sampleList.CreateAttribute("Hash")
                    attrID.Value = ValHash
                    itemNode.Attributes.Append(attrID)
                    attrGenID = sampleList.CreateAttribute("GenID")
                    Dim nInt As Integer = 0
                    Try
                        ' A hash that is not valid hex leaves nInt at 0, which gives the GenID
                        ' "0000".
                        nInt = Integer.Parse(ValHash, System.Globalization.NumberStyles.HexNumber)
                    Catch ex As Exception

                    End Try
                    attrGenID.Value = hash2str(nInt)
                    itemNode.Attributes.Append(attrGenID)
                    attrKnownID = sampleList.CreateAttribute("KnownID")

                    ' Names containing "{unk" mark unknown entries and leave KnownID empty.
                    If (ValKnownID.IndexOf("{unk") < 0) Then
                        attrKnownID.Value = ValKnownID.Trim
                    End If

                    itemNode.Attributes.Append(attrKnownID)

                    itemNode = root_Configuration.AppendChild(itemNode)
                    ' The description is set on the node returned by AppendChild, which is the
                    ' Item now in the document.
                    itemNode.InnerText = ValDesc
                End If
            End If
        End While


        'Save the document to a file. White space is preserved (no white space).
        sampleList.Save("D:\k800_r1kg001_fs_russia_red52\_K800_R1KG001_FS_RUSSIA_RED52.raw\TPA\PRESET\SYSTEM\LANGUAGE\MENU\tables\LabelsHash.xml")

        srLoad.Close()

    End Sub

    ''' <summary>
    ''' The dialog opens in the Hash folder and its filter shows only IconsHash.xml.
    ''' </summary>
    Private Sub OpenIconsHashxmlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenIconsHashxmlToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""

        Dim sPath As String = Application.StartupPath
        sPath += "\Hash"
        OpenFileDialog1.InitialDirectory = sPath
        OpenFileDialog1.Filter = "IconsHash.xml|IconsHash.xml"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            LoadXmlFile(OpenFileDialog1.FileName, enHashType.icon)
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens in the Hash folder and its filter shows only LabelsHash.xml.
    ''' </summary>
    Private Sub OpenLabelsHashxmlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLabelsHashxmlToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""

        Dim sPath As String = Application.StartupPath
        sPath += "\Hash"
        OpenFileDialog1.InitialDirectory = sPath
        OpenFileDialog1.Filter = "LabelsHash.xml|LabelsHash.xml"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            LoadXmlFile(OpenFileDialog1.FileName, enHashType.text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the list from an XML table alone: the chosen file, which Save writes back.
    ''' </summary>
    Public Sub LoadXmlFile(ByVal sPathToFile As String, ByVal ft As enHashType)
        ' The Save target is set to the chosen file at once, but Save stays disabled until a
        ' Hashes root is found.
        btnSave.Enabled = False
        btnSave.Tag = sPathToFile
        sFileName = sPathToFile

        ' Create a new FileInfo object.
        Dim fInfo As New FileInfo(sPathToFile)

        If (ft = enHashType.icon) Then
            Me.Text = "Hash Tables : ICON"
        End If

        If (ft = enHashType.text) Then
            Me.Text = "Hash Tables : TEXT"
        End If

        ' The list is cleared before the boxes for the same reason as in LoadHashFile: the boxes'
        ' handlers then find no row selected.
        lvHash.Items.Clear()
        SetDefaultSort()

        tbDispHash.Text = ""
        tbDispGenId.Text = ""
        tbDispKnownId.Text = ""
        tbDescription.Text = ""
        lbAlredyAdded.Visible = False
        lbAlredyAdded.Text = ""

        'id
        tbDispID.Text = ""

        Dim sPath As String = Application.StartupPath
        sPath += "\Hash"
        Dim dInfo As New DirectoryInfo(sPath)
        ' The chosen file is loaded only while the Hash folder exists; otherwise the folder is
        ' created and the list stays empty.
        If (dInfo.Exists()) Then
            Dim sNameFile As String = ""
            If (ft = enHashType.text) Then
                sNameFile = "LabelsHash.xml"

                ImportNewFromIconCVSToolStripMenuItem.Enabled = False
                ImportNewFromTextCVSToolStripMenuItem.Enabled = True
            Else
                sNameFile = "IconsHash.xml"

                ImportNewFromIconCVSToolStripMenuItem.Enabled = True
                ImportNewFromTextCVSToolStripMenuItem.Enabled = False
            End If

            Try
                ' The document becomes the shared one in lvHash.Tag, which editing, import and
                ' Save all use.
                Dim xDoc As New XmlDocument()
                xDoc.Load(fInfo.FullName)
                lvHash.Tag = xDoc


                If (Not (IsNothing(xDoc.Item("Hashes")))) Then
                    Dim x As XmlNode = xDoc.Item("Hashes")

                    'progres
                    prLoad.Maximum = x.ChildNodes.Count
                    prLoad.Value = 0

                    btnSave.Text = "Save " + vbCrLf + sNameFile
                    btnSave.Enabled = True

                    For i As Integer = 0 To x.ChildNodes().Count - 1
                        prLoad.Value = i

                        Dim y As XmlNode = x.ChildNodes(i)
                        Dim sHash As String = y.Attributes("Hash").Value
                        Dim lvi As ListViewItem
                        ' Column 0 numbers the Items from 1 in document order, so the column 0
                        ' sort gives back the file order.
                        lvi = Me.lvHash.Items.Add(sHash, (i + 1).ToString, "")
                        ' A Hash attribute that is not hex throws here; the Catch reports it and
                        ' the rows already added stay.
                        Dim nId As Integer = Integer.Parse(sHash, System.Globalization.NumberStyles.HexNumber)
                        lvi.Tag = nId
                        lvi.SubItems.Add("---")
                        ' Every row loaded here is linked to its Item, so edits always change
                        ' existing nodes.
                        lvi.SubItems.Add(sHash).Tag = y
                        lvi.SubItems.Add(y.Attributes("GenID").Value)
                        lvi.SubItems.Add(y.Attributes("KnownID").Value)
                        lvi.SubItems.Add(y.InnerText)
                    Next

                    prLoad.Value = 0

                End If
            Catch ex As Exception
                ' Unlike LoadHashFile, load errors here are shown to the user.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hash")
            End Try
        Else
            dInfo.Create()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and on Validated. It writes the known name into the selected row and
    ''' its linked Item. A row with no linked Item gets a new Item appended to the document, built
    ''' from the row's columns, and linked to it. With nothing selected, the lookup throws and
    ''' nothing changes.
    ''' </summary>
    Private Sub tbDispKnownId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDispKnownId.TextChanged, tbDispKnownId.Validated
        Dim sVal As String = tbDispKnownId.Text
        Try
            Dim lvi As ListViewItem = lvHash.SelectedItems.Item(0)
            lvi.SubItems(4).Text = sVal
            Dim ynode As XmlNode = CType(lvi.SubItems(2).Tag, XmlNode)
            If (Not (IsNothing(ynode))) Then
                ynode.Attributes("KnownID").Value = sVal
            Else
                If (Not (IsNothing(lvHash.Tag))) Then
                    'add new element
                    Dim xDoc As XmlDocument = CType(lvHash.Tag, XmlDocument)
                    ' The new Item takes its Hash from column 2. For binary rows that is the
                    ' padded form, so a later LoadHashFile matches it again.
                    Dim xRoot As XmlElement = xDoc.Item("Hashes")
                    Dim itemNode As XmlElement = xDoc.CreateElement("Item")
                    Dim attrID As XmlAttribute = xDoc.CreateAttribute("Hash")
                    attrID.Value = lvi.SubItems(2).Text
                    itemNode.Attributes.Append(attrID)
                    Dim attrGenID As XmlAttribute = xDoc.CreateAttribute("GenID")
                    attrGenID.Value = lvi.SubItems(3).Text
                    itemNode.Attributes.Append(attrGenID)
                    Dim attrKnownID As XmlAttribute = xDoc.CreateAttribute("KnownID")
                    attrKnownID.Value = lvi.SubItems(4).Text
                    itemNode.Attributes.Append(attrKnownID)
                    itemNode = xRoot.AppendChild(itemNode)
                    itemNode.InnerText = lvi.SubItems(5).Text
                    ' Once linked, later keystrokes update this Item instead of appending another
                    ' one.
                    lvi.SubItems(2).Tag = itemNode
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The description counterpart of the known-ID handler: each change goes to column 5 and to the
    ''' linked Item's inner text, or to a new Item built from the row when none is linked.
    ''' </summary>
    Private Sub tbDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDescription.TextChanged, tbDescription.Validated
        Dim sVal As String = tbDescription.Text
        Try
            Dim lvi As ListViewItem = lvHash.SelectedItems.Item(0)
            ' The row is updated before the XML step, so it keeps the new text even if that step
            ' throws.
            lvi.SubItems(5).Text = sVal
            Dim ynode As XmlNode = CType(lvi.SubItems(2).Tag, XmlNode)
            If (Not (IsNothing(ynode))) Then
                ynode.InnerText = sVal
            Else
                If (Not (IsNothing(lvHash.Tag))) Then
                    'add new element
                    Dim xDoc As XmlDocument = CType(lvHash.Tag, XmlDocument)
                    Dim xRoot As XmlElement = xDoc.Item("Hashes")
                    Dim itemNode As XmlElement = xDoc.CreateElement("Item")
                    Dim attrID As XmlAttribute = xDoc.CreateAttribute("Hash")
                    attrID.Value = lvi.SubItems(2).Text
                    itemNode.Attributes.Append(attrID)
                    Dim attrGenID As XmlAttribute = xDoc.CreateAttribute("GenID")
                    attrGenID.Value = lvi.SubItems(3).Text
                    itemNode.Attributes.Append(attrGenID)
                    Dim attrKnownID As XmlAttribute = xDoc.CreateAttribute("KnownID")
                    attrKnownID.Value = lvi.SubItems(4).Text
                    itemNode.Attributes.Append(attrKnownID)
                    itemNode = xRoot.AppendChild(itemNode)
                    itemNode.InnerText = lvi.SubItems(5).Text
                    ' Links the new Item so the known-ID handler and later edits update this node.
                    lvi.SubItems(2).Tag = itemNode
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the shared document over the file recorded when the table was loaded; nothing happens
    ''' if either Tag is empty.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If (Not (IsNothing(lvHash.Tag))) Then
            Dim xDoc As XmlDocument = CType(lvHash.Tag, XmlDocument)
            If (Not (IsNothing(btnSave.Tag))) Then
                Dim sFile As String = CStr(btnSave.Tag)
                xDoc.Save(sFile)
                MsgBox("File saved", MsgBoxStyle.Information, "Hash")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enabled only after an icon table has been loaded, so the merge goes into IconsHash.xml.
    ''' </summary>
    Private Sub ImportNewFromIconCVSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportNewFromIconCVSToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.csv|*.csv"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ImportNewNames(OpenFileDialog1.FileName, enHashType.icon)
        End If
    End Sub

    ''' <summary>
    ''' Enabled only after a text table has been loaded, so the merge goes into LabelsHash.xml.
    ''' </summary>
    Private Sub ImportNewFromTextCVSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportNewFromTextCVSToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.csv|*.csv"

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ImportNewNames(OpenFileDialog1.FileName, enHashType.text)
        End If
    End Sub

    ''' <summary>
    ''' Merges a semicolon-separated name list into the loaded document. Existing Items get empty
    ''' fields filled in, and hashes that are not yet in the document become new Items and rows. At
    ''' the end the message box reports how many were added and how many were updated.
    ''' </summary>
    Private Sub ImportNewNames(ByVal strPath As String, ByVal type As enHashType)
        Dim fiDst As New FileInfo(strPath)
        Dim srLoad As New StreamReader(strPath)

        'In memory exist LabelsHash.xml
        Dim xDoc As XmlDocument = CType(lvHash.Tag, XmlDocument)
        ' Needs a document in lvHash.Tag that has a Hashes root; without one these lookups throw.
        Dim xRoot As XmlElement = xDoc.Item("Hashes")


        'create hash table of hash names in LabelsHash.xml
        Dim hashNodes As New Hashtable
        ' Hash text to Item map; as in LoadHashFile, the first Item for a repeated hash wins.
        For i As Integer = 0 To xRoot.ChildNodes().Count - 1
            Dim nodeItem As XmlNode = xRoot.ChildNodes(i)
            Dim valKnownId As String = nodeItem.Attributes("KnownID").Value
            Dim valHash As String = nodeItem.Attributes("Hash").Value
            Try
                hashNodes.Add(valHash, nodeItem)
            Catch ex As Exception
            End Try
        Next

        ' Removes any sorter, so rows added below are appended in file order.
        SetDefaultSort()

        ' countHashChange counts Items whose KnownID was filled in; countHashNew counts Items that
        ' were created.
        Dim countHashChange As Integer = 0
        Dim countHashNew As Integer = 0

        Dim textLine As String
        While (srLoad.EndOfStream() = False)
            textLine = srLoad.ReadLine()

            If (Not (IsNothing(textLine))) Then
                If (textLine.Length > 0) Then
                    textLine = textLine.Trim
                    'retrieve
                    'valHash;valID;valKnownID;valDesc 
                    Dim sString As String = textLine
                    Dim sSepList() As String
                    Dim sSepMask(0 To 0) As Char
                    sSepMask(0) = ";"
                    sSepList = sString.Split(sSepMask)
                    ' A line with fewer than three fields is skipped.
                    If sSepList.Length < 3 Then Continue While

                    Dim ValHash As String = sSepList(0)
                    ' Keys match only on exact text: "0xFFF1A2C0" becomes "FFF1A2C0" and matches
                    ' that Hash attribute, but "0x1A2C0" does not match "01A2C0".
                    ValHash = ValHash.Replace("0x", "")

                    Dim ValID As String = sSepList(1)

                    Dim ValKnownID As String = sSepList(2)
                    ' Unknown names are blanked, which makes the check below skip the line
                    ' entirely.
                    If (ValKnownID.IndexOf("{unk") >= 0) Then
                        ValKnownID = ""
                    End If


                    Dim ValDesc As String = ""
                    Try
                        ValDesc = sSepList(3)
                    Catch ex As Exception

                    End Try

                    'only if ValKnownID that is not unknow then try add to LabelsHash
                    If (ValKnownID.Length > 0) Then
                        ' Hashtable returns Nothing for a missing key, which selects the new-Item
                        ' branch.
                        Dim nodeFromIconHash As XmlElement = CType(hashNodes(ValHash), XmlElement)
                        If (Not (IsNothing(nodeFromIconHash))) Then
                            'only Update informations
                            'if KnownID is empty then fill from new source
                            Dim sOldKnownID As String = CType(nodeFromIconHash.Attributes("KnownID").Value, String)

                            ' An existing KnownID is never overwritten; only an empty one is
                            ' filled.
                            If (IsNothing(sOldKnownID) = True OrElse sOldKnownID.Length = 0) Then
                                countHashChange += 1
                                nodeFromIconHash.Attributes("KnownID").Value = ValKnownID
                            End If


                            'if description is empty or "{unused}" then fill from new source
                            If (IsNothing(nodeFromIconHash.InnerText) OrElse nodeFromIconHash.InnerText.Length = 0 OrElse nodeFromIconHash.InnerText.ToLower.Equals("{unused}")) Then
                                ' The description is replaced only when it is empty or equal to
                                ' "{unused}" in any letter case.
                                nodeFromIconHash.InnerText = ValDesc
                            End If
                        Else
                            'it is new node, the add to icons hash
                            countHashNew += 1

                            Dim newitemNode As XmlElement
                            Dim attrID As XmlAttribute
                            Dim attrGenID As XmlAttribute
                            Dim attrKnownID As XmlAttribute

                            ' The new Item has the same shape as the ones LoadHashFile and TepGen
                            ' produce.
                            newitemNode = xDoc.CreateElement("Item")
                            attrID = xDoc.CreateAttribute("Hash")
                            attrID.Value = ValHash
                            newitemNode.Attributes.Append(attrID)
                            attrGenID = xDoc.CreateAttribute("GenID")
                            Dim nInt As Integer = 0
                            Try
                                nInt = Integer.Parse(ValHash, System.Globalization.NumberStyles.HexNumber)
                            Catch ex As Exception

                            End Try
                            ' GenID is derived from the hash; hex that does not parse gives
                            ' "0000".
                            attrGenID.Value = hash2str(nInt)
                            newitemNode.Attributes.Append(attrGenID)
                            attrKnownID = xDoc.CreateAttribute("KnownID")

                            attrKnownID.Value = ValKnownID

                            newitemNode.Attributes.Append(attrKnownID)

                            newitemNode.InnerText = ValDesc
                            ' New Items are not added to hashNodes, so a later line with the same
                            ' hash creates another Item.
                            newitemNode = xRoot.AppendChild(newitemNode)

                            'need add to list to
                            Dim lvi2 As ListViewItem
                            ' The new row is linked to its Item like the extended rows in
                            ' LoadHashFile, with "---" for row number and ID.
                            lvi2 = Me.lvHash.Items.Add(ValHash, "---", "")
                            lvi2.Tag = nInt
                            lvi2.SubItems.Add("---")
                            lvi2.SubItems.Add(ValHash).Tag = newitemNode
                            lvi2.SubItems.Add(newitemNode.Attributes("GenID").Value)
                            lvi2.SubItems.Add(newitemNode.Attributes("KnownID").Value)
                            lvi2.SubItems.Add(newitemNode.InnerText)
                        End If
                    End If
                End If
            End If
        End While

        srLoad.Close()

        'progres
        prLoad.Maximum = Me.lvHash.Items.Count
        prLoad.Value = 0

        'insert new info into list view

        For i As Integer = 0 To lvHash.Items.Count - 1
            ' Updates to existing Items changed only the document, so every linked row is
            ' refreshed here.
            prLoad.Value = i

            ' Rows without a linked Item have a Nothing Tag and are left unchanged.
            Dim newitemNode As XmlElement = CType(lvHash.Items.Item(i).SubItems(2).Tag, XmlElement)

            If (Not (IsNothing(newitemNode))) Then
                lvHash.Items.Item(i).SubItems(4).Text = newitemNode.Attributes("KnownID").Value
                lvHash.Items.Item(i).SubItems(5).Text = newitemNode.InnerText
            End If
        Next

        ' Updated counts only KnownID fills; description-only fills are not counted.
        MsgBox("Elements Added: " + CStr(countHashNew) + vbCrLf + "Elements Updated: " + CStr(countHashChange), MsgBoxStyle.Information, "Hash")

        prLoad.Value = 0
    End Sub

    ''' <summary>
    ''' Sorts rows by the text of one column using culture-aware String.Compare.
    ''' </summary>
    Public Class ListViewItemComparerStr
        Implements System.Collections.IComparer

        Private col As Integer
        Private bSortOrder As Boolean

        ''' <summary>
        ''' Default: column 0, ascending.
        ''' </summary>
        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub


        ''' <summary>
        ''' Reverses the arguments for descending order; if the lookup throws, the function ends
        ''' with its default 0 and the pair counts as equal.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Try
                If Not (Me.bSortOrder) Then
                    Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
                Else
                    Return [String].Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
                End If
            Catch ex As Exception

            End Try
        End Function
    End Class

    ''' <summary>
    ''' Sorts rows by their main text parsed as a decimal integer; the column passed in is stored
    ''' but never read.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements System.Collections.IComparer

        Private col As Integer
        Private bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        ''' <summary>
        ''' Text that does not parse, such as "---" on extended rows, counts as 0, so those rows
        ''' come before row 1 in ascending order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Try

                Dim nVal1 As Integer = 0
                Try
                    nVal1 = Integer.Parse(CType(x, ListViewItem).Text)
                Catch ex As Exception

                End Try


                Dim nVal2 As Integer = 0
                Try
                    nVal2 = Integer.Parse(CType(y, ListViewItem).Text)
                Catch ex As Exception

                End Try

                ' true means descending, matching the form's column flags.
                If Not (Me.bSortOrder) Then
                    Return nVal1.CompareTo(nVal2)
                Else
                    Return nVal2.CompareTo(nVal1)
                End If
            Catch ex As Exception

            End Try
        End Function
    End Class

    ''' <summary>
    ''' Sorts rows by column 1 or 2 parsed as hex; for any other column both values stay 0 and all
    ''' rows compare equal.
    ''' </summary>
    Public Class ListViewItemComparerHex
        Implements System.Collections.IComparer

        Private col As Integer
        Private bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        ''' <summary>
        ''' A blank ID or "---" fails to parse and counts as -1, so those rows come first in
        ''' ascending order. Eight-digit hashes such as "FFF1A2C0" parse as negative Integers and
        ''' sort before small ones.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Try
                Dim nVal1 As Integer = 0
                Try
                    If (col = 1) Then
                        nVal1 = Integer.Parse(CType(x, ListViewItem).SubItems.Item(1).Text, System.Globalization.NumberStyles.HexNumber)
                    End If
                Catch ex As Exception
                    nVal1 = -1
                End Try

                Try
                    If (col = 2) Then
                        nVal1 = Integer.Parse(CType(x, ListViewItem).SubItems.Item(2).Text, System.Globalization.NumberStyles.HexNumber)
                    End If
                Catch ex As Exception
                    nVal1 = -1
                End Try


                Dim nVal2 As Integer = 0
                Try
                    If (col = 1) Then
                        nVal2 = Integer.Parse(CType(y, ListViewItem).SubItems.Item(1).Text, System.Globalization.NumberStyles.HexNumber)
                    End If
                Catch ex As Exception
                    nVal2 = -1
                End Try


                Try
                    If (col = 2) Then
                        nVal2 = Integer.Parse(CType(y, ListViewItem).SubItems.Item(2).Text, System.Globalization.NumberStyles.HexNumber)
                    End If
                Catch ex As Exception
                    nVal2 = -1
                End Try


                ' Descending order swaps the operands; a failure anywhere returns the default 0.
                If Not (Me.bSortOrder) Then
                    Return nVal1.CompareTo(nVal2)
                Else
                    Return nVal2.CompareTo(nVal1)
                End If
            Catch ex As Exception

            End Try
        End Function
    End Class

End Class
