Imports System.IO
Imports System.Xml
Imports LngEditor

''' <summary>
''' Each test builds its own list file, so no test depends on another's output. The shipped
''' lngcodes.xml supplies the rows and maps language codes to Ids, as the asserts show: "en" is 1,
''' "ru" 9, "fr" 3, "de" 2 and "xx" 0.
''' </summary>
Public Class LngLstTests

    ' LNG.LST: byte 0, ten version bytes, language count, T9 count, the language Ids from byte 13,
    ' the T9 Ids from byte 63, 112 bytes in all.
    Private Shared Function MakeLst(ByVal languages() As Byte, ByVal t9() As Byte) As String
        ' The array is 112 bytes, indices 0 to 111. Every slot not written below stays 0, and 0
        ' ends each Id list.
        Dim data(111) As Byte
        data(0) = 7
        ' The ten ASCII chars fill bytes 1 to 10 exactly, and the form shows them back in
        ' tbLngEdition.
        System.Text.Encoding.ASCII.GetBytes("V1.0.0.0.1").CopyTo(data, 1)
        data(11) = languages.Length
        data(12) = t9.Length
        languages.CopyTo(data, 13)
        ' There are 50 slots, bytes 13 to 62, for language Ids before the T9 Ids begin.
        t9.CopyTo(data, 63)
        Dim lst As String = TempPath("LNG.LST")
        File.WriteAllBytes(lst, data)
        Return lst
    End Function

    Private Shared Function Ticked(ByVal lv As ListView) As String()
        ' Gives the codes of the ticked rows, in list order, for comparison with string arrays.
        Return lv.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Function Row(ByVal lv As ListView, ByVal code As String) As ListViewItem
        ' Single throws if the code is missing or repeated, so a change to lngcodes.xml fails the
        ' test at once.
        Return lv.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = code)
    End Function

    ''' <summary>Opens the file as File > LNG.LST does, with the shipped lngcodes.xml beside the program.</summary>
    Private Shared Sub WithLst(ByVal lst As String, ByVal test As Action(Of LngLstForm))
        ' The editor reads lngcodes.xml beside the program, so the build's copy is put there
        ' first. Finally deletes it, so a test that writes to it leaves nothing behind for the
        ' next test.
        Dim codes As String = Path.Combine(Application.StartupPath, "lngcodes.xml")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lngcodes.xml"), codes, True)
        Try
            Using main As New LngEditForm
                ' Opening by reflection leaves exactly one LngLstForm among the open forms, which
                ' Single requires; Using then disposes it after the test body.
                CallPrivate(main, "OpenLngLst", lst)
                Using f As LngLstForm = Application.OpenForms.OfType(Of LngLstForm).Single()
                    test(f)
                End Using
            End Using
        Finally
            File.Delete(codes)
        End Try
    End Sub

    <Fact>
    Public Sub TickedLanguagesAreSavedIntoTheList()
        ' Id 42 has no row, so it cannot be ticked and is shown apart in tbidLNG_Unk. Every Id in
        ' these boxes is followed by a space.
        Dim lst As String = MakeLst({1, 9, 42}, {2})
        WithLst(lst, Sub(f)
                         Assert.Equal({"en", "ru"}, Ticked(f.lvLst_LNG))
                         Assert.Equal({"de"}, Ticked(f.lvLst_T9))
                         Assert.Equal("42 ", f.tbidLNG_Unk.Text)
                         Assert.Equal("V1.0.0.0.1", f.tbLngEdition.Text)

                         ' Ticking "fr" appends its Id, 3, after the unknown 42, so the count goes
                         ' from 3 to 4 and unknown Ids are kept.
                         Row(f.lvLst_LNG, "fr").Checked = True
                         Assert.Equal("4", f.tbLngCount.Text)
                         ' Id 0 cannot be ticked in either list.
                         Row(f.lvLst_LNG, "xx").Checked = True
                         Row(f.lvLst_T9, "xx").Checked = True
                         Assert.False(Row(f.lvLst_LNG, "xx").Checked Or Row(f.lvLst_T9, "xx").Checked)
                         ' The refused "xx" ticks change neither count nor Id list; the T9 side
                         ' still holds only Id 2.
                         Assert.Equal({"4", "1 9 42 3 ", "1", "2 "}, {f.tbLngCount.Text, f.tbidLNG.Text, f.tbT9Count.Text, f.tbidT9.Text})
                         Answer(Sub() f.btnSave.PerformClick(), Click(DialogResult.OK))
                     End Sub)
        ' After saving, the file keeps its 112 bytes. Byte 11 is 4, the Ids run 1, 9, 42, 3 from
        ' byte 13 with a 0 after, and the T9 count and Id stay 1 and 2 with a 0 after.
        Dim data() As Byte = File.ReadAllBytes(lst)
        Assert.Equal(112, data.Length)
        Assert.Equal(4, data(11))
        Assert.Equal(New Byte() {1, 9, 42, 3, 0}, data.Skip(13).Take(5))
        Assert.Equal(New Byte() {1, 2, 0}, data.Skip(12).Take(1).Concat(data.Skip(63).Take(2)))
    End Sub

    <Fact>
    Public Sub TickedRowsFollowTheirEditedId()
        WithLst(MakeLst({1, 9}, {}), Sub(f)
                                         Row(f.lvLst_LNG, "fr").Checked = True
                                         Row(f.lvLst_T9, "fr").Checked = True
                                         ' DoEvents lets the selection handler fill the edit boxes
                                         ' before the Id is typed.
                                         Row(f.lvLst_LNG, "fr").Selected = True
                                         Application.DoEvents()
                                         ' On the way to 12 the box holds 1, the Id of "en".
                                         f.tbIdEd.Text = "1"
                                         f.tbIdEd.Text = "12"
                                         ' The Id 3 is replaced by 12 in both lists. "en" keeps
                                         ' its single place even though Id 1 was passed through on
                                         ' the way, and no Id is left over as unknown.
                                         Assert.Equal({"1 9 12 ", "12 ", ""}, {f.tbidLNG.Text, f.tbidT9.Text, f.tbidLNG_Unk.Text})
                                         Row(f.lvLst_LNG, "fr").Checked = False
                                         Row(f.lvLst_T9, "fr").Checked = False
                                         ' Unticking "fr" removes 12 from both lists, back to the
                                         ' two Ids the file started with.
                                         Assert.Equal({"1 9 ", ""}, {f.tbidLNG.Text, f.tbidT9.Text})
                                     End Sub)
    End Sub

    <Fact>
    Public Sub EditedNameAndIdAreWrittenToLngcodes()
        WithLst(MakeLst({1}, {}), Sub(f)
                                      Row(f.lvLst_LNG, "xx").Selected = True
                                      Application.DoEvents()
                                      f.tbLanEdit.Text = "Suomi"
                                      f.tbIdEd.Text = "12"
                                      ' The new name shows on the "xx" row of the T9 list too,
                                      ' though only the language list's row was edited.
                                      Assert.Equal("Suomi", Row(f.lvLst_T9, "xx").SubItems(1).Text)
                                      ' btnUpateDb writes into the copy that WithLst placed beside
                                      ' the program, so the XML is loaded from there.
                                      Answer(Sub() f.btnUpateDb.PerformClick(), Click(DialogResult.OK))
                                      Dim doc As New XmlDocument
                                      doc.Load(Path.Combine(Application.StartupPath, "lngcodes.xml"))
                                      Dim xx As XmlNode = doc.SelectSingleNode("//*[@代码='xx']")
                                      Assert.Equal("Suomi", xx.InnerText)
                                      Assert.Equal("12", xx.Attributes("Id").Value)
                                      ' The entry is changed in place; the document still has 12
                                      ' entries.
                                      Assert.Equal(12, doc.DocumentElement.ChildNodes.Count)
                                  End Sub)
    End Sub

End Class
