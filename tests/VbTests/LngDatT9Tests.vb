Imports System.IO
Imports LngEditor

Public Class LngDatT9Tests

    <Fact>
    Public Sub OpenLngDatListsEveryRecord()
        ' Builds a two-record LNG.DAT and checks it is listed with every field. Then builds a
        ' small WDB, grows its blocks through the additional-settings dialog, saves it, and
        ' reloads the saved file. The byte counts are worked out from how MakeWdb lays the file
        ' out.
        Dim dat As String = TempPath("LNG.DAT")
        Using bw As New BinaryWriter(File.Create(dat), System.Text.Encoding.Unicode)
            ' Each record is ten UTF-16 characters and two Int32 values. &H10203 is 66051.
            bw.Write("English".PadRight(10, vbNullChar).ToCharArray()) : bw.Write(1) : bw.Write(&H10203)
            ' This name uses all ten characters, and its first number is negative.
            bw.Write("Deutsch12X".ToCharArray()) : bw.Write(-2) : bw.Write(7)
        End Using

        Using main As New LngEditForm
            ' OpenLngDat shows LngDatForm without owning it to the Using, so the form is found
            ' among the open forms and closed in Finally.
            CallPrivate(main, "OpenLngDat", dat)
            Dim f As LngDatForm = Application.OpenForms.OfType(Of LngDatForm).Single()
            Try
                Assert.Equal("LNG.DAT : " & dat, f.Text)
                Assert.Equal(2, f.lvDat.Items.Count)
                ' Rows read number|name|value|value. The null padding after "English" does not
                ' appear in the name.
                Assert.Equal({"1|English|1|66051", "2|Deutsch12X|-2|7"}, Rows(f.lvDat))
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    ' A WDB with the chars "abc", words "ab" and "c" in block 1 and "cab" in block 2.
    Private Shared Function MakeWdb() As String
        Dim wdb As String = TempPath("test.wdb")
        ' There are ten blocks of 10 bytes, except the first two, which have 20.
        Dim blocks(9)() As Byte
        For i As Integer = 0 To 9
            blocks(i) = New Byte(9) {}
        Next
        blocks(0) = New Byte(19) {}
        blocks(1) = New Byte(19) {}
        Array.Copy(New Byte() {1, 2, 0, 3, 0}, blocks(0), 5)
        Array.Copy(New Byte() {3, 1, 2, 0}, blocks(1), 4)
        ' The fill counts match the bytes written into blocks 0 and 1: 5 and 4.
        Dim fills() As Integer = {5, 4, 0, 0, 0, 0, 0, 0, 0, 0}
        Using bw As New BinaryWriter(File.Create(wdb), System.Text.Encoding.Unicode)
            bw.Write(CUShort(3))
            For Each b() As Byte In blocks : bw.Write(CUShort(b.Length)) : Next
            For Each n As Integer In fills : bw.Write(CUShort(n)) : Next
            ' These 16 bytes start at offset 42, after the 2-byte count and two tables of ten
            ' UShorts.
            For i As Integer = 42 To 57 : bw.Write(CByte(i)) : Next
            ' Three UTF-16 characters take 6 bytes, so the blocks start at offset 64.
            bw.Write("abc".ToCharArray())
            For Each b() As Byte In blocks : bw.Write(b) : Next
        End Using
        Return wdb
    End Function

    <Fact>
    Public Sub T9FormResizesBlocksAndSavesThem()
        Dim wdb As String = MakeWdb()
        Using t9 As New T9Form
            t9.Show()
            CallPrivate(t9, "LoadWdb", wdb)
            Assert.Equal("abc", t9.tbChars.Text)
            ' Rows read block|size|fill|words|text, with a block's words joined by a space.
            Assert.Equal({"1|20|5|2|ab c", "2|20|4|1|cab", "3|10|0|0|"}, Rows(t9.lvBlocks).Take(3).ToArray())

            ' A size that is not a number is refused; Apply, then Cancel: the sizes stay as they were.
            Answer(Sub() t9.btnBlocks.PerformClick(),
                       Sub(d)
                           Dim dlg As T9AdditionalForm = d
                           ' The dialog's button shows the first block's word count, size and
                           ' fill.
                           Assert.Equal("Words: 2" & vbCrLf & "Size: 20" & vbCrLf & "Fill: 5", dlg.Button1.Text)
                           dlg.tbAllSize.Text = "3oo"
                           dlg.btnApply.PerformClick()
                           dlg.tbAllSize.Text = "300"
                           dlg.btnApply.PerformClick()
                           dlg.Cancel_Button.PerformClick()
                       End Sub,
                       Click(DialogResult.OK))
            Assert.Equal("1|20|5|2|ab c", Rows(t9.lvBlocks)(0))

            ' Apply, then OK: 180 more bytes, 18 for each block.
            Answer(Sub() t9.btnBlocks.PerformClick(),
                       Sub(d)
                           Dim dlg As T9AdditionalForm = d
                           dlg.tbAllSize.Text = "300"
                           dlg.btnApply.PerformClick()
                           ' 364 = 58 header bytes + 6 character bytes + 300 block bytes.
                           Assert.Equal("364", dlg.lbFileSize.Text)
                           dlg.OK_Button.PerformClick()
                       End Sub)
            ' The total goes from 120 to 300, 180 more bytes spread 18 to each of ten blocks: 20
            ' becomes 38 and 10 becomes 28.
            Assert.Equal({"1|38|5|2|ab c", "2|38|4|1|cab", "3|28|0|0|"}, Rows(t9.lvBlocks).Take(3).ToArray())

            Dim saved As String = TempPath("saved.wdb")
            CallPrivate(t9, "SaveWdb", saved)
            Dim data() As Byte = File.ReadAllBytes(saved)
            Assert.Equal(58 + 6 + 300, data.Length)
            ' The 16 bytes at offset 42 are carried over unchanged.
            Assert.Equal(File.ReadAllBytes(wdb).Skip(42).Take(16), data.Skip(42).Take(16))

            Using again As New T9Form
                again.Show()
                CallPrivate(again, "LoadWdb", saved)
                Assert.Equal("abc", again.tbChars.Text)
                ' A second form reading the saved file lists the same blocks.
                Assert.Equal(Rows(t9.lvBlocks), Rows(again.lvBlocks))
            End Using
        End Using
    End Sub

End Class
