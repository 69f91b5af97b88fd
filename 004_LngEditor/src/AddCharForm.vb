' Collects new characters to add to a set of character blocks loaded elsewhere. Load walks the
' blocks from last to first, lists every entry whose bHasSub is false with its code, and copies
' those characters into sGlobalStr. The key and text handlers then use sGlobalStr to turn away
' typed characters that already exist. Apply hands the typed text back to the caller through
' AddChars and closes with OK, while Save writes the text and a per-character code listing to a
' UTF-16 file.
Imports System.IO

Public Class AddCharForm

    ''' <summary>
    ''' Массив символов (используется при загрузке файла символов txt)
    ''' </summary>
    Public bloks(17) As ArrayList
    ''' <summary>
    ''' Количество блоков в массиве блоков
    ''' </summary>
    Public nChBlockCount As Integer = 0
    ''' <summary>
    ''' На сколько символов текущий блок превышает последний используемый символ
    ''' </summary>
    Public arrCharBlocksLastIndexes As ArrayList

    Private sAdd_ As String
    Private symb As ArrayList
    ''' <summary>
    ''' Holds every character that may not be typed again: the listed block characters plus whatever
    ''' is already in rtbNew.
    ''' </summary>
    Private sGlobalStr As String = Nothing

    ''' <summary>
    ''' Stays Nothing until Apply sets it, so a non-Nothing value on Load means the form is being
    ''' reopened with earlier input.
    ''' </summary>
    Public Property AddChars() As String
        Get
            Return sAdd_
        End Get
        Set(ByVal value As String)
            sAdd_ = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds sGlobalStr from the blocks alone, in the same last-to-first order as Load, so that
    ''' the caller can append the current text and a deleted character becomes typeable again.
    ''' </summary>
    Private Sub ReloadGlStr()
        sGlobalStr = ""
        For i As Integer = nChBlockCount - 1 To 0 Step -1
            With bloks(i)
                For j As Integer = 0 To .Count - 1
                    With DirectCast(bloks(i)(j), LngEditForm.ChInfo)
                        If Not .bHasSub Then
                            sGlobalStr &= .ch
                        End If
                    End With
                Next
            End With
        Next
    End Sub

    Private Sub AddCharForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNothing(symb) Then
            symb = New ArrayList
        End If
        ' Cleared on every Load so a reopened form does not hold the characters twice.
        symb.Clear()

        'Populate list view
        Dim n As Integer = 0
        For i As Integer = nChBlockCount - 1 To 0 Step -1
            With bloks(i)
                For j As Integer = 0 To .Count - 1

                    With DirectCast(bloks(i)(j), LngEditForm.ChInfo)

                        If Not .bHasSub Then

                            symb.Add(.ch)

                            n += 1
                            Dim li As ListViewItem = lvChars.Items.Add(.ch.ToString, n.ToString, "")
                            li.SubItems.Add(.ch)
                            li.SubItems.Add(Int16ToHex(AscW(.ch), True))

                            sGlobalStr &= .ch

                        End If

                    End With

                Next
            End With
        Next

        If Not IsNothing(AddChars) Then

            'This form is opened again by user
            rtbNew.Text = AddChars
            btnSaveAddedCodes.Enabled = True
            btnApply.Enabled = True

        Else

            btnSaveAddedCodes.Enabled = False
            btnApply.Enabled = False

        End If

        ' Caps existing plus new characters at 65535 in total; for example, 1000 listed characters
        ' leave room for 64535 new ones.
        rtbNew.MaxLength = 65535 - n
        lbFree.Text = "空余: " & rtbNew.MaxLength - rtbNew.Text.Length

    End Sub

    ''' <summary>
    ''' Writes each byte as two uppercase hex digits plus a space, optionally breaking after every
    ''' nCountPerRow bytes and prefixing each row with a number. For example, with rows of 4 and
    ''' numbering on, bytes 1 to 5 give "1) 01 02 03 04" then "2) 05". With bTrimIfBig, output stops
    ''' after the first row that ends beyond index 200.
    ''' </summary>
    Private Function ByteArrayToString(ByVal ba() As Byte, Optional ByVal bInvert As Boolean = False, Optional ByVal nCountPerRow As Integer = -1, Optional ByVal bTrimIfBig As Boolean = False, Optional ByVal bAddLineCount As Boolean = False) As String

        ' ba(ba.Length - 1)     = LSB
        ' ba(0)                 = MSB

        Dim st As String = "", nPos As Integer = 0, nLineIndex As Integer = 0
        Dim strChar As String
        Dim n As Integer

        '// Invert means to read from the Last to the First
        If bInvert = False Then
            For i As Integer = 0 To ba.Length - 1
                strChar = Hex(ba(i))
                If strChar.Length = 1 Then strChar = "0" & strChar
                strChar &= " "

                nPos += 1
                If nCountPerRow > 0 Then
                    If nPos = nCountPerRow Then
                        strChar &= vbNewLine
                        nPos = 0
                    End If
                    If bAddLineCount AndAlso nPos = 1 Then
                        nLineIndex += 1 : strChar = nLineIndex & ") " & strChar
                    End If
                End If
                st &= strChar
                If bTrimIfBig AndAlso i > 200 AndAlso nPos = 0 Then
                    st &= " ... (very big)"
                    Exit For
                End If
            Next
        Else
            For i As Integer = ba.Length - 1 To 0 Step -1
                strChar = Hex(ba(i))
                If strChar.Length = 1 Then strChar = "0" & strChar
                strChar &= " "

                nPos += 1
                If nCountPerRow > 0 Then
                    If nPos = nCountPerRow Then
                        strChar &= vbNewLine
                        nPos = 0
                    End If
                    If bAddLineCount AndAlso nPos = 1 Then
                        nLineIndex += 1 : strChar = nLineIndex & ") " & strChar
                    End If
                End If
                st &= strChar
                If bTrimIfBig AndAlso i > 200 AndAlso nPos = 0 Then
                    st &= " ... (very big)"
                    Exit For
                End If
            Next
        End If

        Return st.Trim.ToUpper
    End Function

    ''' <summary>
    ''' Gives the four bytes in little-endian order, so 1 becomes "01 00 00 00".
    ''' </summary>
    Private Function IntToHex(ByVal int As Integer) As String
        Return ByteArrayToString(BitConverter.GetBytes(int))
    End Function

    ''' <summary>
    ''' Reading the little-endian bytes inverted gives the most significant byte first, and removing
    ''' "00 00" drops the unused high half. For example, 65 gives "00 00 00 41", which becomes "00
    ''' 41", and 0x0410 gives "04 10".
    ''' </summary>
    Private Function Int16ToHex(ByVal int As Integer, Optional ByVal bInvert As Boolean = False) As String
        Dim st As String = ByteArrayToString(BitConverter.GetBytes(int), bInvert)
        st = st.Replace("00 00", "").Trim

        Return st
    End Function

    Private Function GetIntFromBytes(ByVal ba() As Byte) As Integer
        ' ReDim Preserve pads a shorter array with zeros or cuts a longer one to four bytes, so
        ' {1, 2} is read as 513.
        If ba.Length <> 4 Then ReDim Preserve ba(3)

        Return BitConverter.ToInt32(ba, 0)
    End Function

    ''' <summary>
    ''' Opens a web page in the default browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://bbs.example")
    End Sub

    ''' <summary>
    ''' Setting KeyChar to Nothing cancels the key, so a character already listed or already typed
    ''' is not inserted. An accepted key is added at once, so pressing it again before the text
    ''' changes is also refused.
    ''' </summary>
    Private Sub rtbNew_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbNew.KeyPress
        If sGlobalStr.IndexOf(e.KeyChar) >= 0 Then
            e.KeyChar = Nothing
        Else
            sGlobalStr &= e.KeyChar
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the code list, the free-space counter and the button states after every edit,
    ''' whether typed, pasted or set in code.
    ''' </summary>
    Private Sub rtbNew_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbNew.TextChanged

        Dim sHex As String = "", sText As String = rtbNew.Text

        For i As Integer = 0 To sText.Length - 1
            ' Each code is shown in the same most-significant-first form as the list view, for
            ' example "00 41" for "A".
            sHex &= Int16ToHex(AscW(sText.Chars(i)), True) & "   "
        Next

        tbChCodes.Text = sHex

        lbFree.Text = "空余: " & rtbNew.MaxLength - rtbNew.Text.Length

        If rtbNew.Text.Length = 0 Then

            btnSaveAddedCodes.Enabled = False
            btnApply.Enabled = False

        Else

            btnSaveAddedCodes.Enabled = True
            btnApply.Enabled = True

        End If

        ' Rebuilding rather than appending keeps sGlobalStr in step with deletions as well as
        ' additions.
        ReloadGlStr()
        sGlobalStr &= rtbNew.Text

    End Sub

    Private Sub btnSaveAddedCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAddedCodes.Click
        With SaveFileDialog1
            .FileName = "AddedCodes.txt"
            .Filter = "TXT|*.txt"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim sToFile As String = .FileName
                Dim st As String

                ' The file is overwritten, not appended, and written as UTF-16 so that any
                ' character can be saved.
                Dim sw As New StreamWriter(sToFile, False, System.Text.Encoding.Unicode)

                st = rtbNew.Text

                sw.WriteLine(st)
                sw.WriteLine("")

                For i As Integer = 0 To st.Length - 1
                    ' Writes one numbered line per character with its code, counting from 1.
                    sw.WriteLine(i + 1 & ": " & st.Chars(i) & "   Code: " & Int16ToHex(AscW(st.Chars(i)), True))
                Next

                sw.Close()

                MsgBox("保存文件", MsgBoxStyle.Information, "语言包编辑器_下砂汉化")
            End If

        End With
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim sNewChars As String = rtbNew.Text

        If sNewChars.Length > 0 Then

            If MsgBox("Do you realy whant add this chars?" & vbNewLine & "Recomended Save Additional Chars to File before (posible some chars not exist in Font)", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "语言包编辑器_下砂汉化") = MsgBoxResult.Yes Then
                ' The caller reads AddChars only after the OK result set on the next line.
                AddChars = sNewChars
                DialogResult = DialogResult.OK
                Close()
            End If

        End If

    End Sub

    Private Sub btnCharMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCharMap.Click
        ' Launches the Windows Character Map so the user can find characters to paste.
        Process.Start("charmap.exe")
    End Sub

    Private Sub btnAddHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddHex.Click
        Dim nHex As Integer, chHex As Char, HexStr As String

        Try
            ' Val reads the "&H" prefix as hexadecimal; text that is not valid hex gives 0, and
            ' the Catch quietly ignores values that ChrW rejects.
            HexStr = "&H" & tbHex.Text
            nHex = CInt(Val(HexStr))
            chHex = ChrW(nHex)

            ' The character is appended through Text, not a keystroke, so the KeyPress duplicate
            ' check does not see it, though TextChanged still runs.
            rtbNew.Text &= chHex

        Catch ex As Exception

        End Try
    End Sub

End Class
