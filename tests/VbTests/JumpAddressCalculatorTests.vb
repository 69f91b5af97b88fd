Imports JumpAddressCalculator

''' <summary>
''' MainFrm combines a jump-address calculator with several hex tools: hex/decimal conversion,
''' byte-order swap, string/hex conversion, clipboard buttons, a notepad, reset, window expansion,
''' always-on-top and an About box. The calculator adds the offset to the selected base and reverses
''' the bytes. An eight-digit input in the reversed form goes the other way. With auto-copy on, each
''' result also goes to the clipboard. The tests drive the buttons directly and read the result
''' boxes.
''' </summary>
Public Class JumpAddressCalculatorTests

    <Fact>
    Public Sub CalculateGoesBothWaysForEachBase()
        Using f As New MainFrm
            f.Show()
            ' The base list starts at index 2, whose base the results show to be 44140000.
            Assert.Equal(2, f.BaseAddrComBox.SelectedIndex)
            f.AddrTXT.Text = "5"
            f.CalculateBut.PerformClick()
            ' 44140005 reversed by byte pairs is 05 00 14 44. The leading zero of 05 is kept.
            Assert.Equal("05001444", f.ResTXT.Text)
            f.AddrTXT.Text = "10"
            f.CalculateBut.PerformClick()
            Assert.Equal("10001444", f.ResTXT.Text)
            f.AddrTXT.Text = "10001444"
            f.CalculateBut.PerformClick()
            ' An eight-digit reversed address goes back to the offset: 10001444 → 44140010 → 10.
            Assert.Equal("10", f.ResTXT.Text)

            f.BaseAddrComBox.SelectedIndex = 0
            f.AddrTXT.Text = "10"
            f.CalculateBut.PerformClick()
            ' Index 0 gives 44000010, reversed 10000044.
            Assert.Equal("10000044", f.ResTXT.Text)
            f.BaseAddrComBox.SelectedIndex = 1
            f.CalculateBut.PerformClick()
            ' Index 1 gives 44020010, reversed 10000244.
            Assert.Equal("10000244", f.ResTXT.Text)
            f.AddrTXT.Text = "10000245"
            f.CalculateBut.PerformClick()
            ' 10000245 reversed is 45020010. Minus 44020000 that is 1000010, shown without leading
            ' zeros.
            Assert.Equal("1000010", f.ResTXT.Text)

            ' A base typed into the combo box is used as well: 44100010 reversed is 10001044.
            TypeInto(f.BaseAddrComBox, "44100000")
            f.AddrTXT.Text = "10"
            f.CalculateBut.PerformClick()
            Assert.Equal("10001044", f.ResTXT.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HexDecimalIconAndTextConversions()
        Using f As New MainFrm
            f.Show()
            f.ValTXTToHEX.Text = "255"
            f.ToHexBut.PerformClick()
            Assert.Equal("FF", f.ResTXTToHEX.Text)
            f.ValTXTToHEX.Text = "FF"
            f.ToDecBut.PerformClick()
            Assert.Equal("255", f.ResTXTToHEX.Text)

            f.ValTXTCon.Text = "1A2B"
            f.Conbut.PerformClick()
            ' The byte pairs are swapped: 1A 2B becomes 2B 1A.
            Assert.Equal("2B1A", f.ResTXTCon.Text)
            f.ValTXTCon.Text = "1A2"
            f.Conbut.PerformClick()
            ' An odd length gets a leading zero first: 01A2 becomes A2 01.
            Assert.Equal("A201", f.ResTXTCon.Text)

            f.StrTXT.Text = "AB" & vbTab
            f.StrToHEXbut.PerformClick()
            ' With the delete checkbox ticked, which it is at start, the bytes are separated by
            ' spaces. Tab becomes 09.
            Assert.Equal("41 42 09", f.HEXTXT.Text)
            f.DelChckBox.Checked = False
            f.StrToHEXbut.PerformClick()
            ' Unticked, the hex is written without spaces, and the way back still reads it.
            Assert.Equal("414209", f.HEXTXT.Text)
            f.HEXToStrBut.PerformClick()
            Assert.Equal("AB" & vbTab, f.StrTXT.Text)
            ' Text that is not hex is refused with a message.
            f.HEXTXT.Text = "41 4G"
            Answer(Sub() f.HEXToStrBut.PerformClick(), Click(DialogResult.OK))
            ' The refusal also clears the string box, which held "AB" and a tab before.
            Assert.Equal("", f.StrTXT.Text)
            f.HEXTXT.Text = "41 00 42"
            f.HEXToStrBut.PerformClick()
            ' The zero byte does not appear in the string.
            Assert.Equal("AB", f.StrTXT.Text)
            f.HEXTXT.Text = "410043"
            f.HEXToStrBut.PerformClick()
            ' Without spaces the zero byte is also left out, so only 41 and 43 are used.
            Assert.Equal("AC", f.StrTXT.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoCopyCopyAndPasteUseTheClipboard()
        Using f As New MainFrm
            f.Show()
            f.AutoCpyChbox.Checked = True
            f.AddrTXT.Text = "10"
            f.CalculateBut.PerformClick()
            ' With auto-copy on, each of the four conversions puts its result on the clipboard.
            Assert.Equal("10001444", Clipboard.GetText())
            f.ValTXTToHEX.Text = "255"
            f.ToHexBut.PerformClick()
            Assert.Equal("FF", Clipboard.GetText())
            f.ValTXTCon.Text = "1A2B"
            f.Conbut.PerformClick()
            Assert.Equal("2B1A", Clipboard.GetText())
            f.StrTXT.Text = "AB"
            f.StrToHEXbut.PerformClick()
            Assert.Equal("41 42", Clipboard.GetText())

            f.AutoCpyChbox.Checked = False
            f.CpyBut.PerformClick()
            Assert.Equal("10001444", Clipboard.GetText())
            f.PasteBut.PerformClick()
            Assert.Equal("10001444", f.AddrTXT.Text)
            ' Pasting into the address box recalculates at once, so the reversed address gives
            ' back 10.
            Assert.Equal("10", f.ResTXT.Text)
            f.CpyCon.PerformClick()
            f.PasteToHEX.PerformClick()
            ' CpyCon copies the byte-swap result, which pastes into the hex box.
            Assert.Equal("2B1A", f.ValTXTToHEX.Text)
            f.CpyStrToHEX.PerformClick()
            f.PasteNoteBut.PerformClick()
            ' CpyStrToHEX copies the string side, "AB", not its hex.
            Assert.Equal("AB", f.NotePadTXT.Text)
            f.ClearNoteBut.PerformClick()
            Assert.Equal("", f.NotePadTXT.Text)
        End Using
    End Sub

    ''' <summary>Each button lies inside the form's client area, where a click reaches it.</summary>
    Private Shared Sub AssertInside(ByVal f As Form, ByVal ParamArray buttons() As Button)
        ' Each button's rectangle is taken to screen and back to form coordinates, and must lie
        ' inside the client area. The button name labels any failure.
        For Each b As Button In buttons
            Assert.True(f.ClientRectangle.Contains(f.RectangleToClient(b.RectangleToScreen(b.ClientRectangle))), b.Name)
        Next
    End Sub

    <Fact>
    Public Sub ResetExpandOnTopAndAbout()
        Using f As New MainFrm
            f.Show()
            f.BaseAddrComBox.SelectedIndex = 0
            f.AddrTXT.Text = "10"
            f.CalculateBut.PerformClick()
            f.NotePadTXT.Text = "note"
            f.ResBut.PerformClick()
            ' Reset puts the base back to index 2 and clears the address, result and notepad
            ' boxes.
            Assert.Equal(2, f.BaseAddrComBox.SelectedIndex)
            Assert.Equal("", f.AddrTXT.Text & f.ResTXT.Text & f.NotePadTXT.Text)

            f.BelowExpandbut.PerformClick()
            ' Expanding below gives 378×510, and the buttons listed must then still be reachable.
            Assert.Equal(New Size(378, 510), f.Size)
            AssertInside(f, f.RightExpandBut, f.ToDecBut, f.CpyCon, f.ClearNoteBut)
            f.RightExpandBut.PerformClick()
            ' Expanding right gives 750×175. A second click returns to 378×175.
            Assert.Equal(New Size(750, 175), f.Size)
            AssertInside(f, f.RightExpandBut, f.HEXToStrBut, f.CpyHEXToStr)
            f.RightExpandBut.PerformClick()
            Assert.Equal(New Size(378, 175), f.Size)

            f.AlwaysOnTop.Checked = True
            Assert.True(f.TopMost)

            f.AbtBut.PerformClick()
            Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1).Single()
            Assert.Equal("About Patcher Assistant", about.Text)
            Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
            Assert.Equal("Copyright © 2026", about.LabelCopyright.Text)
            Assert.StartsWith("Jump address calculator", about.TextBoxDescription.Text)
            about.OKButton.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox1))
        End Using
    End Sub

End Class
