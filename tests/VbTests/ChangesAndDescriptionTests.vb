Imports System.IO
Imports System.Xml
Imports LngEditor

''' <summary>
''' Checks that a changed text saved to a changes XML file loads back into the same slot with its
''' changed mark, and that a description edited in the description dialog is written back to the
''' language's description file. The first test saves from one window and loads into a fresh window
''' opened on the unchanged copy. The description tests write CB.xml under the startup folder's
''' Descriptions directory, which every test sees, so each deletes it in Finally. A file whose IDs
''' are out of order is saved sorted; a file holding a comment keeps its order, attribute and
''' comment.
''' </summary>
Public Class ChangesAndDescriptionTests

    <Fact>
    Public Sub SavedChangesAreLoadedIntoTheRightTexts()
        Dim lng As String = CopyOfSample()
        Dim changes As String = Path.Combine(Path.GetDirectoryName(lng), "Changes_CB_en.xml")
        Using main As LngEditForm = MainWindowWith(lng)
            ' ID 4 is row index 3 in the list, because IDs count from 1 and rows from 0.
            CallPrivate(main, "SelectLineNum", "4")
            main.tbLab.Text = "Save a file"
            main.btnSet.PerformClick()
            ' Setting a text marks its row with image 0. The rows left alone keep -1, as the check
            ' after loading shows.
            Assert.Equal(0, Labels(main).Items(3).ImageIndex)
            ' The save dialog gets the path, and OK dismisses the message shown after saving.
            Answer(Sub() main.SaveChangesToolStripMenuItem.PerformClick(),
                   Choose(main.SaveFileDialog1, changes), Click(DialogResult.OK))
        End Using
        Dim doc As New XmlDocument
        doc.Load(changes)
        ' Only the one changed text is written, keyed by its ID.
        Assert.Equal("<Changes><字串 ID=""4"">Save a file</字串></Changes>", doc.OuterXml)

        ' The second window opens the unchanged .lng file, so the new text can only come from
        ' loading the changes.
        Using main As LngEditForm = MainWindowWith(lng)
            ' Yes answers the question asked before loading, and OK answers the message shown
            ' after it.
            Answer(Sub() main.LoadChangesToolStripMenuItem.PerformClick(),
                   Choose(main.OpenFileDialog1, changes), Click(DialogResult.Yes), Click(DialogResult.OK))
            ' Only the fourth text changes, from "Save file" to "Save a file".
            Assert.Equal({"CB", "en", "Open file", "Save a file", "Exit", "Hello, World!", "Yes", "No", "Cancel", "Help", "About", "Settings"}, TextsOf(main).Cast(Of String))
            Assert.Equal("Save a file", Labels(main).Items(3).SubItems(1).Text)
            Assert.Equal({-1, -1, -1, 0, -1, -1, -1, -1, -1, -1, -1, -1}, Labels(main).Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
        End Using
    End Sub

    <Fact>
    Public Sub DescriptionOfATextIsEditedInItsLanguageFile()
        Dim des As String = Path.Combine(Application.StartupPath, "Descriptions", "CB.xml")
        Directory.CreateDirectory(Path.GetDirectoryName(des))
        ' ID 5 is written before ID 3, so the saved file shows whether the IDs were sorted.
        File.WriteAllText(des, "<字串><字串 ID=""5"">five</字串><字串 ID=""3"">three</字串></字串>")
        Try
            Using main As LngEditForm = MainWindowWith(CopyOfSample())
                ' The description of ID 3 appears in the third column of row index 2.
                Assert.Equal("three", Labels(main).Items(2).SubItems(2).Text)
                CallPrivate(main, "SelectLineNum", "3")
                Answer(Sub() CallPrivate(main, "ShowDescription", Labels(main)),
                       Sub(f)
                           Dim dlg As DesDlg = f
                           Assert.Equal("three", dlg.Description)
                           dlg.Description = "three, changed"
                           dlg.OK_Button.PerformClick()
                       End Sub)
                Assert.Equal("three, changed", Labels(main).Items(2).SubItems(2).Text)
            End Using
            Dim doc As New XmlDocument
            doc.Load(des)
            ' After the edit, ID 3 comes before ID 5.
            Assert.Equal("<字串><字串 ID=""3"">three, changed</字串><字串 ID=""5"">five</字串></字串>", doc.OuterXml)
        Finally
            File.Delete(des)
        End Try
    End Sub

    <Fact>
    Public Sub DescriptionFileWithACommentKeepsEverything()
        Dim des As String = Path.Combine(Application.StartupPath, "Descriptions", "CB.xml")
        Directory.CreateDirectory(Path.GetDirectoryName(des))
        File.WriteAllText(des, "<字串 v=""1""><字串 ID=""3"">three</字串><!--c--><字串 ID=""5"">five</字串></字串>")
        Try
            ' The comment ends the listing of descriptions with a message, and the list draws again.
            Dim main As LngEditForm = Nothing
            ' MainWindowWith runs inside the lambda so that the OK answer reaches the message it
            ' raises. The window is assigned to main and then handed to Using.
            Answer(Sub() main = MainWindowWith(CopyOfSample()), Click(DialogResult.OK))
            Using main
                ' The list's private updating flag is cleared, even though the listing stopped
                ' early at the comment.
                Assert.False(CBool(GetPrivate(Labels(main), "updating")))
                CallPrivate(main, "SelectLineNum", "3")
                Answer(Sub() CallPrivate(main, "ShowDescription", Labels(main)),
                       Sub(f)
                           CType(f, DesDlg).Description = "three, changed"
                           CType(f, DesDlg).OK_Button.PerformClick()
                       End Sub)
            End Using
            Dim doc As New XmlDocument
            doc.Load(des)
            ' With a comment present, only the edited text changes: the v attribute, the comment
            ' and the original order stay.
            Assert.Equal("<字串 v=""1""><字串 ID=""3"">three, changed</字串><!--c--><字串 ID=""5"">five</字串></字串>", doc.OuterXml)
        Finally
            File.Delete(des)
        End Try
    End Sub

End Class
