Imports System.Xml
Imports LngEditor

''' <summary>
''' Compares the sample file with a second .lng that differs only in the fifth text, ID 5. It checks
''' both lists of changes, saving all changes from either side, and saving only the ticked rows
''' after untick-all and tick-all. A second test feeds texts of uneven lengths through the compare
''' dialog's own loader.
''' </summary>
Public Class CompareFilesTests

    ''' <summary>
    ''' Loading and then reading OuterXml drops the whitespace between elements, so the saved file
    ''' can be compared as one string.
    ''' </summary>
    Private Shared Function ChangesIn(ByVal file As String) As String
        Dim doc As New XmlDocument
        doc.Load(file)
        Return doc.OuterXml
    End Function

    <Fact>
    Public Sub TheOneDifferentTextIsListedAndSaved()
        Dim f1 As String = CopyOfSample()
        Dim f2 As String = TempPath("other.lng")
        ' These are the sample's twelve texts except the fifth, which is "Exit now" instead of
        ' "Exit".
        Using other As LngEditForm = FormWithTexts("CB", "en", "Open file", "Save file", "Exit now", "Hello, World!", "Yes", "No", "Cancel", "Help", "About", "Settings")
            SaveBin(other, f2)
        End Using
        Using main As LngEditForm = MainWindowWith(f1)
            main.CompareFilesToolStripMenuItem.PerformClick()
            ' The compare dialog is not modal, so it is picked from the open forms after the menu
            ' click returns.
            Using cf As CompareFilesDlg = Application.OpenForms.OfType(Of CompareFilesDlg).Single()
                ' Both Browse buttons go through the same OpenFileDialog1, so each is answered
                ' with its own file.
                Answer(Sub() cf.btnBrowse1.PerformClick(), Choose(cf.OpenFileDialog1, f1))
                Answer(Sub() cf.btnBrowse2.PerformClick(), Choose(cf.OpenFileDialog1, f2))
                cf.btnCompare.PerformClick()
                ' Each list of changes shows the other file's text.
                Assert.Equal({"5|Exit now"}, Rows(cf.lvChanges1))
                ' Each side lists ID 5 with the text found in the opposite file.
                Assert.Equal({"5|Exit"}, Rows(cf.lvChanges2))

                Dim x1 As String = TempPath("F1.xml")
                Answer(Sub() cf.btnSave1.PerformClick(), Choose(cf.SaveFileDialog1, x1), Click(DialogResult.OK))
                Assert.Equal("<Changes><字串 ID=""5"">Exit now</字串></Changes>", ChangesIn(x1))
                Dim x2 As String = TempPath("F2.xml")
                Answer(Sub() cf.btnSave2.PerformClick(), Choose(cf.SaveFileDialog1, x2), Click(DialogResult.OK))
                Assert.Equal("<Changes><字串 ID=""5"">Exit</字串></Changes>", ChangesIn(x2))

                Dim none As String = TempPath("none.xml")
                ' With every row unticked, saving only the ticked rows gives an empty root
                ' element.
                cf.btnUnChAll1.PerformClick()
                Answer(Sub() cf.btnSaveChk1.PerformClick(), Choose(cf.SaveFileDialog1, none), Click(DialogResult.OK))
                Assert.Equal("<Changes />", ChangesIn(none))
                Dim ticked As String = TempPath("ticked.xml")
                ' Ticking all again brings back the single difference.
                cf.btnChAll1.PerformClick()
                Answer(Sub() cf.btnSaveChk1.PerformClick(), Choose(cf.SaveFileDialog1, ticked), Click(DialogResult.OK))
                Assert.Equal("<Changes><字串 ID=""5"">Exit now</字串></Changes>", ChangesIn(ticked))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UnevenTreesAndALongLastTextAreReadAsSaved()
        ' The trees and the long last text of LngRoundTripTests, read by the dialog's own loader.
        Dim texts() As String = {New String("a"c, 64) & New String("b"c, 16), String.Concat(Enumerable.Repeat("cdefghijklmn", 4)), New String("x"c, 300) & "yz"}
        Dim file As String = TempPath("uneven.lng")
        Using f As LngEditForm = FormWithTexts(texts)
            SaveBin(f, file)
        End Using
        ' The dialog is never shown, and its private loader fills lv1 directly.
        Using cf As New CompareFilesDlg
            CallPrivate(cf, "LoadLngFile", file, cf.lv1)
            ' The texts are 80, 48 and 302 characters long, and the second column must give each
            ' one back whole.
            Assert.Equal(texts, cf.lv1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        End Using
    End Sub

End Class
