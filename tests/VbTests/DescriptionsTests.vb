Imports System.IO
Imports LngEditor

Public Class DescriptionsTests

    <Fact>
    Public Sub DescriptionFilesAreAddedEditedAndLeadToTheirText()
        Dim src As String = TempPath("CB.xml")
        File.WriteAllText(src, "<字串><字串 ID=""4"">save</字串><字串 ID=""2"">locale</字串></字串>")
        Dim copy As String = Path.Combine(Application.StartupPath, "Descriptions", "CB.xml")
        Try
            Using main As LngEditForm = MainWindowWith(CopyOfSample())
                Dim dlg As DescriptionsDlg = Nothing
                Answer(Sub() main.DescriptionsToolStripMenuItem.PerformClick(),
                       Sub(f)
                           dlg = f
                           dlg.btnAdd.PerformClick()
                           Assert.Equal({"2|locale", "4|save"}, Rows(dlg.lvLangDes))
                           dlg.lvLangDes.Items(1).Selected = True
                           dlg.rtbDes.Text = "save description"
                           dlg.lvLangDes.Items(0).Selected = True
                           dlg.lvLangDes.Items(1).Selected = False
                           CallPrivate(dlg, "lvLangDes_KeyDown", dlg.lvLangDes, New KeyEventArgs(Keys.Delete))
                           Assert.Equal({"4|save description"}, Rows(dlg.lvLangDes))
                           dlg.lvLangDes.Items(0).Selected = True
                           CallPrivate(dlg, "lvLangDes_MouseDoubleClick", dlg.lvLangDes, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                       End Sub,
                       Sub(f) Choose(dlg.OpenFileDialog1, src)(f),
                       Click(DialogResult.Yes))
                Assert.Equal("<字串><字串 ID=""4"">save description</字串></字串>", File.ReadAllText(copy).Replace(vbCr, "").Replace(vbLf, "").Replace("  ", ""))
                Assert.Equal("4", Labels(main).SelectedItems(0).Tag.ToString())
                Assert.Equal("save description", Labels(main).Items(3).SubItems(2).Text)
            End Using
        Finally
            File.Delete(copy)
        End Try
    End Sub

End Class
