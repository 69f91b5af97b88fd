Imports System.IO

''' <summary>
''' Opens, shows and saves a T9 word file (WDB), and opens T9AdditionalForm on its blocks. The
''' layout is the one T9AdditionalForm's sizes imply:
''' - header, 58 bytes of little-endian UInt16 values: offset 0 the char count N, offsets 2-21 the
'''   ten block sizes, offsets 22-41 the ten blocks' fill offsets, offsets 42-57 kept as read;
''' - then the char table: N UTF-16LE chars;
''' - then the ten blocks, each of its size. A block's first fill bytes hold its words one after
'''   another, each letter as one byte (its 1-based position in the char table), each word ended
'''   by a 0 byte.
''' </summary>
Public Class T9Form

    Private header_(57) As Byte
    Private AllChars_ As String = ""
    ' Parallel lists indexed by block, as T9AdditionalForm takes them: the word list, the bytes
    ' and the fill offset of each block.
    Private WordsBlockCount_ As New ArrayList
    Private BodyBytes_ As New ArrayList
    Private BodyBytesCurrOfs_ As New ArrayList

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            LoadWdb(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub LoadWdb(ByVal sPathToFile As String)
        Dim data() As Byte = File.ReadAllBytes(sPathToFile)
        Array.Copy(data, header_, 58)
        Dim nChars As Integer = BitConverter.ToUInt16(data, 0)
        AllChars_ = System.Text.Encoding.Unicode.GetString(data, 58, nChars * 2)

        WordsBlockCount_.Clear()
        BodyBytes_.Clear()
        BodyBytesCurrOfs_.Clear()
        Dim nPos As Integer = 58 + nChars * 2
        For i As Integer = 0 To 9
            Dim nSize As Integer = BitConverter.ToUInt16(data, 2 + i * 2)
            Dim nFill As Integer = BitConverter.ToUInt16(data, 22 + i * 2)
            Dim arr(nSize - 1) As Byte
            Array.Copy(data, nPos, arr, 0, nSize)
            nPos += nSize

            Dim words As New ArrayList
            Dim word As String = ""
            For j As Integer = 0 To nFill - 1
                If arr(j) = 0 Then
                    words.Add(word)
                    word = ""
                Else
                    word &= AllChars_.Chars(arr(j) - 1)
                End If
            Next
            WordsBlockCount_.Add(words)
            BodyBytes_.Add(arr)
            BodyBytesCurrOfs_.Add(nFill)
        Next
        Me.Text = "T9 (WDB) : " & sPathToFile
        ShowWdb()
    End Sub

    Private Sub ShowWdb()
        tbChars.Text = AllChars_
        lvBlocks.Items.Clear()
        For i As Integer = 0 To BodyBytes_.Count - 1
            Dim arr() As Byte = BodyBytes_(i)
            Dim words As ArrayList = WordsBlockCount_(i)
            Dim lvi As ListViewItem = lvBlocks.Items.Add(CStr(i + 1))
            lvi.SubItems.Add(CStr(arr.Length))
            lvi.SubItems.Add(CStr(BodyBytesCurrOfs_(i)))
            lvi.SubItems.Add(CStr(words.Count))
            lvi.SubItems.Add(String.Join(" ", words.ToArray()))
        Next
        btnBlocks.Enabled = True
        btnSave.Enabled = True
    End Sub

    Private Sub btnBlocks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlocks.Click
        Dim dlg As New T9AdditionalForm
        dlg.WordsBlockCount = WordsBlockCount_
        ' Apply replaces the arrays in this list with new zeroed ones, so the dialog gets a copy and
        ' Cancel keeps the old arrays.
        dlg.BodyBytes = New ArrayList(BodyBytes_)
        dlg.BodyBytesCurrOfs = BodyBytesCurrOfs_
        dlg.AllChars = AllChars_
        If dlg.ShowDialog() = DialogResult.OK Then
            For i As Integer = 0 To BodyBytes_.Count - 1
                Dim arrNew() As Byte = dlg.BodyBytes(i)
                ' Apply keeps at least the fill offset plus 64 bytes, so the words always fit.
                Array.Copy(BodyBytes_(i), arrNew, BodyBytesCurrOfs_(i))
                BodyBytes_(i) = arrNew
            Next
            ShowWdb()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            SaveWdb(SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub SaveWdb(ByVal sPathToFile As String)
        Dim bw As New BinaryWriter(New FileStream(sPathToFile, FileMode.Create), System.Text.Encoding.Unicode)
        bw.Write(CUShort(AllChars_.Length))
        For Each arr() As Byte In BodyBytes_
            bw.Write(CUShort(arr.Length))
        Next
        For Each nFill As Integer In BodyBytesCurrOfs_
            bw.Write(CUShort(nFill))
        Next
        bw.Write(header_, 42, 16)
        bw.Write(AllChars_.ToCharArray())
        For Each arr() As Byte In BodyBytes_
            bw.Write(arr)
        Next
        ' Closing the writer also closes the file.
        bw.Close()
    End Sub

End Class
