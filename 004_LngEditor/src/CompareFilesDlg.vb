' Loads two language files of a packed binary format into two list views, compares their texts
' label by label and writes the differing labels to XML. LoadLngFile reads a header of section
' offsets, a symbol table, a count per code length, a bit stream and a label index. From these it
' rebuilds a prefix code table and decodes each label into a row keyed by its decimal label
' number. Each load refills form fields (clh, bitarr, saLen, saBitPos, bloks, Me.symb) for its own
' file. btnCompare_Click then fills two change lists, which SaveChanges exports and the selection
' handlers keep in step.
Imports System.Xml

Public Class CompareFilesDlg
    ''' <summary>
    ''' Header values of the most recently loaded file. It is created on the first load and
    ''' overwritten by each later one, so both list views share it.
    ''' </summary>
    Private clh As LngEditForm.clHeader
    ''' <summary>
    ''' One entry per code length, read from the 4-byte records between nBlockPos1 and nBlockPos2. A
    ''' value v &gt; 0 means that length has a block of v + 1 table entries, and 0 means it has
    ''' none.
    ''' </summary>
    Private arrCharBlocksLastIndexes As New ArrayList
    ''' <summary>
    ''' Packed label text as bits, reordered after reading so that index 8*b + n is the n-th bit of
    ''' byte b counted from its most significant bit.
    ''' </summary>
    Private bitarr As BitArray = Nothing
    ''' <summary>
    ''' Per index record: text length in chars (saLen) and starting bit in bitarr (saBitPos). Index
    ''' k holds the (k+1)-th record read.
    ''' </summary>
    Private saLen As ArrayList = Nothing
    Private saBitPos As ArrayList = Nothing

    ''' <summary>
    ''' One block of ChInfo entries for each code length that has entries, in increasing length. The
    ''' array has slots 0 to 17.
    ''' </summary>
    Private bloks(17) As ArrayList
    Private nChBlockCount As Integer = 0
    ''' <summary>
    ''' Each load appends its decoded texts here; nothing in this class clears it.
    ''' </summary>
    Private SarrText As New ArrayList

    Private sFileName As String = Nothing
    Private sFileNameShort As String = Nothing
    ''' <summary>
    ''' Plain (non-bHasSub) chars in decode order: the block of the greatest length comes first, and
    ''' each block keeps table order.
    ''' </summary>
    Private symb As ArrayList

    Private isInHex_ As Boolean = False
    ''' <summary>
    ''' Only changes how label numbers are shown, in decimal or hexadecimal. Item keys and Tags stay
    ''' decimal, so lookups do not depend on it.
    ''' </summary>
    Property isInHex() As Boolean
        Get
            Return Me.isInHex_
        End Get
        Set(ByVal value As Boolean)
            Me.isInHex_ = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse1.Click
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter = "Lng|*.lng"
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.tbF1.Text = OpenFileDialog1.FileName
            LoadLngFile(OpenFileDialog1.FileName, lv1)
            ' Compare is enabled only when both lists hold the same, nonzero number of labels. A
            ' load that ends early leaves the earlier list contents in place.
            If Me.lv1.Items.Count = lv2.Items.Count AndAlso Me.lv1.Items.Count > 0 Then
                btnCompare.Enabled = True
            Else
                btnCompare.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse2.Click
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter = "Lng|*.lng"
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.tbF2.Text = OpenFileDialog1.FileName
            LoadLngFile(OpenFileDialog1.FileName, lv2)
            If Me.lv1.Items.Count = lv2.Items.Count AndAlso Me.lv1.Items.Count > 0 Then
                btnCompare.Enabled = True
            Else
                btnCompare.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decodes one file into listv in dependent stages: header, symbol table, length counts, bit
    ''' stream, label index, code tables, then per-label decoding. An open error, or a length-count
    ''' section whose size is not a multiple of 4, ends the call with a message before listv is
    ''' cleared.
    ''' </summary>
    Private Sub LoadLngFile(ByVal sPathToFile As String, ByVal listv As ListView)
        Dim fInF As New IO.FileInfo(sPathToFile)
        Dim nSize As Integer = fInF.Length
        Dim fs As IO.FileStream
        Dim i, j, k, x, m As Integer

        Try
            fs = fInF.OpenRead()
        Catch ex As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Unicode here means UTF-16 little-endian, so each char read by ReadChars takes 2 bytes of
        ' the file.
        Dim bR As New IO.BinaryReader(fs, System.Text.Encoding.Unicode)

        ' The header is 3 bytes, an Int16 and eight Int32 values, 37 bytes in all. nLangName
        ' through nBlockPos3 are used below as absolute section start offsets.
        If IsNothing(clh) Then clh = New LngEditForm.clHeader
        clh.header = bR.ReadBytes(3)
        clh.numVisibleLabels = bR.ReadInt16
        clh.nOfsTextPackVersion = bR.ReadInt32
        clh.nLangName = bR.ReadInt32
        clh.nBlockSpec = bR.ReadInt32
        clh.nBlockPos1 = bR.ReadInt32
        clh.nBlockPos2 = bR.ReadInt32
        clh.nBlockPos3 = bR.ReadInt32
        clh.nEndFilePos = bR.ReadInt32
        clh.unkInt = bR.ReadInt32

        ' The bytes from the end of the header up to nLangName form the version field.
        Dim diff As Integer = clh.nLangName - fs.Position
        clh.TextPackVersion = bR.ReadBytes(diff)

        Dim Spack As Integer = clh.nBlockSpec - clh.nLangName
        ' 0 is SeekOrigin.Begin. Each section is reached by seeking to its absolute header offset,
        ' not by reading on.
        fs.Seek(clh.nLangName, 0)
        ' The language name fills nBlockSpec - nLangName bytes, which is halved to get its length
        ' in UTF-16 chars.
        clh.sLanguage = New String(bR.ReadChars(Spack / 2))

        Dim sLines As String = ""
        i = 0
        ' Each version byte becomes the char with the same code, so byte 65 gives "A".
        For i = 0 To clh.TextPackVersion.Length - 1
            sLines &= ChrW(clh.TextPackVersion(i))
        Next
        clh.TextPkgVers = sLines

        Dim nChars As Integer
        fs.Seek(clh.nBlockSpec, 0)

        ' This local symb shadows the field Me.symb. It is the raw table from nBlockSpec to
        ' nBlockPos1 in table order, and it is used only to build bloks.
        Dim symb As New ArrayList
        nChars = (clh.nBlockPos1 - clh.nBlockSpec) / 2
        Dim chars() As Char = bR.ReadChars(nChars)
        Dim s As String = ""
        For i = 1 To nChars
            ' A NUL char is stored as the integer 0 rather than as a char.
            If chars(i - 1) <> ChrW(0) Then
                symb.Add(chars(i - 1))
            Else
                symb.Add(0)
            End If
        Next

        fs.Seek(clh.nBlockPos1, 0)
        Dim Size As Integer = clh.nBlockPos2 - clh.nBlockPos1
        arrCharBlocksLastIndexes.Clear()
        If Size Mod 4 = 0 Then
            Dim nCharindex As Integer = 0
            For i = 0 To (Size / 4) - 1
                ' Only the last 2 bytes of each 4-byte record are kept. The first 2 are read to
                ' keep the reader aligned.
                Dim b() As Byte = bR.ReadBytes(2)
                Dim value_ As Integer = My.Forms.LngEditForm.GetIntFromBytes(bR.ReadBytes(2))
                If value_ > 0 Then
                    nCharindex += (value_ + 1)
                End If
                arrCharBlocksLastIndexes.Add(value_)
            Next
        Else
            bR.Close()
            fs.Close()
            MsgBox("Wrong format or error. Block Size must MOD 4")
            Exit Sub
        End If

        fs.Seek(clh.nBlockPos2, 0)
        Dim Size_blok As Integer = clh.nBlockPos3 - clh.nBlockPos2
        Dim biArray() As Byte = bR.ReadBytes(Size_blok)
        ' BitArray takes the bits of each byte least significant first, and the loop below
        ' reverses every group of 8. For byte &H80, index 7 is set before the loop and index 0
        ' after it.
        bitarr = New BitArray(biArray)
        Dim lstr As Integer = biArray.Length
        Dim binstr As BitArray
        s = ""
        k = 0
        binstr = New BitArray(8)
        ' binstr collects one byte's 8 bits. When k reaches 7, they are written back in reverse:
        ' position j gets bit i - j.
        For i = 0 To 8 * lstr - 1
            binstr.Set(k, bitarr(i))
            If k = 7 Then
                For j = i - 7 To i
                    bitarr.Set(j, binstr.Item(i - j))

                Next
                k = 0
            Else
                k += 1
            End If
        Next

        fs.Seek(clh.nBlockPos3, 0)
        saLen = New ArrayList
        Dim arrA As ArrayList = New ArrayList
        saBitPos = New ArrayList
        k = 0
        x = 0
        ' Each index record starts with a length byte. A zero length (except the first record and
        ' records after numVisibleLabels) is followed by a 2-byte record number and 1 high byte.
        ' Every other record carries a 3-byte bit position.
        While fs.Position < nSize

            k = k + 1
            Dim BytesValue As Byte = bR.ReadByte
            x = x + BytesValue
            Dim bytesBitPos() As Byte
            Dim posBit As Integer
            Dim posCh As Integer
            ' k counts records from 1. So the first record, and any record past numVisibleLabels,
            ' take the 3-byte form even when its length is zero.
            If BytesValue = 0 AndAlso k > 1 AndAlso k <= clh.numVisibleLabels Then
                posBit = My.Forms.LngEditForm.GetIntFromBytes(bR.ReadBytes(2))
                posCh = My.Forms.LngEditForm.GetIntFromBytes(bR.ReadBytes(1))
                saBitPos.Add(posBit)
                arrA.Add(posCh)
            Else
                bytesBitPos = bR.ReadBytes(3)
                posBit = My.Forms.LngEditForm.GetIntFromBytes(bytesBitPos)
                saBitPos.Add(posBit)
                arrA.Add(0)

            End If

            ' Both record forms take 4 bytes including the length byte. The loop runs to the end
            ' of the file, so records beyond numVisibleLabels are read too.
            saLen.Add(BytesValue)

        End While
        bR.Close()
        fs.Close()
        ' A zero-length record in the visible range refers to another record by its index stored
        ' in saBitPos. It copies that record's bit position and takes the high byte times 256 plus
        ' that record's length. Example: high byte 1 and reference 2, where record 2 has length 40
        ' at bit 1000, gives length 296 at bit 1000. Because i rises, a reference to an earlier
        ' record sees that record's already resolved values.
        For i = 1 To saLen.Count - 1
            If saLen.Item(i) = 0 AndAlso i < clh.numVisibleLabels Then
                saLen.Item(i) = arrA.Item(i) * 256 + saLen.Item(saBitPos(i))
                saBitPos.Item(i) = saBitPos.Item(saBitPos(i))
            End If
        Next
        nChBlockCount = 0
        Dim lastID As Integer = 0
        Dim arr2 As New ArrayList
        Dim countBitLenght As Integer = 0
        ' For each length i from 1 up to the second-to-last entry, arr2 gets a list of all 2^i bit
        ' strings of that length in ascending order. Each list is built by appending 0 and then 1
        ' to each string of the previous length: level 1 is 0, 1 and level 2 is 00, 01, 10, 11.
        For i = 0 To arrCharBlocksLastIndexes.Count - 1
            Dim lastIDj As Integer
            lastIDj = CType(arrCharBlocksLastIndexes.Item(i), Integer)
            ' countBitLenght stays 0 at i = 0 and becomes 1 at i = 1. It is then doubled at every
            ' level, giving 2^i strings.
            If countBitLenght = 0 Then countBitLenght = i
            If i > 0 And i < arrCharBlocksLastIndexes.Count - 1 Then
                j = 0
                Dim arrj As New ArrayList
                countBitLenght = countBitLenght * 2
                For nBit As Integer = 1 To countBitLenght
                    Dim s_ As String = ""
                    If arr2.Count > 0 Then s_ = CType(arr2.Item(arr2.Count - 1), ArrayList).Item(j) & s_
                    If nBit Mod 2 = 0 Then
                        s_ &= "1"
                        j += 1
                    Else
                        s_ &= "0"
                    End If
                    arrj.Add(s_)
                Next
                arr2.Add(arrj)
            End If

            ' A block of lastIDj + 1 table entries starting at lastID takes, in order, the first
            ' codes of the newest arr2 level, so its entries get the lowest codes of that length.
            ' The catch marks an entry bHasSub when reading or assigning symb(j) fails, including
            ' when j is past the end of the table.
            If lastIDj > 0 Then
                bloks(nChBlockCount) = New ArrayList
                Dim bitPosFor8 As ArrayList
                Dim k_ As Integer = 0
                For j = lastID To lastIDj + lastID
                    Dim ch_ As New LngEditForm.ChInfo
                    Try
                        ch_.ch = symb(j)
                        ch_.bHasSub = False
                    Catch ex As Exception
                        ch_.bHasSub = True
                    End Try

                    bitPosFor8 = CType(arr2.Item(arr2.Count - 1), ArrayList)
                    ch_.code = bitPosFor8(k_)
                    k_ += 1
                    bloks(nChBlockCount).Add(ch_)
                Next
                ' lastID moves past this block, so the next block starts at the following table
                ' entry.
                lastID = lastIDj + lastID + 1
                nChBlockCount += 1
            End If
        Next
        Dim bitPos As New ArrayList
        If IsNothing(Me.symb) Then
            Me.symb = New ArrayList
        End If
        Me.symb.Clear()
        Dim firstSymbPos As New ArrayList
        Dim summbit As Integer = 0
        Dim codesbl As Integer = 0
        ' bitPos gets one entry per code length, and firstSymbPos is built over the same range so
        ' the two stay index-aligned. For a non-empty length, the entry counts the bHasSub entries
        ' of its block.
        For i = 0 To arrCharBlocksLastIndexes.Count - 2
            ' For a length with no block, every node at that length is an inner node, so the entry
            ' is summbit, the node count carried from the previous length. summbit then doubles.
            ' Starting from 0 at length 0, summbit becomes 2, so an empty length 1 gets bitPos(1)
            ' = 2 and length 2 then has 4 nodes.
            If arrCharBlocksLastIndexes.Item(i) = 0 Then
                bitPos.Add(summbit)
                If summbit = 0 Then summbit = 1
                summbit = summbit * 2
            Else

                Dim cntSub As Integer = 0
                For i2 = 0 To bloks(codesbl).Count - 1
                    If CType(bloks(codesbl).Item(i2), LngEditForm.ChInfo).bHasSub Then cntSub += 1
                Next
                ' codesbl walks bloks in step with the non-zero entries, since bloks holds only
                ' the lengths that have blocks.
                codesbl += 1
                bitPos.Add(cntSub)
                ' Every node below an inner node of this length is a node of the next length.
                summbit = cntSub * 2


            End If

        Next

        ' Walking the blocks from last to first puts the plain chars of the longest codes at the
        ' front of Me.symb.
        For i2 = Me.nChBlockCount - 1 To 0 Step -1

            For j = 0 To bloks(i2).Count - 1
                Dim cc As LngEditForm.ChInfo
                cc = CType(bloks(i2).Item(j), LngEditForm.ChInfo)
                If cc.bHasSub = False Then
                    Me.symb.Add(cc.ch)

                End If
            Next
        Next

        Dim cntch As Integer = 0
        For i = 0 To arrCharBlocksLastIndexes.Count - 2
            ' firstSymbPos(len) is the position in Me.symb of the first plain char of that length's
            ' block. It is 0 when the block has none.
            If arrCharBlocksLastIndexes.Item(i) = 0 Then
                firstSymbPos.Add(0)

            Else

                For j = 0 To bloks(cntch).Count - 1
                    Dim ch_ As LngEditForm.ChInfo
                    Dim htodo As Boolean

                    ch_ = CType(bloks(cntch).Item(j), LngEditForm.ChInfo)
                    htodo = False
                    ' This scan checks whether the block has any plain entry at all. A block made
                    ' only of bHasSub entries gets 0.
                    For kk = 0 To bloks(cntch).Count - 1
                        Dim ch2 As LngEditForm.ChInfo
                        ch2 = CType(bloks(cntch).Item(kk), LngEditForm.ChInfo)
                        If ch2.bHasSub = False Then
                            htodo = True
                            Exit For
                        End If
                    Next

                    If htodo = False Then
                        firstSymbPos.Add(0)
                        Exit For
                    End If

                    If ch_.bHasSub = False Then
                        Dim c As Char = ch_.ch
                        ' The position is found by searching Me.symb for the char's value, so the
                        ' first occurrence is taken. GoTo OK leaves both loops once it is
                        ' recorded.
                        For k = 0 To Me.symb.Count - 1
                            If Me.symb(k) = c Then
                                firstSymbPos.Add(k)
                                GoTo OK
                            End If
                        Next
                        Exit For

                    End If

                Next
OK:
                cntch += 1
            End If

        Next

        ' The list is cleared only here, after all the tables are built.
        listv.Items.Clear()
        m = clh.numVisibleLabels
        Dim nC As Integer = 0
        Me.tsPB.Maximum = m - 2
        Me.tsPB.Value = 0
        listv.BeginUpdate()
        ' Labels 1 to numVisibleLabels - 1 are decoded from records 1 onward. Record 0 is not
        ' shown.
        For k = 0 To m - 2
            nC = saBitPos.Item(k + 1)
            Dim bytePos As Integer = nC / 8
            Dim bitInBytePos As Integer = nC Mod 8
            Dim cs As Char

            s = ""
            Dim stoped As Boolean = False
            ' Each pass decodes one char by walking a code bit by bit from nC. The text ends when
            ' it has saLen chars or the bit stream runs out.
            While s.Length < saLen.Item(k + 1) AndAlso Not stoped
                Dim i2 As Integer = 1
                Dim sum As Integer = 0
                Try
                    ' A True bit converts to -1 in VB, so multiplying by -1 gives 1.
                    sum = bitarr(nC) * -1
                Catch ex As Exception

                End Try
                ' At length i2, a code value below bitPos(i2) is a prefix of a longer code, so one
                ' more bit is read. Otherwise the char is Me.symb(firstSymbPos(i2) + sum -
                ' bitPos(i2)). For example, with bitPos(1) = 1, a first bit of 1 stops at once.
                While sum < bitPos.Item(i2)
                    nC = nC + 1
                    sum = sum << 1
                    Try
                        sum = sum + bitarr(nC) * -1
                    Catch ex As Exception
                        ' Reading past the end of bitarr stops this label after the current char.
                        stoped = True
                        i2 += 1
                        Exit While
                    End Try

                    i2 = i2 + 1
                End While
                Dim indexForSymb As Integer = 0
                Try
                    ' A length past the end of firstSymbPos falls back to position 0.
                    indexForSymb = firstSymbPos.Item(i2)
                Catch ex As Exception
                    indexForSymb = 0
                End Try


                ' Example: with bitPos(1) = 1, bitPos(2) = 1 and firstSymbPos(2) = 3, the bits 01
                ' give sum 1 at length 2 and pick Me.symb(3 + 1 - 1), which is Me.symb(3).
                cs = CType(Me.symb.Item(indexForSymb + sum - bitPos.Item(i2)), Char)

                s = s & cs
                ' The inner loop leaves nC on the last bit of the code, so this moves to the first
                ' bit of the next one.
                nC = nC + 1

            End While
            SarrText.Add(s)
            Dim sCDia As String = ""
            If Not isInHex Then
                sCDia = (k + 1).ToString
            Else
                sCDia = (k + 1).ToString("X")
            End If

            ' The item key is always the decimal label number, whatever isInHex says. The
            ' change-list handlers find rows by this key.
            Dim lvitm = listv.Items.Add((k + 1).ToString, sCDia, "")
            lvitm.Tag = k + 1
            lvitm.SubItems.Add(s)
            lvitm.SubItems.Add("")
            Me.tsPB.Value = k
            ' DoEvents keeps the form responsive and the progress bar painted during a long
            ' decode.
            Application.DoEvents()
        Next
        listv.EndUpdate()
        Me.tsPB.Value = 0
    End Sub

    Private Sub CompareFilesDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CompareFilesDlg_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Keeps the progress bar 50 pixels narrower than the form.
        Me.tsPB.Size = New Size(Me.Size.Width - 50, Me.tsPB.Size.Height)
    End Sub

    ''' <summary>
    ''' Mirrors the lv1 selection onto lv2 by index. The partner's handler is detached first so the
    ''' change does not mirror back. When nothing is selected, Item(0) throws and the catch only
    ''' reattaches the handler.
    ''' </summary>
    Private Sub lv1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.SelectedIndexChanged
        Try
            RemoveHandler lv2.SelectedIndexChanged, AddressOf lv2_SelectedIndexChanged
            lv2.SelectedIndices.Clear()
            lv2.SelectedIndices.Add(lv1.SelectedIndices.Item(0))

            lv2.EnsureVisible(lv1.SelectedIndices.Item(0))

            AddHandler lv2.SelectedIndexChanged, AddressOf lv2_SelectedIndexChanged
        Catch ex As Exception
            AddHandler lv2.SelectedIndexChanged, AddressOf lv2_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Same as lv1_SelectedIndexChanged with the two lists swapped.
    ''' </summary>
    Private Sub lv2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv2.SelectedIndexChanged
        Try
            RemoveHandler lv1.SelectedIndexChanged, AddressOf lv1_SelectedIndexChanged
            lv1.SelectedIndices.Clear()
            lv1.SelectedIndices.Add(lv2.SelectedIndices.Item(0))

            lv1.EnsureVisible(lv2.SelectedIndices.Item(0))

            AddHandler lv1.SelectedIndexChanged, AddressOf lv1_SelectedIndexChanged
        Catch ex As Exception
            AddHandler lv1.SelectedIndexChanged, AddressOf lv1_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Writes the rows of listVDif to an XML file chosen by the user. The file has a Changes root
    ''' with one child per row: its ID attribute is the row's label number and its text is the row's
    ''' second column. With bCheckSupport, only checked rows are written. The default name joins
    ''' stadd with the texts of the first two labels of listVFile, so listVFile needs at least two
    ''' items.
    ''' </summary>
    Private Sub SaveChanges(ByVal listVFile As ListView, ByVal listVDif As ListView, ByVal stadd As String, Optional ByVal bCheckSupport As Boolean = False)
        Me.SaveFileDialog1.FileName = "Changes_" & stadd & "_" & listVFile.Items.Item(0).SubItems(1).Text & "_" & listVFile.Items.Item(1).SubItems(1).Text
        Me.SaveFileDialog1.Filter = "XML|*.xml"
        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim xmls As XmlDocument = New XmlDocument()
            Dim xmlnd As XmlNode
            Dim ele As XmlNode
            xmlnd = xmls.AppendChild(xmls.CreateElement("Changes"))
            Dim lvi As ListViewItem
            Dim att As XmlAttribute
            Dim nLabels As Integer = 0
            Dim nLabelsAll As Integer = 0
            Dim bFlCh As Boolean

            Me.tsPB.Maximum = listVDif.Items.Count
            Me.tsPB.Value = 0
            For Each lvi In listVDif.Items
                Application.DoEvents()
                nLabelsAll += 1
                bFlCh = True
                If bCheckSupport Then
                    If lvi.Checked = False Then bFlCh = False
                End If
                If bFlCh Then
                    nLabels += 1
                    ele = xmlnd.AppendChild(xmls.CreateElement("字串"))
                    att = xmls.CreateAttribute("ID")
                    att.Value = lvi.Tag
                    ele.Attributes.Append(att)
                    ele.InnerText = lvi.SubItems(1).Text
                End If
                ' nLabelsAll counts every row, written or skipped, so the bar reaches its maximum
                ' at the end.
                Me.tsPB.Value = nLabelsAll
                Application.DoEvents()
            Next
            xmls.Save(Me.SaveFileDialog1.FileName)
            MsgBox("保存文件." & "  " & nLabels & " label(s)", MsgBoxStyle.Information, "语言包编辑软件_zenlalia (Changes)")
            Me.tsPB.Maximum = 0
            Me.tsPB.Value = 0
        End If
    End Sub

    Private Sub btnSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave1.Click
        Me.SaveChanges(lv1, lvChanges1, "F1")
    End Sub

    Private Sub btnSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave2.Click
        Me.SaveChanges(lv2, lvChanges2, "F2")
    End Sub

    ''' <summary>
    ''' Rows are matched by position, not by label number, so both lists must have the same count.
    ''' Each change list gets the other file's text. lvChanges1 holds file 2's text for each
    ''' differing label and lvChanges2 holds file 1's, so saving from lvChanges1 exports file 2's
    ''' wording with a default name built from file 1's labels.
    ''' </summary>
    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click
        If Me.lv1.Items.Count > 0 AndAlso Me.lv2.Items.Count > 0 Then
            If Me.lv1.Items.Count <> Me.lv2.Items.Count Then
                MsgBox("Different Labels Count !!!" & Chr(13) & Chr(10) & "Please use this tool for compare equals languages and equals language editions!", MsgBoxStyle.Exclamation, "字串编辑软件_zenlalia")
            Else
                Me.lvChanges1.Items.Clear()
                Me.lvChanges2.Items.Clear()
                Me.tb1.Text = ""
                Me.tb2.Text = ""
                Dim item1_, item2_ As String
                Dim lvit1, lvit2_ As ListViewItem
                Me.tsPB.Maximum = Me.lv1.Items.Count
                Me.tsPB.Value = 0
                Me.lvChanges1.BeginUpdate()
                Me.lvChanges2.BeginUpdate()
                For i = 0 To Me.lv1.Items.Count - 1
                    item1_ = Me.lv1.Items.Item(i).SubItems(1).Text
                    item2_ = Me.lv2.Items.Item(i).SubItems(1).Text
                    If Not item1_.Equals(item2_) Then
                        Dim sDia As String = ""
                        If Not isInHex Then
                            sDia = (i + 1).ToString
                        Else
                            sDia = (i + 1).ToString("X")
                        End If
                        lvit1 = Me.lvChanges1.Items.Add((i + 1).ToString, sDia, "")
                        lvit1.Tag = i + 1

                        lvit1.SubItems.Add(item2_)
                        lvit2_ = Me.lvChanges2.Items.Add((i + 1).ToString, sDia, "")
                        lvit2_.Tag = i + 1


                        lvit2_.SubItems.Add(item1_)
                    End If
                    Me.tsPB.Value = i + 1
                    Application.DoEvents()
                Next
                Me.lvChanges1.EndUpdate()
                Me.lvChanges2.EndUpdate()
                Me.tsPB.Value = 0
                ' All the save and check buttons are enabled only when at least one label differs.
                If Me.lvChanges1.Items.Count > 0 Then
                    Me.btnSave1.Enabled = True
                    Me.btnSave2.Enabled = True
                    Me.btnSaveChk1.Enabled = True
                    Me.btnSaveChk2.Enabled = True
                    Me.btnChAll1.Enabled = True
                    Me.btnUnChAll1.Enabled = True
                    Me.btnChAll2.Enabled = True
                    Me.btnUnChAll2.Enabled = True
                Else
                    Me.btnSave1.Enabled = False
                    Me.btnSave2.Enabled = False
                    Me.btnSaveChk1.Enabled = False
                    Me.btnSaveChk2.Enabled = False
                    Me.btnChAll1.Enabled = False
                    Me.btnUnChAll1.Enabled = False
                    Me.btnChAll2.Enabled = False
                    Me.btnUnChAll2.Enabled = False
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the selection like the lv1 handler, shows both texts of the selected difference and
    ''' selects that label in lv1. Items.Find matches an item's key, which LoadLngFile set to the
    ''' decimal label number also stored in Tag. The inner catch ignores a label that is not found.
    ''' </summary>
    Private Sub lvChanges1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvChanges1.SelectedIndexChanged
        Try
            RemoveHandler lvChanges2.SelectedIndexChanged, AddressOf lvChanges2_SelectedIndexChanged
            lvChanges2.SelectedIndices.Clear()
            lvChanges2.SelectedIndices.Add(lvChanges1.SelectedIndices.Item(0))

            lvChanges2.EnsureVisible(lvChanges1.SelectedIndices.Item(0))
            AddHandler lvChanges2.SelectedIndexChanged, AddressOf lvChanges2_SelectedIndexChanged
            Me.tb1.Text = Me.lvChanges1.SelectedItems(0).SubItems(1).Text
            Me.tb2.Text = Me.lvChanges2.SelectedItems(0).SubItems(1).Text
            Try
                Me.lv1.Items.Find(lvChanges1.SelectedItems.Item(0).Tag, False)(0).Selected = True
                Me.lv1.Items.Find(lvChanges1.SelectedItems.Item(0).Tag, False)(0).Focused = True
                Me.lv1.Items.Find(lvChanges1.SelectedItems.Item(0).Tag, False)(0).EnsureVisible()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            AddHandler lvChanges2.SelectedIndexChanged, AddressOf lvChanges2_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of lvChanges1_SelectedIndexChanged; it also selects the label in lv1.
    ''' </summary>
    Private Sub lvChanges2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvChanges2.SelectedIndexChanged
        Try
            RemoveHandler lvChanges1.SelectedIndexChanged, AddressOf lvChanges1_SelectedIndexChanged

            lvChanges1.SelectedIndices.Clear()
            lvChanges1.SelectedIndices.Add(lvChanges2.SelectedIndices.Item(0))

            lvChanges1.EnsureVisible(lvChanges2.SelectedIndices.Item(0))
            AddHandler lvChanges1.SelectedIndexChanged, AddressOf lvChanges1_SelectedIndexChanged

            Me.tb2.Text = Me.lvChanges2.SelectedItems(0).SubItems(1).Text
            Me.tb1.Text = Me.lvChanges1.SelectedItems(0).SubItems(1).Text
            Try
                Me.lv1.Items.Find(lvChanges2.SelectedItems.Item(0).Tag, False)(0).Selected = True
                Me.lv1.Items.Find(lvChanges2.SelectedItems.Item(0).Tag, False)(0).Focused = True
                Me.lv1.Items.Find(lvChanges2.SelectedItems.Item(0).Tag, False)(0).EnsureVisible()
            Catch ex As Exception
            End Try

        Catch ex As Exception

            AddHandler lvChanges1.SelectedIndexChanged, AddressOf lvChanges1_SelectedIndexChanged
        End Try
    End Sub

    Private Sub btnSaveChk1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChk1.Click
        Me.SaveChanges(lv1, lvChanges1, "F1", True)
    End Sub

    Private Sub btnSaveChk2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChk2.Click
        Me.SaveChanges(lv2, lvChanges2, "F2", True)
    End Sub

    ''' <summary>
    ''' Checks every row, so a later checked-only save writes them all. The three handlers below set
    ''' or clear the marks in the same way.
    ''' </summary>
    Private Sub btnChAll1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChAll1.Click
        Dim lvit As ListViewItem
        For Each lvit In Me.lvChanges1.Items
            lvit.Checked = True
        Next
    End Sub

    Private Sub btnUnChAll1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnChAll1.Click
        Dim lvit As ListViewItem
        For Each lvit In Me.lvChanges1.Items
            lvit.Checked = False
        Next
    End Sub

    Private Sub btnChAll2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChAll2.Click
        Dim lvit As ListViewItem
        For Each lvit In Me.lvChanges2.Items
            lvit.Checked = True
        Next
    End Sub

    Private Sub btnUnChAll2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnChAll2.Click
        Dim lvit As ListViewItem
        For Each lvit In Me.lvChanges2.Items
            lvit.Checked = False
        Next
    End Sub
End Class
