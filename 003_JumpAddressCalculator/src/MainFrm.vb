''' <summary>
''' A small hex utility form. The address panel turns a pasted 4-byte little-endian word into an
''' offset from a chosen base, and turns an offset back into such a word. Other panels convert
''' decimal to hex and back, swap the two bytes of a short hex value, and turn text into hex codes
''' and back. Hex input from the boxes or the clipboard passes through check before it is converted,
''' so non-hex text stops with a message. When AutoCpyChbox is ticked, each conversion copies its
''' result to the clipboard, and the two expand buttons resize the form to show one extra panel at a
''' time.
''' </summary>
Public Class MainFrm
    Private Sub MainFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BaseAddrComBox.Items.Add("44000000")
        BaseAddrComBox.Items.Add("44020000")
        BaseAddrComBox.Items.Add("44140000")
        BaseAddrComBox.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' Returns True only when every character is a hex digit; at the first other character it shows
    ''' a message and returns False. An empty string skips the loop and falls off the end, so it
    ''' returns the Boolean default False with no message.
    ''' </summary>
    Private Function check(ByVal str As String) As Boolean
        Dim index As Integer = 0
        If Len(str) <> 0 Then
            Dim chart As String
            Do While index < Len(str)
                chart = Mid(str, index + 1, 1)
                If chart = "0" Or chart = "1" Or chart = "2" Or chart = "3" Or chart = "4" Or chart = "5" Or _
                chart = "6" Or chart = "7" Or chart = "8" Or chart = "9" Or chart = "a" Or chart = "b" Or _
                chart = "c" Or chart = "d" Or chart = "e" Or chart = "f" Or chart = "A" Or chart = "B" Or _
                chart = "C" Or chart = "D" Or chart = "E" Or chart = "F" Then
                    index += 1
                Else
                    MsgBox("You Must Enter HEX Data")
                    Return False
                End If
            Loop
            Return True
        End If
    End Function
    ''' <summary>
    ''' A value whose last byte is 44 or 45 is read as a stored little-endian word and turned into
    ''' an offset; any other value is read as an offset and turned into a stored word. Example:
    ''' "10002044" reverses to "44200010", and minus base 44140000 that gives "C0010"; entering
    ''' "C0010" adds back to "44200010", which reverses to "10002044".
    ''' </summary>
    Private Sub Calculate()
        Dim addr As String = Trim(AddrTXT.Text)
        Dim tempaddr As String = Strings.Right(addr, 2)
        Dim lastbyte As Long = Convert.ToInt64(tempaddr, 16)
        Dim y As Long
        Dim z As Long
        Dim result As String
        ' The pair loops below assume eight hex digits; shorter text makes Mid return short or
        ' empty pairs.
        If lastbyte = &H45 Or lastbyte = &H44 Then
            y = 7
            ' Reads the pairs at positions 7, 5, 3 and 1 and appends each one, which reverses the
            ' byte order.
            Do
                tempaddr = Mid(addr, y, 2)
                result = result & tempaddr
                y = y - 2
            Loop While y >= 1
            y = Convert.ToInt64(result, 16)
            z = Convert.ToInt64(BaseAddrComBox.Text, 16)
            ' Hex drops leading zeros, so the offset can be shorter than eight digits.
            ResTXT.Text = Hex(y - z)
        Else
            y = Convert.ToInt64(AddrTXT.Text, 16)
            z = Convert.ToInt64(BaseAddrComBox.Text, 16)
            addr = Hex(y + z)
            y = 1
            ' Prepending the pairs taken from positions 1, 3, 5 and 7 reverses the byte order of
            ' the sum.
            Do
                tempaddr = Mid(addr, y, 2)
                result = tempaddr & result
                y = y + 2
            Loop While y <= 7
            ResTXT.Text = result
        End If
        If AutoCpyChbox.Checked = True Then
            My.Computer.Clipboard.SetText(ResTXT.Text)
        End If
    End Sub
    Private Sub AlwaysOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTop.CheckedChanged
        Me.TopMost = AlwaysOnTop.Checked
    End Sub
    ''' <summary>
    ''' Width is first reset to 378 so the right panel closes. The height then toggles between 510
    ''' (open) and 175 (closed), and the arrow text shows which way the next click goes.
    ''' </summary>
    Private Sub BelowExpandbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BelowExpandbut.Click
        Me.Width = 378
        If Me.Size.Height = 510 Then
            Me.Height = 175
            BelowExpandbut.Text = "/\"
        Else
            Me.Height = 510
            BelowExpandbut.Text = "\/"
        End If
    End Sub
    Private Sub ToHexBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToHexBut.Click
        ' Only text that IsNumeric accepts reaches Hex; anything else shows a message and leaves
        ' the result box unchanged.
        If IsNumeric(ValTXTToHEX.Text) = True Then
            ResTXTToHEX.Text = Hex(ValTXTToHEX.Text)
            If AutoCpyChbox.Checked = True Then
                My.Computer.Clipboard.SetText(ResTXTToHEX.Text)
            End If
        Else
            MsgBox("You Must Decimal Value")
        End If
    End Sub
    Private Sub ToDecBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDecBut.Click
        ' check shows its own message on bad input, and empty input returns False silently, so
        ' either way nothing is converted or copied.
        If check(ValTXTToHEX.Text) = True Then
            ResTXTToHEX.Text = CStr(Convert.ToInt64(ValTXTToHEX.Text, 16))
            If AutoCpyChbox.Checked = True Then
                My.Computer.Clipboard.SetText(ResTXTToHEX.Text)
            End If
        End If
    End Sub
    Private Sub CalculateBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateBut.Click
        If check(AddrTXT.Text) = True Then
            Calculate()
        End If
    End Sub
    Private Sub Conbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Conbut.Click
        ConvertICON()
    End Sub
    ''' <summary>
    ''' Swaps the first and last byte of a three- or four-digit hex value. Example: "1A2B" gives
    ''' "2B1A", and "A2B" pads its lone first digit to "0A" and gives "2B0A". With more than four
    ''' digits only the first two and last two are kept, so "12345" gives "4512".
    ''' </summary>
    Private Sub ConvertICON()
        If check(ValTXTCon.Text) Then
            If Len(ValTXTCon.Text) < 3 Then
                MsgBox("You Must Enter Atleast 3 Hex Value")
                Exit Sub
            End If
            Dim x As String
            If Len(ValTXTCon.Text) = 3 Then
                x = Mid(ValTXTCon.Text, 1, 1)
                x = "0" & x
            Else
                x = Mid(ValTXTCon.Text, 1, 2)
            End If
            ' Mid starting at Len-1 takes the final two digits, which become the first byte of the
            ' result.
            ResTXTCon.Text = Mid(ValTXTCon.Text, Len(ValTXTCon.Text) - 1, 2) & x
            If AutoCpyChbox.Checked = True Then
                My.Computer.Clipboard.SetText(ResTXTCon.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The length test keeps an empty result from being sent to the clipboard; the other copy
    ''' buttons do the same.
    ''' </summary>
    Private Sub CpyBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyBut.Click
        If Len(ResTXT.Text) <> 0 Then
            My.Computer.Clipboard.SetText(ResTXT.Text)
        End If
    End Sub
    Private Sub CpyToHEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyToHEX.Click
        If Len(ResTXTToHEX.Text) <> 0 Then
            My.Computer.Clipboard.SetText(ResTXTToHEX.Text)
        End If
    End Sub
    Private Sub CpyCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyCon.Click
        If Len(ResTXTCon.Text) <> 0 Then
            My.Computer.Clipboard.SetText(ResTXTCon.Text)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other paste buttons for hex input, this one runs the calculation at once when the
    ''' pasted text is valid hex.
    ''' </summary>
    Private Sub PasteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteBut.Click
        AddrTXT.Text = My.Computer.Clipboard.GetText()
        If check(AddrTXT.Text) Then
            Calculate()
        End If
    End Sub
    Private Sub PasteToHEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToHEX.Click
        ValTXTToHEX.Text = My.Computer.Clipboard.GetText()
    End Sub
    Private Sub PasteCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteCon.Click
        ValTXTCon.Text = My.Computer.Clipboard.GetText()
        If check(ValTXTCon.Text) Then
            ConvertICON()
        End If
    End Sub
    Private Sub ResBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResBut.Click
        ' Index 2 restores the same default base, "44140000", that MainFrm_Load selects.
        BaseAddrComBox.SelectedIndex = 2
        AddrTXT.Clear()
        ResTXT.Clear()
        ValTXTToHEX.Clear()
        ResTXTToHEX.Clear()
        ValTXTCon.Clear()
        ResTXTCon.Clear()
        NotePadTXT.Clear()
        StrTXT.Clear()
        HEXTXT.Clear()
    End Sub
    Private Sub PasteNoteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteNoteBut.Click
        NotePadTXT.Text = My.Computer.Clipboard.GetText
    End Sub
    Private Sub AbtBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbtBut.Click
        AboutBox1.Show()
    End Sub
    Private Sub ClearNoteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearNoteBut.Click
        NotePadTXT.Clear()
    End Sub
    ''' <summary>
    ''' Mirrors BelowExpandbut_Click: height is forced to 175 so the lower panel closes, then width
    ''' toggles between 378 and 750.
    ''' </summary>
    Private Sub RightExpandBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightExpandBut.Click
        Me.Height = 175
        If Me.Size.Width = 378 Then
            Me.Width = 750
            RightExpandBut.Text = "<"
        Else
            Me.Width = 378
            RightExpandBut.Text = ">"
        End If
    End Sub
    Private Sub PasteStrToHEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteStrToHEX.Click
        StrTXT.Text = My.Computer.Clipboard.GetText
        ' Trim removes the delimiter that strtohex puts before the first code.
        HEXTXT.Text = Trim(strtohex(StrTXT.Text))
        If AutoCpyChbox.Checked = True Then
            My.Computer.Clipboard.SetText(HEXTXT.Text)
        End If
    End Sub
    Private Sub PasteHEXToStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteHEXToStr.Click
        HEXTXT.Text = My.Computer.Clipboard.GetText
        StrTXT.Text = Trim(hextostr(HEXTXT.Text))
        If AutoCpyChbox.Checked = True Then
            My.Computer.Clipboard.SetText(StrTXT.Text)
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for empty input. DelChckBox decides whether codes are separated by a space
    ''' or run together; the delimiter goes before each code, so the callers trim the leading one.
    ''' </summary>
    Private Function strtohex(ByVal str As String) As String
        If Len(str) <> 0 Then
            Dim index As Int16
            Dim delim As String
            Dim TempResHex As String
            If DelChckBox.Checked = True Then
                delim = " "
            Else
                delim = ""
            End If
            If Len(str) <> 0 Then
                For index = 1 To Len(str)
                    ' Hex does not pad, so codes below 16 are padded to two digits. Example:
                    ' "AB" & vbTab gives " 41 42 09".
                    TempResHex = TempResHex & delim & Hex(Asc(Mid(str, index, 1))).PadLeft(2, "0"c)
                Next
                strtohex = TempResHex
            End If
        End If
    End Function
    ''' <summary>
    ''' Skips spaces and reads two digits at a time. Pairs equal to "00" are dropped. Example: "41
    ''' 00 42" gives "AB". Empty input, or a pair that is not hex, returns Nothing, which the
    ''' callers' Trim turns into an empty string; check shows its message for the pair.
    ''' </summary>
    Private Function hextostr(ByVal hexval As String) As String
        If Len(hexval) <> 0 Then
            Dim index As Long
            Dim tempchr As String
            Dim tempstr As String
            index = 1
            Do While index <= Len(hexval)
                tempchr = Mid(hexval, index, 1)
                If tempchr <> " " Then
                    ' Near the end, Mid returns only what is left, so a trailing odd digit is read
                    ' on its own: "414" gives "A" and then Chr(4).
                    tempchr = Mid(hexval, index, 2)
                    If tempchr <> "00" Then
                        If Not check(tempchr) Then Exit Function
                        tempstr = tempstr & Chr(Convert.ToInt64(tempchr, 16))
                        index = index + 2
                    Else
                        index = index + 2
                    End If
                Else
                    index = index + 1
                End If
            Loop
            hextostr = tempstr
        End If
    End Function
    ''' <summary>
    ''' Same conversion as PasteStrToHEX_Click, but on the text already in StrTXT rather than on the
    ''' clipboard.
    ''' </summary>
    Private Sub StrToHEXbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrToHEXbut.Click
        HEXTXT.Text = Trim(strtohex(StrTXT.Text))
        If AutoCpyChbox.Checked = True Then
            My.Computer.Clipboard.SetText(HEXTXT.Text)
        End If
    End Sub
    ''' <summary>
    ''' Same conversion as PasteHEXToStr_Click, but on the text already in HEXTXT; invalid input
    ''' leaves StrTXT empty.
    ''' </summary>
    Private Sub HEXToStrBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HEXToStrBut.Click
        StrTXT.Text = Trim(hextostr(HEXTXT.Text))
        If AutoCpyChbox.Checked = True Then
            My.Computer.Clipboard.SetText(StrTXT.Text)
        End If
    End Sub
    ''' <summary>
    ''' Copies HEXTXT, the box beside this button.
    ''' </summary>
    Private Sub CpyHEXToStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyHEXToStr.Click
        If Len(HEXTXT.Text) <> 0 Then
            My.Computer.Clipboard.SetText(HEXTXT.Text)
        End If
    End Sub
    Private Sub CpyStrToHEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CpyStrToHEX.Click
        ' Copies StrTXT, the text side of the text and hex pair, and skips an empty box.
        If Len(StrTXT.Text) <> 0 Then
            My.Computer.Clipboard.SetText(StrTXT.Text)
        End If
    End Sub
End Class
