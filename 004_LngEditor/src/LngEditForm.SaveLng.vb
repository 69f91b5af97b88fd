' Writes the edited label set back to a binary .lng file, optionally after rebuilding the
' canonical Huffman code tables from all label texts first. Save either asks for a path and passes
' it to SaveAsLng or SaveAsTxt by the chosen filter, or backs up the current file to a timestamped
' .bak and overwrites it. SaveAsLng opens the stream and hands it to SaveBin. SaveBin encodes the
' labels into one bit stream, then writes the header offsets, language, character table, zone
' table, packed bits and label table in that order. AddChars adds extra characters to the table
' rebuild and is cleared after each save.
Imports System.IO
Imports System.Text
Partial Public Class LngEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extra characters that are added to the label texts when the code table is rebuilt, so they
    ''' get codes even if no label uses them yet; SaveBin and SaveAsLng both reset it to Nothing.
    ''' </summary>
    Public Property AddChars As String
        Get
            Return sAdd_
        End Get
        Set(value As String)
            sAdd_ = value
        End Set
    End Property

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        ' Clearing the name stops the dialog from offering the previously opened file.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Lng|*.lng|*.bak|*.bak|*.*|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            LoadLngFile(OpenFileDialog1.FileName)
        End If
    End Sub


    Private Sub SaveasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveasToolStripMenuItem.Click
        Save()
    End Sub
    Private Sub Save(Optional bDlg As Boolean = True)
        If bDlg Then
            SaveFileDialog1.FileName = sFileNameShort
            SaveFileDialog1.Filter = "LNG(*.lng)|*.lng|TXT(*.txt)|*.txt"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' FilterIndex is 1-based and follows the order of the Filter string: 1 is LNG, 2
                ' is TXT.
                If SaveFileDialog1.FilterIndex = 1 Then
                    SaveAsLng(SaveFileDialog1.FileName)
                End If
                If SaveFileDialog1.FilterIndex = 2 Then
                    SaveAsTxt(SaveFileDialog1.FileName)
                End If
            End If
        Else
            Dim fi As New FileInfo(sFileName)
            Dim extension As String = fi.Extension
            Dim strFileNameR As String = Path.GetFileNameWithoutExtension(fi.Name)
            ' The backup keeps the base name and adds a six-digit date and six-digit time, so
            ' text.lng gets a copy named text_ddMMyy_HHmmss.bak in the same folder; CopyTo with
            ' True overwrites a backup of the same name.
            Dim sD As String = DateTime.Now.ToString("_ddMMyy_HHmmss")
            strFileNameR = strFileNameR + sD + ".bak"
            fi.CopyTo(sFileName.Replace(fi.Name, strFileNameR), True)
            SaveAsLng(sFileName)
        End If
    End Sub

    Private Sub SaveBin(fs As FileStream)
        Dim bw As New BinaryWriter(fs, System.Text.Encoding.Unicode)
        Dim CharBlockList As New ArrayList
        Dim charTextOFFSETList As New ArrayList
        Dim labelLengthList As New ArrayList
        Dim bitsArr() As Boolean
        Dim bitscol As BitArray
        Dim bitsByte As BitArray
        Dim bytesByte(0) As Byte
        Dim TextOFFSET As Integer = 0
        Dim nByteBitsLenBufer As Integer
        Dim nHeadlen As Integer
        Dim row As Integer
        Dim numberZones As Integer
        ' Rebuilds the zones in bloks and the last-index list from scratch, so the texts are
        ' encoded with fresh codes.
        If isHaffmanAdditional Then
            Dim litera As New CanonicalHaffmanClass(Me)
            Dim arr = CType(SarrText.Clone, ArrayList)
            If Not IsNothing(AddChars) AndAlso AddChars.Length > 0 Then
                arr.Add(AddChars)
            End If
            Dim res = litera.Main(arr)
            AddChars = Nothing
            arrCharBlocksLastIndexes.Clear()
            nChBlockCount = 0

            Dim block As CharAndBitsCode
            ' The zone count comes from the numberBlok of the final result entry, so res must end
            ' with an entry of the highest zone.
            block = res(res.Count - 1)
            numberZones = block.numberBlok
            Dim countBlocks As Integer = 0
            Dim countBsub As Integer = 0
            For i As Integer = 1 To numberZones
                Dim ItemList As New ArrayList
                Dim bFound As Boolean = False
                For chnk As Integer = 0 To res.Count - 1
                    Dim chnkCodedSymbol As CharAndBitsCode = res(chnk)
                    If chnkCodedSymbol.numberBlok = i Then
                        Dim ci As New ChInfo
                        ci.code = chnkCodedSymbol.bitsCode
                        ci.bHasSub = True
                        ci.ch = vbNullChar
                        ' Entries whose code is the text NULL become placeholders: they keep a
                        ' slot in the zone and are written as 0 in the character table, but never
                        ' match a label character.
                        If Not chnkCodedSymbol.bitsCode.Equals("NULL") Then
                            bFound = True
                            ci.bHasSub = False
                            ci.ch = chnkCodedSymbol.symbl
                        End If

                        ItemList.Add(ci)
                    End If
                Next
                ' A zone with only placeholders is not stored in bloks; it still gets a last-index
                ' entry of 0 so the zone table keeps one row per zone.
                If Not bFound Then
                    arrCharBlocksLastIndexes.Add(0)
                Else
                    bloks(countBlocks) = ItemList
                    countBsub = ItemList.Count
                    nChBlockCount += 1

                    countBlocks += 1
                    arrCharBlocksLastIndexes.Add(countBsub - 1)
                End If
            Next
        End If
        ' Encodes rows 0 to numVisibleLabels - 2, so the file holds numVisibleLabels - 1 labels.
        For row = 0 To clh.numVisibleLabels - 2
            Dim label As String = SarrText(row)
            Dim haffmans As String = ""
            For Each ch As Char In label
                ' Linear search over every stored zone; a character with no code adds no bits,
                ' although the label length still counts it.
                For numblock = 0 To nChBlockCount - 1
                    For charindex = 0 To bloks(numblock).Count - 1
                        Dim ci As ChInfo = bloks(numblock)(charindex)
                        If Not ci.bHasSub AndAlso ci.ch = ch Then
                            haffmans = haffmans + ci.code
                        End If
                    Next
                Next
            Next
            labelLengthList.Add(label.Length)
            ' The offset is in bits from the start of the stream; labels with 13 and 20 code bits
            ' get offsets 0 and 13.
            charTextOFFSETList.Add(TextOFFSET)
            For bitIndex As Integer = 0 To haffmans.Length - 1
                If haffmans(bitIndex) = "0" Then
                    CharBlockList.Add(False)
                Else
                    CharBlockList.Add(True)
                End If
            Next
            TextOFFSET += haffmans.Length
        Next

        bitsArr = CType(CharBlockList.ToArray(GetType(Boolean)), Boolean())

        ' ReDim takes an upper bound, so 13 bits become 13 + 3 + 1 = 17: two full bytes plus one
        ' spare false bit.
        nHeadlen = (bitsArr.Length) Mod 8
        If nHeadlen > 0 Then
            ReDim Preserve bitsArr(bitsArr.Length + (8 - nHeadlen))
        End If
        bitscol = New BitArray(bitsArr)

        ' The Double quotient is rounded to Integer, so 17 / 8 gives 2 and the spare bit stays out
        ' of the byte loop.
        Dim nBytes As Integer = bitscol.Length / 8
        nByteBitsLenBufer = 0
        bitsByte = New BitArray(8)
        Try
            For bitIndex As Integer = 0 To 8 * nBytes - 1

                Try
                    bitsByte(nByteBitsLenBufer) = bitscol(bitIndex)
                Catch ex As Exception
                    bitsByte(nByteBitsLenBufer) = False
                End Try

                ' After each group of 8 bits the group is written back reversed, so the first code
                ' bit lands in the highest bit of its byte once BitArray.CopyTo packs index 0 as
                ' the low bit; bits 1,0,0,0,0,0,0,0 become 0x80.
                If nByteBitsLenBufer = 7 Then
                    For byteBitIndex As Integer = bitIndex - 7 To bitIndex
                        bitscol(byteBitIndex) = bitsByte(bitIndex - byteBitIndex)
                    Next
                    nByteBitsLenBufer = 0
                Else
                    nByteBitsLenBufer += 1
                End If
            Next
        Catch ex As Exception

        End Try
        ReDim bytesByte(nBytes - 1)
        ' When a spare bit is left, nBytes bytes are too few and CopyTo throws. The retry uses
        ' nBytes + 1 bytes.
        Try
            bitscol.CopyTo(bytesByte, 0)
        Catch ex As Exception
            ReDim bytesByte(nBytes)
            bitscol.CopyTo(bytesByte, 0)

            ' The spare bit is always false, so the extra byte is normally 0 and is dropped,
            ' leaving exactly the padded byte count.
            If bytesByte(bytesByte.Length - 1) = 0 Then
                ReDim Preserve bytesByte(bytesByte.Length - 2)
            End If
        End Try

        ' Two bytes per entry, placeholders included, matching the Char or 0S written for each
        ' entry below.
        Dim charTableLen As Integer = 0

        For numblock = 0 To nChBlockCount - 1

            Dim charBlock As ArrayList = bloks(numblock)
            For charindex = 0 To charBlock.Count - 1
                charTableLen += 2
            Next
        Next

        ' Starts with 4 for the leading zero Integer; each label takes a 4-byte entry, and a label
        ' over 255 characters also gets a 4-byte overflow entry.
        Dim labelTableSize As Integer = 4
        For lbelindex = 0 To labelLengthList.Count - 1
            If labelLengthList(lbelindex) <= 255 Then
                labelTableSize += 4
            Else
                labelTableSize += 8
            End If
        Next
        ' mem is where the version data begins, right after the fixed header fields and eight
        ' 4-byte values; each offset written below adds the size of the section before it.
        Dim mem As Integer = clh.header.Length + 2 + 4 + 4 + 4 + 4 + 4 + 4 + 4 + 4
        bw.Write(clh.header)
        bw.Write(clh.numVisibleLabels)
        ' In order, these are the starts of the version, language, character table, zone table,
        ' bit stream and label table, and then the end of the file.
        bw.Write(mem)
        bw.Write(mem + clh.TextPackVersion.Length)
        bw.Write(mem + clh.TextPackVersion.Length + clh.sLanguage.Length * 2)
        bw.Write(mem + clh.TextPackVersion.Length + clh.sLanguage.Length * 2 + charTableLen)
        bw.Write(mem + clh.TextPackVersion.Length + clh.sLanguage.Length * 2 + charTableLen + arrCharBlocksLastIndexes.Count * 4)
        bw.Write(mem + clh.TextPackVersion.Length + clh.sLanguage.Length * 2 + charTableLen + arrCharBlocksLastIndexes.Count * 4 + bytesByte.Length)
        bw.Write(mem + clh.TextPackVersion.Length + clh.sLanguage.Length * 2 + charTableLen + arrCharBlocksLastIndexes.Count * 4 + bytesByte.Length + labelTableSize)
        bw.Write(clh.unkInt)
        bw.Write(clh.TextPackVersion)
        For i As Integer = 0 To clh.sLanguage.Length - 1
            bw.Write(clh.sLanguage(i))
        Next
        ' The character table lists every zone in order, so a zone's entries start at the byte
        ' offset recorded for it in the zone table.
        For numblock As Integer = 0 To nChBlockCount - 1

            Dim block As ArrayList = bloks(numblock)
            For charindex As Integer = 0 To block.Count - 1
                Dim ci As ChInfo = block(charindex)

                If ci.bHasSub Then
                    bw.Write(0S)
                Else
                    bw.Write(ci.ch)
                End If
            Next
        Next

        Dim nOffset As Short = 0
        tsPB.Maximum = arrCharBlocksLastIndexes.Count
        tsPB.Value = 0
        ' Each zone writes a Short byte offset and its Short last index; for last indexes 3, 0, 1
        ' the rows are (0,3), (0,0), (8,1), and the running offset ends at 12.
        For row = 0 To arrCharBlocksLastIndexes.Count - 1
            tsPB.Value = row
            Dim nBlockLen As Short
            If arrCharBlocksLastIndexes(row) = 0 Then
                nBlockLen = 0
            Else
                nBlockLen = arrCharBlocksLastIndexes(row)
            End If
            ' An empty zone writes offset 0 and keeps the running offset for the zones after it.
            bw.Write(If(nBlockLen = 0, 0S, nOffset))
            bw.Write(nBlockLen)
            If arrCharBlocksLastIndexes(row) > 0 Then
                nOffset = nOffset + (arrCharBlocksLastIndexes(row) + 1) * 2

            End If
            ' DoEvents lets the progress bar repaint while the loop runs on the UI thread.
            Application.DoEvents()
        Next

        bw.Write(bytesByte)

        ' A zero Integer precedes the label entries and is counted in labelTableSize.
        Dim nmbFisrtpart As Integer = 0
        bw.Write(nmbFisrtpart)
        Dim labelsStringLens As New ArrayList
        Dim labelsStringsoffsetList As New ArrayList
        Dim arrBigElem As Integer = 0
        tsPB.Maximum = labelLengthList.Count
        tsPB.Value = 0
        For labelIndex = 0 To labelLengthList.Count - 1
            tsPB.Value = labelIndex

            ' Short entry: one length byte, then the bit offset in three bytes.
            If labelLengthList(labelIndex) <= 255 Then
                Dim lengthByte As Byte = labelLengthList(labelIndex)
                bw.Write(lengthByte)
                Dim bytesString() As Byte
                Dim TextOFFSET_Write As Integer
                TextOFFSET_Write = charTextOFFSETList(labelIndex)

                bytesString = BitConverter.GetBytes(TextOFFSET_Write)
                ' Only the first three bytes of the Integer are kept, so bit offsets must stay
                ' below 2^24.
                ReDim Preserve bytesString(2)
                bw.Write(bytesString)
            Else
                arrBigElem += 1
                Dim lengthByte As Byte = 0
                bw.Write(lengthByte)
                Dim Lwrite As Byte
                ' Long entry: a zero length byte marks it, then a Short equal to the label count
                ' plus this label's 1-based ordinal among long labels, then the length divided by
                ' 256; lengths of 65536 or more overflow the Byte.
                Lwrite = Math.Floor(labelLengthList(labelIndex) / 256)
                Dim beforewrite As Short
                beforewrite = labelLengthList.Count + arrBigElem
                bw.Write(beforewrite)
                bw.Write(Lwrite)
                labelsStringsoffsetList.Add(charTextOFFSETList(labelIndex))
                labelsStringLens.Add(labelLengthList(labelIndex))

            End If
            Application.DoEvents()
        Next
        Dim L As Integer
        Dim j As Integer
        Dim SetString As Integer

        tsPB.Maximum = labelsStringLens.Count
        tsPB.Value = 0
        For i As Integer = 0 To labelsStringLens.Count - 1
            tsPB.Value = i
            j = labelLengthList.Count + i

            ' Recovers the length modulo 256: for 300, 1 * 256 - 300 = -44, which is negated to
            ' 44, and together with the high byte 1 from the main entry gives back 300.
            L = Math.Floor(labelsStringLens(i) / 256)
            L = L * 256 - labelsStringLens(i)
            If L > 0 Then
                L = 256 - L
            Else
                L = L * (-1)
            End If
            Dim b As Byte
            b = L
            bw.Write(b)
            SetString = labelsStringsoffsetList(i)
            Dim bytesString() As Byte
            bytesString = BitConverter.GetBytes(SetString)
            ReDim Preserve bytesString(2)
            bw.Write(bytesString)
            Application.DoEvents()
        Next

        ' Clears the item icons in the label list after writing.
        For Each items As ListViewItem In lvLabels.Items
            items.ImageIndex = -1
        Next
        lvLabels.Refresh()
        bw.Close()
    End Sub
    Private Sub SaveAsLng(sf As String)
        Dim fi As New FileInfo(sf)
        Dim fs As FileStream
        Try
            ' If the file cannot be created, the user is told and nothing is written.
            fs = fi.Create
        Catch ex As Exception
            MsgBox("File is locked by enather process", vbExclamation)
            Return
        End Try
        ' Finally closes the stream even if SaveBin throws; in that case the exception propagates
        ' and the success steps below are skipped.
        Try
            SaveBin(fs)
        Finally
            fs.Close()
        End Try

        ' These steps run only after a complete write: reset progress, confirm, disable the
        ' save-changes item and clear AddChars.
        tsPB.Value = 0
        MsgBox("保存文件", vbInformation, "语言包编辑器_青石工作室")
        SaveChangesToolStripMenuItem.Enabled = False
        AddChars = Nothing
    End Sub

End Class
