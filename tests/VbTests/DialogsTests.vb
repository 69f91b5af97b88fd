Imports System.IO
Imports LngEditor

''' <summary>
''' Exercises the main window's dialogs against the sample file. The extended-info dialog shows
''' header fields and the character blocks, and renames the language, which survives a save and a
''' reopen. Characters added in the add-characters dialog let a text that uses them be set and
''' saved. The character-map button starts charmap found through PATH. Font choice and checkbox
''' settings are kept in the registry key SettingsKey and read back by the next window.
''' </summary>
Public Class DialogsTests

    <Fact>
    Public Sub ExtendedInfoShowsTheFileAndRenamesItsLanguage()
        Dim lng As String = CopyOfSample()
        Using main As LngEditForm = MainWindowWith(lng)
            Answer(Sub() main.ExtendedInfoToolStripMenuItem.PerformClick(),
                   Sub(f)
                       Dim dlg As SpecialDlg = f
                       Assert.Equal("01 00 00", dlg.lbUnk.Text)
                       ' 13 is one more than the sample's twelve texts, and the length/position
                       ' list has that many rows.
                       Assert.Equal("13", dlg.tbVisLab.Text)
                       Assert.Equal("V1.0", dlg.lbLngEdition.Text)
                       Assert.Equal("English", dlg.tbLngName.Text)
                       ' The block list has one row per block, counted by the form's private
                       ' nChBlockCount.
                       Assert.Equal(GetPrivate(main, "nChBlockCount"), dlg.lvCharsBlock.Items.Count)
                       ' Selecting a block fills the list of its characters.
                       dlg.lvCharsBlock.Items(0).Selected = True
                       Assert.NotEmpty(dlg.lvChars.Items)
                       Assert.Equal({"0|0|0", "1|2|0"}, Rows(dlg.lvLabLenPos).Take(2))
                       Assert.Equal(13, dlg.lvLabLenPos.Items.Count)
                       dlg.tbLngName.Text = "Deutsch"
                       dlg.OK_Button.PerformClick()
                   End Sub)
            ' The window title ends with ": " and the language name, so the rename shows there at
            ' once.
            Assert.Equal("语言包编辑器_示例汉化: Deutsch", main.Text)
            ' Save writes back to the opened file, and OK dismisses the message that follows.
            Answer(Sub() main.SaveToolStripMenuItem.PerformClick(), Click(DialogResult.OK))
        End Using
        Using main As LngEditForm = MainWindowWith(lng)
            Assert.Equal("语言包编辑器_示例汉化: Deutsch", main.Text)
            ' Renaming the language leaves the texts untouched.
            Assert.Equal("Settings", TextsOf(main)(11))
        End Using
    End Sub

    <Fact>
    Public Sub AddedCharsAreEncodedByTheNextSave()
        Dim lng As String = CopyOfSample()
        Using main As LngEditForm = MainWindowWith(lng)
            main.tbLab.Text = "Zoo"
            ' Set is still disabled before the new characters are added.
            Assert.False(main.btnSet.Enabled)
            Answer(Sub() main.AddCharsToolStripMenuItem.PerformClick(),
                   Sub(f)
                       Dim dlg As AddCharForm = f
                       ' The dialog lists each distinct character of all texts once.
                       Assert.Equal(TextsOf(main).Cast(Of String).SelectMany(Function(s) s).Distinct().Count(), dlg.lvChars.Items.Count)
                       dlg.rtbNew.Text = "Zß"
                       ' The hex code 263A is added as its character, giving the ☺ that follows
                       ' "Zß".
                       dlg.tbHex.Text = "263A"
                       dlg.btnAddHex.PerformClick()
                       Assert.Equal("Zß☺", dlg.rtbNew.Text)
                       dlg.btnApply.PerformClick()
                   End Sub,
                   Click(DialogResult.Yes))
            CallPrivate(main, "SelectLineNum", "3")
            main.tbLab.Text = "Zoo ß ☺"
            ' After the add and selecting ID 3, a text using Z, ß and ☺ can be set.
            Assert.True(main.btnSet.Enabled)
            main.btnSet.PerformClick()
            Answer(Sub() main.SaveToolStripMenuItem.PerformClick(), Click(DialogResult.OK))
        End Using
        ' Reopening reads the third text back, which shows the new characters were encoded in the
        ' saved file.
        Assert.Equal("Zoo ß ☺", Reopen(lng)(2))
    End Sub

    <Fact>
    Public Sub CharacterMapButtonStartsCharmapFromThePath()
        Dim dir As String = Path.GetDirectoryName(TempPath("charmap.exe"))
        Dim marker As String = Path.Combine(dir, "started")
        ' The script creates the marker file when run, and chmod makes it executable.
        File.WriteAllText(Path.Combine(dir, "charmap.exe"), "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(dir, "charmap.exe")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The script's folder goes first in PATH, so it is found before anything else named
        ' charmap.exe.
        Environment.SetEnvironmentVariable("PATH", dir & Path.PathSeparator & oldPath)
        Try
            Using dlg As New AddCharForm
                dlg.Show()
                dlg.btnCharMap.PerformClick()
            End Using
            Dim waited As Integer = 0
            ' The process starts without waiting, so the test polls up to 50 times at 100 ms, 5
            ' seconds in all.
            While Not File.Exists(marker) AndAlso waited < 50
                Threading.Thread.Sleep(100)
                waited += 1
            End While
            Assert.True(File.Exists(marker))
        Finally
            ' PATH is restored even if the assertion fails.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

    <Fact>
    Public Sub FontInfoAndSettingsComeBackAtTheNextStart()
        Using main As LngEditForm = MainWindowWith(CopyOfSample())
            ' The font is set on the dialog beforehand, and OK accepts it for both the list and
            ' the menu.
            main.FontDialog1.Font = New Font(FontFamily.GenericSansSerif, 14)
            Answer(Sub() main.FontToolStripMenuItem.PerformClick(), Click(DialogResult.OK))
            Assert.Equal(14, Labels(main).Font.Size)
            Assert.Equal(14, main.MenuStrip1.Font.Size)
            Answer(Sub() main.InfoToolStripMenuItem.PerformClick(), Sub(f) CType(f, InfoDlg).OK_Button.PerformClick())

            main.cbSubstMC.Checked = True
            main.cbReplMC.Checked = False
            main.chAuto.Checked = True
            main.chNotControl.Checked = True
            main.cbShowToolTip.Checked = False
            main.chbInHex.Checked = True
            ' Closing the window is what stores the checkbox states for the next start.
            main.Close()
        End Using
        Try
            ' A plain New is used here because MainWindowWith would delete the stored settings
            ' first.
            Using main As New LngEditForm
                main.Show()
                Assert.Equal({True, False, True, True, False, True},
                             {main.cbSubstMC.Checked, main.cbReplMC.Checked, main.chAuto.Checked, main.chNotControl.Checked, main.cbShowToolTip.Checked, main.chbInHex.Checked})
            End Using
        Finally
            ' Deleting the key makes later tests start from the defaults. False means no error if
            ' the key is already gone.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
        End Try
    End Sub

End Class
