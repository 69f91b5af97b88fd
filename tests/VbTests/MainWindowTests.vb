Imports System.IO
Imports System.Xml
Imports LngEditor

''' <summary>
''' Each test opens a fresh copy of the sample file, so edits and saves never reach the shared
''' sample.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' These are the sample file's texts in file order; "CB" and "en" come first.
    ''' </summary>
    Private Shared ReadOnly Sample() As String = {"CB", "en", "Open file", "Save file", "Exit", "Hello, World!", "Yes", "No", "Cancel", "Help", "About", "Settings"}

    <Fact>
    Public Sub OpenListsTextsWithDecimalOrHexIds()
        ' The test starts with no stored settings for the current user, so no earlier run's
        ' choices, such as hex Ids, change what it sees. False means a missing key is no error.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
        Using main As New LngEditForm
            main.Show()
            Dim lng As String = CopyOfSample()
            Answer(Sub() main.OpenToolStripMenuItem.PerformClick(), Choose(main.OpenFileDialog1, lng))
            Assert.Equal("语言包编辑器_示例汉化: English", main.Text)
            ' Rows read Id|text|. The tenth text, index 9, has Id 10 in decimal; once chbInHex is
            ' ticked the same row reads A.
            Assert.Equal("10|Help|", Rows(Labels(main))(9))
            Assert.Equal(Sample, Labels(main).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            main.chbInHex.Checked = True
            Assert.Equal("A|Help|", Rows(Labels(main))(9))
        End Using
    End Sub

    <Fact>
    Public Sub ButtonTooltipShowsAndHides()
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            ' The pointer comes onto the button, then rests there past the tooltip's delays.
            CallPrivate(main.btnLNGo, "OnMouseEnter", EventArgs.Empty)
            ' The wait lasts past the tooltip's auto-pop delay, plus 500 ms of margin. DoEvents
            ' pumps the timer messages that show and then hide it.
            Dim until As Date = Date.Now.AddMilliseconds(main.ToolTip2.AutoPopDelay + 500)
            Do While Date.Now < until
                Application.DoEvents()
            Loop
        End Using
    End Sub

    <Fact>
    Public Sub EditedTextIsAppliedAndInvalidCharsRefused()
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            ' Line numbers count from 1, so "3" selects index 2, "Open file".
            CallPrivate(main, "SelectLineNum", "3")
            main.tbLab.Text = "Open a file"
            main.btnSet.PerformClick()
            Assert.Equal("Open a file", TextsOf(main)(2))
            Assert.Equal(0, Labels(main).Items(2).ImageIndex)

            ' "Quit" is refused at once while typing. Ticking chNotControl lets "Quit!" through
            ' and enables Set again.
            main.tbLab.Text = "Quit"
            Assert.True(main.lbErr.Visible)
            Assert.False(main.btnSet.Enabled)
            main.chNotControl.Checked = True
            main.tbLab.Text = "Quit!"
            Assert.False(main.lbErr.Visible)
            Assert.True(main.btnSet.Enabled)

            ' With chAuto ticked, typing alone updates both the text array and the row, without
            ' Set. The earlier edit at index 2 is kept.
            main.chAuto.Checked = True
            CallPrivate(main, "SelectLineNum", "5")
            main.tbLab.Text = "Exit now"
            Assert.Equal("Exit now", TextsOf(main)(4))
            Assert.Equal("Exit now", Labels(main).Items(4).SubItems(1).Text)
            Assert.Equal("Open a file", TextsOf(main)(2))
        End Using
    End Sub

    <Fact>
    Public Sub GoToFindAndReplace()
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            main.tbLineNum.Text = "5"
            main.btnLNGo.PerformClick()
            Assert.Equal("Exit", main.tbLab.Text)
            main.chbInHex.Checked = True
            ' B in hex is 11, the eleventh text, "About"; in decimal "5" gave "Exit".
            main.tbLineNum.Text = "B"
            main.btnLNGo.PerformClick()
            Assert.Equal("About", main.tbLab.Text)
            main.chbInHex.Checked = False

            ' Find ignores case until cbSubstMC is ticked. "FILE" matches the two texts containing
            ' "file", then none.
            main.tbSubstr.Text = "FILE"
            main.btnSubstFind.PerformClick()
            Assert.Equal({"3|Open file|", "4|Save file|"}, Rows(GetPrivate(main, "lvFind")))
            main.cbSubstMC.Checked = True
            main.btnSubstFind.PerformClick()
            Assert.Empty(Rows(GetPrivate(main, "lvFind")))

            main.rtReplaceWhat.Text = "e"
            main.rtReplaceWith.Text = "a"
            Answer(Sub() main.btnReplace.PerformClick(), Click(DialogResult.OK))
            ' "Exit" keeps its capital E, so this replace matched case.
            Assert.Equal({"CB", "an", "Opan fila", "Sava fila", "Exit", "Hallo, World!", "Yas", "No", "Cancal", "Halp", "About", "Sattings"}, TextsOf(main).Cast(Of String))
            ' An empty text, as Load changes may leave, stays empty.
            Labels(main).Items(7).SubItems(1).Text = ""
            TextsOf(main)(7) = ""
            ' With cbReplMC clear, "o" also replaces capital O: "Opan fila" becomes "ipan fila"
            ' and "About" becomes "Abiut". The emptied eighth text stays "".
            main.cbReplMC.Checked = False
            main.rtReplaceWhat.Text = "o"
            main.rtReplaceWith.Text = "i"
            Answer(Sub() main.btnReplace.PerformClick(), Click(DialogResult.OK))
            Assert.Equal("ipan fila", TextsOf(main)(2))
            Assert.Equal("", TextsOf(main)(7))
            Assert.Equal("Abiut", Labels(main).Items(10).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddDeleteMoveAndSortTexts()
        Dim lng As String = CopyOfSample()
        Using main As LngEditForm = MainWindowWith(lng)
            main.btnAddNewString.PerformClick()
            ' A new text is appended as row 13 and shows as a single space until it is set.
            Assert.Equal("13| |", Rows(Labels(main))(12))
            main.tbLab.Text = "Net"
            main.btnSet.PerformClick()

            CallPrivate(main, "SelectLineNum", "7")
            ' Deleting "Yes" renumbers every later row down by one: "No" becomes 7 and "Net"
            ' becomes 12.
            Answer(Sub() main.btnDeleteLabel.PerformClick(), Click(DialogResult.Yes))
            Assert.Equal("7|No|", Rows(Labels(main))(6))
            Assert.Equal("12|Net|", Rows(Labels(main))(11))

            CallPrivate(main, "SelectLineNum", "4")
            ' Up on 4 swaps "Save file" above "Open file"; Down on 1 swaps "CB" below "en".
            main.btnUP.PerformClick()
            CallPrivate(main, "SelectLineNum", "1")
            main.btnDown.PerformClick()
            Dim expected() As String = {"en", "CB", "Save file", "Open file", "Exit", "Hello, World!", "No", "Cancel", "Help", "About", "Settings", "Net"}
            Assert.Equal(expected, TextsOf(main).Cast(Of String))

            ' Up on the first text and Down on the last move nothing; nor does any button once a
            ' click on the list's empty part has left no text selected.
            CallPrivate(main, "SelectLineNum", "1")
            ' The handlers are called directly so they run even if the buttons are disabled at the
            ' ends of the list.
            CallPrivate(main, "btnUP_Click", main.btnUP, EventArgs.Empty)
            CallPrivate(main, "SelectLineNum", "12")
            CallPrivate(main, "btnDown_Click", main.btnDown, EventArgs.Empty)
            CallPrivate(main, "SelectLineNum", "5")
            ' After deselection, Up, Down, Set and Delete must all leave the texts as they are.
            Labels(main).SelectedItems(0).Selected = False
            For Each b As Button In {main.btnUP, main.btnDown, main.btnSet, main.btnDeleteLabel}
                b.PerformClick()
            Next
            Assert.Equal(expected, TextsOf(main).Cast(Of String))

            ' The first click on a column sorts it in descending order.
            CallPrivate(main, "lvLabels_ColumnClick", Labels(main), New ColumnClickEventArgs(1))
            ' Sorting reorders only the rows. The texts keep their order, which the save and
            ' reopen below confirm.
            Assert.Equal(expected.OrderByDescending(Function(s) s, System.StringComparer.CurrentCulture), Labels(main).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))

            Answer(Sub() main.SaveToolStripMenuItem.PerformClick(), Click(DialogResult.OK))
            Assert.Equal(expected, Reopen(lng))
        End Using
    End Sub

    <Fact>
    Public Sub SaveKeepsABackupOfAFileWithoutExtension()
        ' The sample copy ends in .lng; moving it leaves a file named without an extension.
        Dim lng As String = Path.ChangeExtension(CopyOfSample(), Nothing)
        File.Move(lng & ".lng", lng)
        Using main As LngEditForm = MainWindowWith(lng)
            Answer(Sub() main.SaveToolStripMenuItem.PerformClick(), Click(DialogResult.OK))
        End Using
        ' Exactly one backup, named from the base name, is made beside the file, and the saved
        ' file reopens with the sample texts.
        Assert.Single(Directory.GetFiles(Path.GetDirectoryName(lng), "sample_*.bak"))
        Assert.Equal(Sample, Reopen(lng))
    End Sub

    <Fact>
    Public Sub SaveAsTxtWritesOneNumberedLinePerText()
        Dim txt As String = TempPath("sample.txt")
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            ' Filter index 2 picks the second file type, plain text.
            Answer(Sub() main.SaveasToolStripMenuItem.PerformClick(), Choose(main.SaveFileDialog1, txt, 2), Click(DialogResult.OK))
        End Using
        Dim data() As Byte = File.ReadAllBytes(txt)
        ' FF FE is the UTF-16 little-endian byte order mark. Each line then reads "n: text",
        ' numbered from 1.
        Assert.Equal(New Byte() {&HFF, &HFE}, data.Take(2))
        Assert.Equal(Sample.Select(Function(s, i) i + 1 & ": " & s), File.ReadAllLines(txt, System.Text.Encoding.Unicode))
    End Sub

    <Fact>
    Public Sub SaveAllAsChangesWritesEveryText()
        Dim xml As String = TempPath("ChangesAll_CB_en.xml")
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            Answer(Sub() main.SaveAllAsChangesToolStripMenuItem.PerformClick(), Choose(main.SaveFileDialog1, xml), Click(DialogResult.OK))
        End Using
        Dim doc As New XmlDocument
        doc.Load(xml)
        Assert.Equal("Changes", doc.DocumentElement.Name)
        ' Every text becomes one child of the Changes root, in file order, with ID counting from
        ' 1.
        Assert.Equal(Sample.Select(Function(s, i) i + 1 & "=" & s), doc.DocumentElement.ChildNodes.Cast(Of XmlNode).Select(Function(n) n.Attributes("ID").Value & "=" & n.InnerText))
    End Sub

End Class
