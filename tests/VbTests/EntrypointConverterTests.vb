Imports Entrypoint_Converter

''' <summary>
''' Form1 turns an editor offset into a full address and its byte-reversed form, and a full address
''' back into an offset. The offset is recomputed as the text changes. The checks imply a base of
''' 44140000: offset 10 gives 44140010.
''' </summary>
Public Class EntrypointConverterTests

    <Fact>
    Public Sub EditorOffsetAndFullOffsetConvertBothWays()
        Using f As New Form1
            f.Show()
            TypeInto(f.txtHexEditorOffset, "10")
            Assert.Equal("44140010", f.txtFullOffset.Text)
            ' Reversed by byte pairs, 44 14 00 10 reads 10 00 14 44.
            Assert.Equal("10001444", f.txtFullOffsetBS.Text)

            TypeInto(f.txtFullOffset, "44140020")
            Assert.Equal("20", f.txtHexEditorOffset.Text)
            Assert.Equal("20001444", f.txtFullOffsetBS.Text)

            TypeInto(f.txtFullOffset, "44000000")
            ' 44000000 is below the base, so a message is shown and the earlier offset 20 stays.
            Assert.Equal("Full offset shorter than main address!", f.lblDebug.Text)
            Assert.Equal("20", f.txtHexEditorOffset.Text)

            ' Emptied, then typed again one character at a time.
            f.txtFullOffset.Text = ""
            ' Each appended character changes the text again. Only the full 44150000 gives
            ' 44150000 - 44140000 = 10000.
            For Each c As Char In "44150000"
                f.txtFullOffset.Text &= c
            Next
            Assert.Equal("10000", f.txtHexEditorOffset.Text)
            Assert.Equal("00001544", f.txtFullOffsetBS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NineDigitsCannotBeReversed()
        Using f As New Form1
            f.Show()
            TypeInto(f.txtBaseAddress, "FFFFFFFF")
            TypeInto(f.txtHexEditorOffset, "1")
            ' FFFFFFFF + 1 = 100000000, nine digits, which cannot be split into four byte pairs.
            Assert.Equal("100000000", f.txtFullOffset.Text)
            Assert.Equal("", f.txtFullOffsetBS.Text)
            Assert.Equal("Full offset to long/short, can't reverse!", f.lblDebug.Text)
        End Using
    End Sub

End Class
