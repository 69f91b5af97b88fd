''' <summary>
''' Converts between a base address plus a hex-editor offset, the full hex address they add up to,
''' and that address as eight hex digits in reversed byte order, keeping four text boxes in step.
''' Each box's GotFocus handler records which box the user is in, and only that box's TextChanged
''' handler recomputes the others. This stops the text written into the other boxes from setting off
''' more recalculation. Hex strings are parsed with HexToDec, added or subtracted, printed with Hex
''' and byte-swapped by ReverseEntrypoint, which also reports a bad length on lblDebug.
''' </summary>
Public Class Form1

    Function HexToDec(ByVal HexValue As String, Optional ByVal ToInteger As Boolean = False) As Long
        If ToInteger Then
            Return Val("&H" & HexValue)
        Else
            ' The trailing & reads the literal as a Long, so eight digits such as FFFFFFFF give
            ' 4294967295 instead of wrapping to -1 as an Integer. Mono's Val ignores the &, so the
            ' low 32 bits are taken as unsigned. Sums of two addresses then stay positive.
            Return Val("&H" & HexValue & "&") And &HFFFFFFFFL
        End If
    End Function

    ''' <summary>
    ''' Treats the input as a hex number left-padded to eight digits and returns its four bytes in
    ''' reverse order, with zeros for the missing high digits. For example, 401000 (six digits)
    ''' gives 00104000, and 1234567 gives 67452301. Swapping eight digits undoes itself, so the same
    ''' function also turns the swapped form back. Empty input or input over eight digits returns an
    ''' empty string and puts a warning on the label.
    ''' </summary>
    Function ReverseEntrypoint(ByVal strOrg As String) As String

        If Len(strOrg) > 8 Or Len(strOrg) < 1 Then
            lblDebug.Text = "Full offset to long/short, can't reverse!"
            Return ""
        Else
            lblDebug.Text = ""
        End If

        If Len(strOrg) = 1 Then
            Return "0" & GetChar(strOrg, 1) & "000000"
        End If
        If Len(strOrg) = 2 Then
            Return GetChar(strOrg, 1) & GetChar(strOrg, 2) & "000000"
        End If
        If Len(strOrg) = 3 Then
            Return GetChar(strOrg, 2) & GetChar(strOrg, 3) & "0" & GetChar(strOrg, 1) & "0000"
        End If
        If Len(strOrg) = 4 Then
            Return GetChar(strOrg, 3) & GetChar(strOrg, 4) & GetChar(strOrg, 1) & GetChar(strOrg, 2) & "0000"
        End If
        If Len(strOrg) = 5 Then
            Return GetChar(strOrg, 4) & GetChar(strOrg, 5) & GetChar(strOrg, 2) & GetChar(strOrg, 3) & "0" & GetChar(strOrg, 1) & "00"
        End If
        If Len(strOrg) = 6 Then
            Return GetChar(strOrg, 5) & GetChar(strOrg, 6) & GetChar(strOrg, 3) & GetChar(strOrg, 4) & GetChar(strOrg, 1) & GetChar(strOrg, 2) & "00"
        End If
        If Len(strOrg) = 7 Then
            Return GetChar(strOrg, 6) & GetChar(strOrg, 7) & GetChar(strOrg, 4) & GetChar(strOrg, 5) & GetChar(strOrg, 2) & GetChar(strOrg, 3) & "0" & GetChar(strOrg, 1)
        End If
        If Len(strOrg) = 8 Then
            Return GetChar(strOrg, 7) & GetChar(strOrg, 8) & GetChar(strOrg, 5) & GetChar(strOrg, 6) & GetChar(strOrg, 3) & GetChar(strOrg, 4) & GetChar(strOrg, 1) & GetChar(strOrg, 2)
        End If
        Return ""

    End Function

    ''' <summary>
    ''' Holds which box has focus: 1 is the base address, 2 the hex-editor offset, 3 the full offset
    ''' and 4 the byte-swapped offset. It starts at 1.
    ''' </summary>
    Dim current_textbox As Integer = 1

    Private Sub txtBaseAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseAddress.TextChanged

        If current_textbox = 1 Then
            lblDebug.Text = ""
            ' The sum is a Long, so two large 32-bit values do not overflow. If the sum runs past
            ' eight hex digits, ReverseEntrypoint leaves the swapped box empty and shows its
            ' length warning.
            txtFullOffset.Text = Hex(HexToDec(txtBaseAddress.Text) + HexToDec(txtHexEditorOffset.Text))
            txtFullOffsetBS.Text = ReverseEntrypoint(txtFullOffset.Text)
        End If

    End Sub
    Private Sub txtHexEditorOffset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHexEditorOffset.TextChanged

        If current_textbox = 2 Then
            lblDebug.Text = ""
            txtFullOffset.Text = Hex(HexToDec(txtBaseAddress.Text) + HexToDec(txtHexEditorOffset.Text))
            txtFullOffsetBS.Text = ReverseEntrypoint(txtFullOffset.Text)
        End If

    End Sub
    Private Sub txtFullOffset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullOffset.TextChanged

        If current_textbox = 3 Then

            lblDebug.Text = ""
            txtFullOffsetBS.Text = ReverseEntrypoint(txtFullOffset.Text)

            ' A full address below the base would make the offset negative, so the offset box is
            ' left alone and this warning replaces any length message from the reversal above.
            If HexToDec(txtFullOffset.Text) < HexToDec(txtBaseAddress.Text) Then
                lblDebug.Text = "Full offset shorter than main address!"
            Else
                txtHexEditorOffset.Text = Hex(HexToDec(txtFullOffset.Text) - HexToDec(txtBaseAddress.Text))
            End If
        End If
    End Sub
    Private Sub txtFullOffsetBS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullOffsetBS.TextChanged

        If current_textbox = 4 Then
            lblDebug.Text = ""
            ' Reversing the swapped text gives back the full address. Writing it raises
            ' txtFullOffset_TextChanged, which does nothing here because current_textbox is 4.
            txtFullOffset.Text = ReverseEntrypoint(txtFullOffsetBS.Text)

            If HexToDec(txtFullOffset.Text) < HexToDec(txtBaseAddress.Text) Then
                lblDebug.Text = "Full offset shorter than main address!"
            Else
                txtHexEditorOffset.Text = Hex(HexToDec(txtFullOffset.Text) - HexToDec(txtBaseAddress.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The focus handlers only choose which TextChanged handler is active. They do not recompute
    ''' anything themselves.
    ''' </summary>
    Private Sub txtBaseAddress_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseAddress.GotFocus
        current_textbox = 1
    End Sub
    Private Sub txtHexEditorOffset_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHexEditorOffset.GotFocus
        current_textbox = 2
    End Sub
    Private Sub txtFullOffset_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullOffset.GotFocus
        current_textbox = 3
    End Sub
    Private Sub txtFullOffsetBS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullOffsetBS.GotFocus
        current_textbox = 4
    End Sub
End Class
