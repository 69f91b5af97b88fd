Imports System.IO
Imports LngEditor

Public Class DescriptionsTests

    <Fact>
    Public Sub DescriptionFilesAreAddedEditedAndLeadToTheirText()
        ' A comment, which the ID sort cannot place, leaves the file unsorted and whole; the main
        ' window stops listing descriptions at it with a message.
        Dim src As String = TempPath("CB.xml")
        File.WriteAllText(src, "<字串 v=""1""><字串 ID=""4"">save</字串><字串 ID=""2"">locale</字串><!--c--></字串>")
        Dim noRoot As String = TempPath("CB.xml")
        File.WriteAllText(noRoot, "<x/>")
        Dim copy As String = Path.Combine(Application.StartupPath, "Descriptions", "CB.xml")
        Try
            Using main As LngEditForm = MainWindowWith(CopyOfSample())
                ' A file of the same name that the list leaves out, lacking the root, is overwritten.
                File.Copy(noRoot, copy, True)
                Dim dlg As DescriptionsDlg = Nothing
                Answer(Sub() main.DescriptionsToolStripMenuItem.PerformClick(),
                       Sub(f)
                           dlg = f
                           dlg.btnAdd.PerformClick()
                           Assert.Equal({"2|locale", "4|save"}, Rows(dlg.lvLangDes))
                           ' Merging a file that lacks the root is refused with a message.
                           dlg.btnAdd.PerformClick()
                           dlg.lvLangDes.Items(1).Selected = True
                           dlg.rtbDes.Text = "save description"
                           dlg.lvLangDes.Items(0).Selected = True
                           dlg.lvLangDes.Items(1).Selected = False
                           CallPrivate(dlg, "lvLangDes_KeyDown", dlg.lvLangDes, New KeyEventArgs(Keys.Delete))
                           Assert.Equal({"4|save description"}, Rows(dlg.lvLangDes))
                           ' A right click with no file selected offers no jump.
                           dlg.lvLangDesFiles.Items(0).Selected = False
                           dlg.lvLangDes.Items(0).Selected = True
                           CallPrivate(dlg, "lvLangDes_MouseClick", dlg.lvLangDes, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                           Assert.False(dlg.GoToLabelToolStripMenuItem.Enabled)
                           dlg.lvLangDesFiles.Items(0).Selected = True
                           dlg.lvLangDes.Items(0).Selected = True
                           CallPrivate(dlg, "lvLangDes_MouseDoubleClick", dlg.lvLangDes, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                       End Sub,
                       Sub(f) Choose(dlg.OpenFileDialog1, src)(f),
                       Sub(f) Choose(dlg.OpenFileDialog1, noRoot)(f), Click(DialogResult.Yes), Click(DialogResult.OK),
                       Click(DialogResult.Yes),
                       Click(DialogResult.OK))
                Assert.Equal("<字串 v=""1""><字串 ID=""4"">save description</字串><!--c--></字串>", File.ReadAllText(copy).Replace(vbCr, "").Replace(vbLf, "").Replace("  ", ""))
                Assert.Equal("4", Labels(main).SelectedItems(0).Tag.ToString())
                Assert.Equal("save description", Labels(main).Items(3).SubItems(2).Text)
            End Using
        Finally
            File.Delete(copy)
        End Try
    End Sub

End Class
