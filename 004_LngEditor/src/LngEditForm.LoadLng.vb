Option Explicit On
Option Infer Off

Imports System.IO


Partial Public Class LngEditForm
    Inherits Form
#Region "Public Methods"

#Region "Sub Routines"
    Private Sub SaveAsTxt(ByVal sf As String)
        Dim sw As New IO.StreamWriter(sf, False, System.Text.Encoding.Unicode)
        For i As Integer = 0 To SarrText.Count - 1
            sw.WriteLine(i + 1 & ": " & SarrText(i))
        Next
        sw.Close()
        MsgBox("保存文件", MsgBoxStyle.Information, "语言包编辑器_示例汉化")
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub LoadLngFile(ByVal sPathToFile As String)
        sFileName = sPathToFile

        ' Prepare formdata
        tbLab.Text = ""
        lvLabels.Items.Clear()
        SaveasToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        ExtendedInfoToolStripMenuItem.Enabled = True
        If isHaffmanAdditional Then AddCharsToolStripMenuItem.Enabled = True

        rtReplaceWith.Enabled = True
        rtReplaceWith.Text = ""
        rtReplaceWhat.Enabled = True
        rtReplaceWhat.Text = ""
        btnReplace.Enabled = False

        tbLineNum.Text = ""
        tbSubstr.Text = ""
        lvFind.Items.Clear()

        Dim fi As New System.IO.FileInfo(sPathToFile)
        sFileNameShort = Path.GetFileNameWithoutExtension(fi.Name)
        Dim nFileLenIn As Integer = CType(fi.Length, Integer)

        Dim fs As System.IO.FileStream

        Dim nBlkSpecialLen As Integer

        Dim nBlkCharLen, nBlkPosLen, nBlkTextSize As Integer

        Try
            fs = fi.OpenRead()
        Catch ex As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Dim br As New BinaryReader(fs, System.Text.Encoding.Unicode)
        If IsNothing(clh) Then clh = New clHeader
        clh.header = br.ReadBytes(3)
        clh.numVisibleLabels = br.ReadInt16()
        clh.nOfsTextPackVersion = br.ReadInt32()
        clh.nLangName = br.ReadInt32()
        clh.nBlockSpec = br.ReadInt32()
        clh.nBlockPos1 = br.ReadInt32()
        clh.nBlockPos2 = br.ReadInt32()
        clh.nBlockPos3 = br.ReadInt32()
        clh.nEndFilePos = br.ReadInt32()
        clh.unkInt = br.ReadInt32()
        If clh.nLangName < fs.Position OrElse clh.nBlockSpec < clh.nLangName OrElse _
           clh.nBlockPos1 < clh.nBlockSpec OrElse clh.nBlockPos2 < clh.nBlockPos1 OrElse _
           clh.nBlockPos3 < clh.nBlockPos2 OrElse clh.nBlockPos3 > nFileLenIn Then
            br.Close()
            fs.Close()
            MsgBox("Wrong format or error. Block offsets out of range")
            Exit Sub
        End If
        Dim nTPVlen As Integer = CType(clh.nLangName - fs.Position, Integer)
        clh.TextPackVersion = br.ReadBytes(nTPVlen)

        nBlkSpecialLen = clh.nBlockSpec - clh.nLangName

        ' language name
        fs.Seek(clh.nLangName, SeekOrigin.Begin)
        clh.sLanguage = New String(br.ReadChars(CType(nBlkSpecialLen / 2, Integer)))
        Me.Text = "语言包编辑器_示例汉化: " & clh.sLanguage

        Dim strTPVers As String = ""
        For i As Integer = 0 To clh.TextPackVersion.Length - 1
            strTPVers &= ChrW(clh.TextPackVersion(i))
        Next
        clh.TextPkgVers = strTPVers

        ' Char Specification
        fs.Seek(clh.nBlockSpec, SeekOrigin.Begin)
        Dim arrCharsSpec_ As New ArrayList

        nBlkCharLen = CType((clh.nBlockPos1 - clh.nBlockSpec) / 2, Integer)

        Dim arrSpecSpl() As Char = br.ReadChars(nBlkCharLen)
        For i As Integer = 1 To nBlkCharLen
            If Not arrSpecSpl(i - 1) = Chr(0) Then
                arrCharsSpec_.Add(arrSpecSpl(i - 1))
            Else
                arrCharsSpec_.Add(0)
            End If
        Next


        fs.Seek(clh.nBlockPos1, SeekOrigin.Begin)

        ' Char Block Length Specification
        nBlkPosLen = clh.nBlockPos2 - clh.nBlockPos1

        arrCharBlocksLastIndexes.Clear()
        If nBlkPosLen Mod 4 = 0 Then
            Dim chint As Integer = 0
            For i As Integer = 0 To CType(nBlkPosLen / (4) - 1, Integer)
                Dim arrChBPSpl() As Byte = br.ReadBytes(2)
                Dim n As Integer = GetIntFromBytes(br.ReadBytes(2))
                If n > 0 Then
                    chint += n + 1
                End If
                arrCharBlocksLastIndexes.Add(n)
            Next
        Else
            br.Close()
            fs.Close()
            MsgBox("Wrong format or error. Block Size must MOD 4")
            Exit Sub
        End If

        fs.Seek(clh.nBlockPos2, SeekOrigin.Begin)


        ' Char Substitutional Block
        nBlkTextSize = clh.nBlockPos3 - clh.nBlockPos2
        Dim arrTextSpl() As Byte = br.ReadBytes(nBlkTextSize)
        bitarr = New BitArray(arrTextSpl)
        Dim arrBSize As Integer = arrTextSpl.Length

        Dim c1, x As Integer
        c1 = 0
        Dim tmpa As New BitArray(8)
        For i As Integer = 0 To 8 * arrBSize - 1
            tmpa(c1) = bitarr(i)
            If c1 = 7 Then
                For j As Integer = i - 7 To i
                    bitarr(j) = tmpa(i - j)
                Next
                c1 = 0
            Else
                c1 += 1
            End If
        Next

        fs.Seek(clh.nBlockPos3, SeekOrigin.Begin)

        saLen = New ArrayList
        Dim arrCharsPositions As New ArrayList
        saBitPos = New ArrayList

        Dim count, strlen As Integer
        count = 0
        strlen = 0

        While fs.Position < (nFileLenIn)
            count += 1
            Dim c As Byte = br.ReadByte()
            strlen += c
            If c = 0 AndAlso count > 1 AndAlso count <= clh.numVisibleLabels Then
                Dim nSubPos As Integer = GetIntFromBytes(br.ReadBytes(2))
                Dim nSubLen As Integer = GetIntFromBytes(br.ReadBytes(1))
                saBitPos.Add(nSubPos)
                arrCharsPositions.Add(nSubLen)
            Else
                Dim crs() As Byte = br.ReadBytes(3)
                Dim nPos As Integer = GetIntFromBytes(crs)
                saBitPos.Add(nPos)
                arrCharsPositions.Add(0)
            End If
            saLen.Add(c)
        End While

        br.Close()
        fs.Close()

        For c2 As Integer = 1 To saLen.Count - 1
            If saLen(c2) = 0 AndAlso c2 < clh.numVisibleLabels Then
                saLen(c2) = (arrCharsPositions(c2) * 256) + (saLen(CType(saBitPos(c2), Integer)))
                saBitPos(c2) = saBitPos(CType(saBitPos(c2), Integer))
            End If
        Next

        ' fill blocks with Char Binary Tree
        nChBlockCount = 0
        c1 = 0 'začátek bloku
        Dim sa_bin As New ArrayList
        Dim nStartBlk As Integer = 0
        For i As Integer = 0 To arrCharBlocksLastIndexes.Count - 1
            x = CType(arrCharBlocksLastIndexes(i), Integer)
            If nStartBlk = 0 Then nStartBlk = i
            If i > 0 And i < arrCharBlocksLastIndexes.Count - 1 Then
                Dim a2 As Integer = 0
                Dim sa1_bin As New ArrayList

                nStartBlk = nStartBlk * 2
                For c3 As Integer = 1 To nStartBlk
                    Dim s2_bin As String = ""
                    If sa_bin.Count > 0 Then
                        Dim aa1 As ArrayList = CType(sa_bin(sa_bin.Count - 1), ArrayList)
                        s2_bin = aa1(a2) & s2_bin
                    End If
                    If (c3 Mod 2) = 0 Then
                        s2_bin &= "1"
                        a2 += 1
                    Else
                        s2_bin &= "0"
                    End If
                    sa1_bin.Add(s2_bin)
                Next
                sa_bin.Add(sa1_bin)
            End If
            If x > 0 Then
                bloks(nChBlockCount) = New ArrayList
                Dim nblP As Integer = 0
                For j As Integer = c1 To (x + c1)
                    Dim ChI As New ChInfo
                    Try
                        ChI.ch = CType(arrCharsSpec_(j), Char)
                        ChI.bHasSub = False
                    Catch ex As Exception
                        ChI.bHasSub = True
                    End Try
                    Dim az As ArrayList = CType(sa_bin(sa_bin.Count - 1), ArrayList)
                    ChI.code = CType(az(nblP), String)
                    nblP += 1
                    bloks(nChBlockCount).Add(ChI)
                Next
                c1 = (x) + c1 + 1
                nChBlockCount += 1
            End If
        Next


        ' fill Formlist
        FillList(clh.numVisibleLabels)
        tbLab.Enabled = True
        tbLineNum.Enabled = True
        tbSubstr.Enabled = True
        btnLNGo.Enabled = True
        btnSubstFind.Enabled = True

        ' select FIRST linenumber
        SelectLineNum("1")

        ' menu state
        btnAddNewString.Enabled = True
        btnDeleteLabel.Enabled = True
        btnUP.Enabled = False
        btnDown.Enabled = True
        btnInvest.Enabled = True
        SaveAllAsChangesToolStripMenuItem.Enabled = True
        SaveChangesToolStripMenuItem.Enabled = False
        LoadChangesToolStripMenuItem.Enabled = True
    End Sub
    Private Sub FillList(ByVal numlab As Integer)
        ' str length specification
        Dim arrCharLengthSpecification As New ArrayList
        If IsNothing(symb) Then symb = New ArrayList
        symb.Clear()

        Dim c1, i5, x, pchlb As Integer
        Dim arrMaxSymbNumInBlock_ As New ArrayList
        Dim arrSymbPosInBlocks_ As New ArrayList
        c1 = 0
        pchlb = 0
        For i As Integer = 0 To arrCharBlocksLastIndexes.Count - 2
            If arrCharBlocksLastIndexes(i) = 0 Then
                arrCharLengthSpecification.Add(c1)
                If c1 = 0 Then c1 = 1
                c1 *= 2
                Continue For
            End If
            i5 = 0
            For j As Integer = 0 To bloks(pchlb).Count - 1
                If CType(bloks(pchlb)(j), ChInfo).bHasSub Then
                    i5 += 1
                End If
            Next
            pchlb += 1
            arrCharLengthSpecification.Add(i5)
            ' Every node below an inner node of this level is a node of the next level.
            c1 = i5 * 2
        Next
        '
        ' fill symb with chars from bloks
        '
        For i2 As Integer = nChBlockCount - 1 To 0 Step -1
            For i3 As Integer = 0 To bloks(i2).Count - 1
                Dim ch2 As ChInfo = CType(bloks(i2)(i3), ChInfo)
                If Not ch2.bHasSub Then
                    symb.Add(ch2.ch)
                End If
            Next
        Next
        '
        ' fill substitution
        '
        Dim Psubst As New ArrayList

        x = 0
        For i As Integer = 0 To arrCharBlocksLastIndexes.Count - 2
            Dim lstSub As ChInfo
            Dim bHasCh As Boolean
            Dim SubCh As ChInfo
            Dim chr As Char
            If arrCharBlocksLastIndexes(i) = 0 Then
                ' no substitutions
                Psubst.Add(0)
                Continue For
            Else
                For k As Integer = 0 To bloks(x).Count - 1
                    lstSub = CType(bloks(x)(k), ChInfo)
                    bHasCh = False
                    For k2 As Integer = 0 To bloks(x).Count - 1
                        SubCh = CType(bloks(x)(k2), ChInfo)
                        If Not SubCh.bHasSub Then
                            bHasCh = True
                            Exit For
                        End If
                    Next
                    If Not bHasCh Then
                        Psubst.Add(0)
                        Exit For
                    End If
                    If Not lstSub.bHasSub Then
                        chr = lstSub.ch
                        ' find codepoint
                        For j As Integer = 0 To symb.Count - 1
                            If symb(j) = chr Then
                                Psubst.Add(j)
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            End If
            x += 1
        Next


        SarrText.Clear()

        Dim pBit As Integer = 0

        Dim lvi As ListViewItem

        lvLabels.Items.Clear()
        SetDefaultSort()


        lvLabels.BeginUpdate()
        tsPB.Maximum = numlab - 2
        tsPB.Value = 0
        For i As Integer = 0 To numlab - 2
            pBit = CType(saBitPos(i + 1), Integer)
            Dim byteIndex As Integer = CType(pBit / 8, Integer)
            Dim bitIndex As Integer = pBit Mod 8
            If i = numlab - 2 Then c1 = 55
            Dim label As String = ""
            Dim bEr As Boolean = False

            While label.Length < saLen(i + 1) AndAlso bEr = False
                x = 1
                Dim index As Integer = 0
                Try
                    index = CType(bitarr(pBit), Integer) * -1
                Catch ex As Exception
                End Try

                While index < arrCharLengthSpecification(x)
                    pBit += 1
                    index <<= 1
                    Try
                        index += CType(bitarr(pBit), Integer) * -1
                    Catch ex As Exception
                        bEr = True
                        x += 1
                        Exit While
                    End Try
                    x += 1
                End While
                Dim nSubst As Integer = 0
                Dim ch As Char
                Try
                    nSubst = CType(Psubst(x), Integer)
                Catch ex As Exception
                    nSubst = 0
                End Try
                ch = CType(symb(nSubst + index - arrCharLengthSpecification(x)), Char)
                label &= ch
                pBit += 1
            End While
            SarrText.Add(label)

            ' renumeration

            'that element start from 1
            Dim sNum As String = (i + 1).ToString()
            If chbInHex.Checked Then sNum = (i + 1).ToString("X")
            lvi = lvLabels.Items.Add((i + 1).ToString(), sNum, "")
            lvi.SubItems.Add(label)
            lvi.SubItems.Add("")
            lvi.Tag = i + 1
            tsPB.Value = i
            Application.DoEvents()
        Next
        lvLabels.EndUpdate()
        tsPB.Maximum = 0
        tsPB.Value = 0
        ' Try to load desctioption if exists
        ReloadDescription()
    End Sub
    Private Sub ReloadDescription()
        Dim desPath As String = Application.StartupPath
        desPath &= "\Descriptions\" & SarrText(0) & ".xml"

        Try
            ' Set empty all descriptions
            lvLabels.BeginUpdate()
            Dim desFile As New System.IO.FileInfo(desPath)
            If desFile.Exists Then
                For Each lvi As ListViewItem In lvLabels.Items
                    Application.DoEvents()
                    lvi.SubItems(2).Text = ""
                Next
                ' let's find the file
                Dim desDoc As New Xml.XmlDocument
                Try
                    desDoc.Load(desPath)
                Catch ex As Exception
                    lvLabels.EndUpdate()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "语言包编辑器_示例汉化")
                    Exit Sub
                End Try
                Dim dlang As Xml.XmlNode = desDoc("字串")

                tsPB.Maximum = dlang.ChildNodes.Count
                tsPB.Value = 0
                Dim c2 As Integer = 0
                For Each nd As Xml.XmlNode In dlang.ChildNodes
                    c2 += 1
                    Application.DoEvents()
                    tsPB.Value = c2
                    Dim sid As String = nd.Attributes("ID").Value
                    Dim sdes As String = nd.InnerText
                    Try
                        Dim lvi As ListViewItem = lvLabels.Items.Find(sid, False)(0)
                        lvi.SubItems(2).Text = sdes
                    Catch ex As Exception
                    End Try
                Next

                tsPB.Value = 0
            Else
                For Each lvi As ListViewItem In lvLabels.Items
                    lvi.SubItems(2).Text = ""
                    Application.DoEvents()
                Next
            End If
            lvLabels.EndUpdate()
        Catch ex As Exception
            lvLabels.EndUpdate()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "语言包编辑器_示例汉化")
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Functions"
    Function GetIntFromBytes(ByVal ba() As Byte) As Integer
        If ba.Length <> 4 Then
            ReDim Preserve ba(3)
        End If
        Return BitConverter.ToInt32(ba, 0)
    End Function


#End Region

#Region "Other Handles"
    Private Sub LngEditForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettingsToRegistry()
    End Sub

    Public Property isHaffmanAdditional() As Boolean
        Get
            Return bhAdd_
        End Get
        Set(ByVal value As Boolean)
            bhAdd_ = value
        End Set
    End Property

    Private Sub LngEditForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettingsFromRegistry()
        Dim di As String = Application.StartupPath
        di &= "\Descriptions"
        Dim dinfo As New DirectoryInfo(di)
        If dinfo.Exists = False Then
            dinfo.Create()
        End If
        SaveasToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        ExtendedInfoToolStripMenuItem.Enabled = False
        AddCharsToolStripMenuItem.Enabled = False
        lvLabels.ShowItemToolTips = True
        rtReplaceWith.Enabled = False
        rtReplaceWhat.Enabled = False
        btnReplace.Enabled = False


        If Command() <> String.Empty Then
            ' pokud existuje vstupní soubor - načíst
            Dim strComm As String = Command()
            Dim sf As String = strComm.Trim(New Char() {ControlChars.Quote}) ' trim all quotes
            sf = sf.Trim() ' trim spaces, if exists

            Try
                LoadLngFile(sf)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub LngEditForm_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        lvLabels.Columns(2).Width = lvLabels.Width - 25 - lvLabels.Columns(0).Width - lvLabels.Columns(1).Width
        lvFind.Columns(2).Width = lvFind.Width - 25 - lvFind.Columns(0).Width - lvFind.Columns(1).Width
        tsPB.Size = New Size(Size.Width - 162, tsPB.Size.Height)
    End Sub
    Private Sub lvLabels_ItemMouseHover(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemMouseHoverEventArgs) Handles lvLabels.ItemMouseHover
        If cbShowToolTip.Checked = True Then
            Dim stxt, sdes As String

            stxt = e.Item.SubItems(1).Text
            sdes = e.Item.SubItems(2).Text
            If stxt.Length > 120 Then
                stxt = stxt.Substring(0, 110) & " ..."
            End If
            ToolTip1.ToolTipTitle = "ID: " & e.Item.SubItems(0).Text & "   长度: " & e.Item.SubItems(1).Text.Length
            If IsNothing(sdes) OrElse sdes.Length = 0 Then
                ToolTip1.Show(stxt, lvLabels)
            Else
                ToolTip1.Show(sdes, lvLabels)
            End If
        End If
    End Sub
    Private Sub lvLabels_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvLabels.MouseLeave
        If cbShowToolTip.Checked = True Then
            ToolTip1.Hide(lvLabels)
        End If
    End Sub
    Private Sub lvLabels_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLabels.MouseMove
        ' provizorní testování pro zobrazení Tooltipu bez najetí na položku
        If cbShowToolTip.Checked = True Then
            Dim lv As ListViewItem = lvLabels.GetItemAt(e.X, e.Y)
            If Not IsNothing(lv) Then
                lvi_ = lv
                Dim stxt, sdes As String
                stxt = lv.SubItems(1).Text
                sdes = lv.SubItems(2).Text

                If stxt.Length > 120 Then
                    stxt = stxt.Substring(0, 110) & " ..."
                End If

                ToolTip1.ToolTipTitle = "ID: " & lv.SubItems(0).Text & "   长度: " & lv.SubItems(1).Text.Length
                If IsNothing(sdes) OrElse sdes.Length = 0 Then
                    ToolTip1.Show(stxt, lvLabels, New System.Drawing.Point(e.X + 20, e.Y))
                Else
                    ToolTip1.Show(sdes, lvLabels, New System.Drawing.Point(e.X + 20, e.Y))
                End If
            End If
        End If
    End Sub

    Private Sub lvLabels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvLabels.SelectedIndexChanged
        Try
            Dim i As Integer
            Int32.TryParse(CType(lvLabels.SelectedItems(0).Tag, String), i)
            tbLab.Text = CType(SarrText(i - 1), String)
            If i = 1 Then
                btnUP.Enabled = False
            Else
                btnUP.Enabled = True
            End If
            If i = lvLabels.Items.Count Then
                btnDown.Enabled = False
            Else
                btnDown.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Save(False)
    End Sub

    Private Sub ExtendedInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtendedInfoToolStripMenuItem.Click
        Dim ChangePropertiesDlg As New SpecialDlg
        ChangePropertiesDlg.Font = Me.Font
        ChangePropertiesDlg.LngHeader = clh
        ChangePropertiesDlg.CharBlocks = bloks
        ChangePropertiesDlg.BlocksCount = nChBlockCount
        ChangePropertiesDlg.LabelLNG = saLen
        ChangePropertiesDlg.LabelPos = saBitPos
        ChangePropertiesDlg.ShowDialog()
        clh.sLanguage = ChangePropertiesDlg.LngHeader.sLanguage
        ChangePropertiesDlg.Dispose()
        Me.Text = "语言包编辑器_示例汉化: " & clh.sLanguage
    End Sub
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        Dim InfoD As New InfoDlg
        InfoD.Font = Me.Font
        InfoD.ShowDialog()
        InfoD.Dispose()
    End Sub

    Private Sub btnLNGoclc()
        Dim nLineNum As Integer = 0
        If chbInHex.Checked Then
            Try
                Dim shexnum As String = "&H" & tbLineNum.Text
                nLineNum = CType(Val(shexnum), Integer)
            Catch ex As Exception
            End Try
            SelectLineNum(CStr(nLineNum))
        Else
            SelectLineNum(tbLineNum.Text)
        End If
    End Sub
    Private Sub btnLNGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLNGo.Click
        btnLNGoclc()
    End Sub
#End Region

#End Region

End Class
