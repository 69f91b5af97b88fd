''' <summary>
''' A dialog that shows the body blocks of a T9 (WDB) word file, lets the user change their combined
''' byte size and lists the words stored in a chosen block. The caller must fill AllChars,
''' BodyBytes, WordsBlockCount and BodyBytesCurrOfs before the form loads, because Load calls
''' ResizeDlg, which reads all of them. BodyBytes, WordsBlockCount and BodyBytesCurrOfs are parallel
''' lists indexed by block. ResizeDlg writes the size labels, the button captions and the splitter
''' positions from them. btnApply_Click replaces the BodyBytes entries with resized arrays and then
''' calls ResizeDlg again.
''' </summary>
Public Class T9AdditionalForm

    ''' <summary>
    ''' Each entry is the ArrayList of words for one block; ResizeDlg shows its count on the button
    ''' and stores it in the button's Tag.
    ''' </summary>
    Public WordsBlockCount As ArrayList
    Public BodyBytes As ArrayList
    ''' <summary>
    ''' Each entry is a block's fill offset, the number of bytes in use; Apply never shrinks a block
    ''' to 64 or fewer bytes past it.
    ''' </summary>
    Public BodyBytesCurrOfs As ArrayList

    ''' <summary>
    ''' Each character counts as two bytes in the file size sums.
    ''' </summary>
    Public Property AllChars As String
        Get
            Return Me.rtbChars.Text
        End Get
        Set(value As String)
            Me.rtbChars.Text = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Position in this list matches block index, so block ia is shown on arrButtons_(ia).
    ''' </summary>
    Public arrButtons_ As New ArrayList
    ''' <summary>
    ''' One splitter per boundary between neighbouring blocks, so n blocks use the first n-1
    ''' entries.
    ''' </summary>
    Public arrSplit_ As New ArrayList
    Private Sub T9AdditionalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        arrButtons_.Add(Button1)
        arrButtons_.Add(Button2)
        arrButtons_.Add(Button3)
        arrButtons_.Add(Button4)
        arrButtons_.Add(Button5)
        arrButtons_.Add(Button6)
        arrButtons_.Add(Button7)
        arrButtons_.Add(Button8)
        arrButtons_.Add(Button9)
        arrButtons_.Add(Button10)

        arrSplit_.Add(SplitContainer1)
        arrSplit_.Add(SplitContainer2)
        arrSplit_.Add(SplitContainer3)
        arrSplit_.Add(SplitContainer4)
        arrSplit_.Add(SplitContainer5)
        arrSplit_.Add(SplitContainer6)
        arrSplit_.Add(SplitContainer7)
        arrSplit_.Add(SplitContainer8)
        arrSplit_.Add(SplitContainer9)

        ResizeDlg()
    End Sub

    Private Sub ResizeDlg()
        Dim AllSize As Integer = 0
        ' File size is 58 + 2 × characters + all block lengths; for example, 10 characters and
        ' blocks totalling 1000 bytes give 1078.
        Me.lbHeaderBt.Text = 58
        Me.lbCharBytes.Text = Me.AllChars.Length * 2
        For ia As Integer = 0 To Me.BodyBytes.Count - 1
            Dim arr() As Byte = Me.BodyBytes(ia)
            AllSize += arr.Length
            Dim btn As Button = arrButtons_(ia)
            Dim keys As ArrayList = Me.WordsBlockCount(ia)
            btn.Text = "Words: "
            btn.Text &= keys.Count
            btn.Text &= vbCrLf & "Size: " & arr.Length
            btn.Text &= vbCrLf & "Fill: " & Me.BodyBytesCurrOfs(ia)
            btn.Tag = keys
        Next
        Me.tbAllSize.Text = AllSize
        Me.lbFileSize.Text = 58 + Me.AllChars.Length * 2 + AllSize

        Dim pnlSize As Integer = Me.pnlMain.Size.Width - 36
        ' Runs to Count - 2 because only the boundaries between blocks get a splitter.
        For ia As Integer = 0 To Me.BodyBytes.Count - 2
            Dim arr() As Byte = Me.BodyBytes(ia)
            Dim sp As SplitContainer = arrSplit_(ia)
            ' Byte counts are scaled to pixels; fill 200 with pnlSize 500 and AllSize 1000 gives
            ' 100 pixels.
            Dim pn1 As Integer = Me.BodyBytesCurrOfs(ia) * pnlSize / AllSize
            Dim pn2 As Integer = arr.Length * pnlSize / AllSize
            sp.Panel1MinSize = pn1

            ' The splitter is kept at or past the filled part, so the used bytes stay visible.
            If pn2 <= pn1 Then pn2 = pn1
            ' SplitterDistance throws when the value breaks the min-size limits, and that splitter
            ' then keeps its old position.
            Try
                sp.SplitterDistance = pn2
            Catch ex As Exception
            End Try

        Next

        ' The last block sits in Panel2 of the last splitter, so its fill sets that panel's
        ' minimum.
        Dim ap As SplitContainer = arrSplit_(Me.BodyBytes.Count - 2)
        ap.Panel2MinSize = Me.BodyBytesCurrOfs(Me.BodyBytes.Count - 1) * pnlSize / AllSize
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim NewSize As Integer
        If Not Integer.TryParse(Me.tbAllSize.Text, NewSize) Then
            MsgBox("All Size must be a number of bytes!", MsgBoxStyle.Exclamation, "T9 (WDB)")
            Exit Sub
        End If
        ' This uses the same size formula as ResizeDlg, applied to the proposed block total.
        Dim FileSize As Integer = 58 + Me.AllChars.Length * 2
        FileSize += NewSize
        If FileSize > 65535 Then
            MsgBox("All File Size must be less then 65535 bytes!", MsgBoxStyle.Exclamation, "T9 (WDB)")
            Exit Sub
        End If
        Dim AllSize As Integer = 0
        For ia As Integer = 0 To Me.BodyBytes.Count - 1
            Dim arr() As Byte = Me.BodyBytes(ia)
            AllSize += arr.Length
        Next
        If NewSize > AllSize Then
            Dim GrowBy As Integer = NewSize - AllSize

            ' VB "/" gives a Double that rounds to even on conversion. For example, GrowBy 1005
            ' gives 100, and the last block takes the remaining 5; GrowBy 1006 gives 101, and the
            ' last block gives back the extra 4.
            Dim decimalGrow As Integer = GrowBy / 10
            For ia As Integer = 0 To Me.BodyBytes.Count - 1
                Dim arr() As Byte = Me.BodyBytes(ia)

                ' NewLen is the array's upper bound, so the new block has arr.Length + decimalGrow
                ' bytes; the arrays are new and zero-filled.
                Dim NewLen As Integer = arr.Length - 1 + decimalGrow
                If ia = Me.BodyBytes.Count - 1 Then
                    If (decimalGrow * 10) < GrowBy Then
                        NewLen += GrowBy - decimalGrow * 10
                    End If
                    If (decimalGrow * 10) > GrowBy Then
                        NewLen -= decimalGrow * 10 - GrowBy
                    End If
                End If
                Dim arrNew(NewLen) As Byte

                Me.BodyBytes(ia) = arrNew
            Next

        End If

        If NewSize < AllSize Then
            Dim AllLens As Integer = AllSize
            ' Each pass shrinks by the gap still left and clamps blocks to their fill floor.
            ' Example: ten 200-byte blocks with fill 150 and NewSize 1500 clamp to 215 each,
            ' giving 2150. The next pass also gives 2150, so the loop exits.
            Do While AllLens <> NewSize
                Dim ShrinkBy As Integer = AllSize - NewSize
                Dim decimalShrink As Integer = ShrinkBy / 10
                AllLens = 0
                For ia As Integer = 0 To Me.BodyBytes.Count - 1
                    Dim arr() As Byte = Me.BodyBytes(ia)
                    Dim NewLen As Integer = arr.Length - 1 - decimalShrink
                    If ia = Me.BodyBytes.Count - 1 Then
                        If (decimalShrink * 10) < ShrinkBy Then
                            NewLen = NewLen - (ShrinkBy - decimalShrink * 10)
                        End If
                        If (decimalShrink * 10) > ShrinkBy Then
                            NewLen = NewLen - (decimalShrink * 10 - ShrinkBy)
                        End If
                    End If

                    ' The bound is at least fill + 64, so each block keeps 65 bytes past its fill
                    ' offset.
                    If NewLen < BodyBytesCurrOfs(ia) + 64 Then
                        NewLen = BodyBytesCurrOfs(ia) + 64
                    End If
                    Dim arrNew(NewLen) As Byte
                    AllLens += arrNew.Length
                    Me.BodyBytes(ia) = arrNew
                Next
                ' A pass that leaves the total unchanged ends the loop even if NewSize was not
                ' reached.
                If AllSize = AllLens Then
                    Exit Do
                Else
                    AllSize = AllLens
                End If
            Loop

        End If

        Me.ResizeDlg()
    End Sub

    Private Sub BlockButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, _
        Button2.Click, _
                Button3.Click, _
                        Button4.Click, Button5.Click, _
                                Button6.Click, _
                                        Button7.Click, _
                                                Button8.Click, _
                                                        Button9.Click, Button10.Click


        ' The Tag is set by ResizeDlg only on buttons that have a block, so the other buttons do
        ' nothing.
        If Not IsNothing(sender.Tag) Then
            Dim keys As ArrayList = sender.Tag
            Me.lvWords.Items.Clear()
            For ib = 0 To keys.Count - 1
                ' The first column numbers the words from 1, and the second holds the word itself.
                Dim lst As ListViewItem = Me.lvWords.Items.Add(ib + 1)
                lst.SubItems.Add(keys(ib))
            Next
        End If

    End Sub
End Class
