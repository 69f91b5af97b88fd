' Edits which language and T9 IDs a language pack lists, using a table of language codes, names
' and IDs read from lngcodes.xml beside the executable. Each XML entry becomes one row in each of
' two check-box lists. Both rows hold the same XmlNode in Tag, so a name or ID edited through the
' selected row changes the document that btnUpateDb writes back. Ticking rows adds or removes IDs
' in LngLst.arLng and arT9, and RefreshData then rebuilds the ID text boxes and counts from those
' arrays. btnSave writes the header and both ID blocks into the file at sPathToFile.
Imports System.IO
Imports System.Xml

Public Class LngLstForm
    Private ln_ As LngEditForm.LngLst

    Public Property LngLst() As LngEditForm.LngLst
        Get
            Return ln_
        End Get
        Set(ByVal value As LngEditForm.LngLst)
            ln_ = value
        End Set
    End Property
    ''' <summary>
    ''' Path of the pack file that btnSave writes into in place.
    ''' </summary>
    Public sPathToFile As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds lngcodes.xml for the life of the form. Every row's Tag points into it, so edits stay
    ''' here until btnUpateDb saves them.
    ''' </summary>
    Private xmd As XmlDocument = New XmlDocument
    ''' <summary>
    ''' The arLng and arT9 positions of the selected row's ticked entries, found when its Id edit
    ''' begins: values typed on the way may equal another row's Id. -1 until then, and again after
    ''' a new selection or a tick, which moves the positions.
    ''' </summary>
    Private nIdEdLng As Integer = -1
    Private nIdEdT9 As Integer = -1

    ''' <summary>
    ''' Compares by string form. For strId "12" it finds an entry stored as 12 but not one stored as
    ''' "012". Returns the first match, or -1.
    ''' </summary>
    Private Shared Function IndexOfId(ByVal ar As ArrayList, ByVal strId As String) As Integer
        For i As Integer = 0 To ar.Count - 1
            If ar(i).ToString.Equals(strId) Then Return i
        Next
        Return -1
    End Function

    Private Sub LngLstForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strPathToXml As String = Application.StartupPath
        strPathToXml &= "\lngcodes.xml"
        Try
            xmd.Load(strPathToXml)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "语言包编辑器")
            Exit Sub
        End Try

        ' These are detached so that ticking rows below to mirror arLng and arT9 neither re-adds
        ' IDs nor runs RefreshData for each row. The ItemCheck refusal still applies to them.
        RemoveHandler lvLst_LNG.ItemChecked, AddressOf lvLst_LNG_ItemChecked
        RemoveHandler lvLst_T9.ItemChecked, AddressOf lvLst_T9_ItemChecked

        ' The root's children are the code entries. Each needs the 代码 and Id attributes; otherwise
        ' the loop stops with an exception.
        Dim xnd As XmlNode = xmd.FirstChild
        For Each x As XmlNode In xnd.ChildNodes
            Dim strCode As String = x.Attributes("代码").Value
            Dim strId As String = x.Attributes("Id").Value
            Dim strLang As String = x.InnerText
            ' An Id that does not parse shows as 0. For example, Id 26 shows as 26 and 1A.
            Dim nID As Integer = 0
            Integer.TryParse(strId, nID)
            Dim lvi As ListViewItem = lvLst_LNG.Items.Add(strCode, strCode)
            lvi.Tag = x
            lvi.SubItems.Add(strLang)
            lvi.SubItems.Add(CStr(nID))
            lvi.SubItems.Add(nID.ToString("X"))

            ' The T9 list gets its own row for the same node, so its ticks are kept apart from the
            ' language list's ticks.
            Dim lvi2 As ListViewItem = lvLst_T9.Items.Add(strCode, strCode)
            lvi2.Tag = x
            lvi2.SubItems.Add(strLang)
            lvi2.SubItems.Add(CStr(nID))
            lvi2.SubItems.Add(nID.ToString("X"))
        Next
        If IsNothing(LngLst) = False Then
            tbLngEdition.Text = LngLst.strTPV
            tbLngCount.Text = CStr(LngLst.nCountLanguages)
            tbT9Count.Text = CStr(LngLst.nCountT9)
            For i As Integer = 0 To LngLst.arLng.Count - 1
                tbidLNG.Text &= LngLst.arLng(i) & " "

                Dim lvLngItm As ListViewItem = Nothing
                For Each item2 As ListViewItem In lvLst_LNG.Items
                    Dim xnd2 As XmlNode = CType(item2.Tag, XmlNode)
                    ' The attribute text is compared with the array value's string. An ID with no
                    ' matching XML row is listed in tbidLNG_Unk instead of ticking a row.
                    If xnd2.Attributes("Id").Value.Equals(LngLst.arLng(i).ToString) Then
                        item2.Checked = True
                        lvLngItm = item2
                        Exit For
                    End If
                Next
                If IsNothing(lvLngItm) = True Then
                    tbidLNG_Unk.Text &= LngLst.arLng(i) & " "
                End If

            Next
            For i As Integer = 0 To LngLst.arT9.Count - 1
                tbidT9.Text &= LngLst.arT9(i) & " "

                Dim lvT9Itm As ListViewItem = Nothing
                For Each item2 As ListViewItem In lvLst_T9.Items
                    Dim xnd2 As XmlNode = CType(item2.Tag, XmlNode)
                    If xnd2.Attributes("Id").Value.Equals(LngLst.arT9(i).ToString) Then
                        item2.Checked = True
                        lvT9Itm = item2
                        Exit For
                    End If
                Next
                If IsNothing(lvT9Itm) = True Then
                    tbidT9_Unk.Text &= LngLst.arT9(i) & " "
                End If

            Next
        End If
        AddHandler lvLst_LNG.ItemChecked, AddressOf lvLst_LNG_ItemChecked
        AddHandler lvLst_T9.ItemChecked, AddressOf lvLst_T9_ItemChecked

    End Sub

    ''' <summary>
    ''' Recomputes the display from arLng and arT9 and sets the stored counts to the array lengths.
    ''' CByte throws OverflowException above 255 entries. Unlike Load, this never changes ticks; it
    ''' only finds the unknown IDs.
    ''' </summary>
    Private Sub RefreshData()
        tbidLNG.Text = String.Empty
        tbidT9.Text = String.Empty
        tbidLNG_Unk.Text = String.Empty
        tbidT9_Unk.Text = String.Empty
        tbLngCount.Text = CStr(LngLst.arLng.Count)
        tbT9Count.Text = CStr(LngLst.arT9.Count)
        LngLst.nCountLanguages = CByte(LngLst.arLng.Count)
        LngLst.nCountT9 = CByte(LngLst.arT9.Count)

        For i As Integer = 0 To LngLst.arLng.Count - 1
            tbidLNG.Text &= LngLst.arLng(i) & " "

            Dim lvLngItm As ListViewItem = Nothing
            For Each item2 As ListViewItem In lvLst_LNG.Items
                Dim xnd2 As XmlNode = CType(item2.Tag, XmlNode)
                If xnd2.Attributes("Id").Value.Equals(LngLst.arLng(i).ToString) Then
                    lvLngItm = item2
                    Exit For
                End If
            Next
            If IsNothing(lvLngItm) = True Then
                tbidLNG_Unk.Text &= LngLst.arLng(i) & " "
            End If

        Next
        For i As Integer = 0 To LngLst.arT9.Count - 1
            tbidT9.Text &= LngLst.arT9(i) & " "

            Dim lvT9Itm As ListViewItem = Nothing
            For Each item2 As ListViewItem In lvLst_T9.Items
                Dim xnd2 As XmlNode = CType(item2.Tag, XmlNode)
                If xnd2.Attributes("Id").Value.Equals(LngLst.arT9(i).ToString) Then
                    lvT9Itm = item2
                    Exit For
                End If
            Next
            If IsNothing(lvT9Itm) = True Then
                tbidT9_Unk.Text &= LngLst.arT9(i) & " "
            End If

        Next

    End Sub

    Private Sub tbIdEd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbIdEd.TextChanged
        Try
            Dim nId As Integer = 0
            ' Text that is not a whole number, including an empty box, becomes 0.
            Integer.TryParse(Me.tbIdEd.Text, nId)

            ' Each update has its own Try because SelectedItems.Item(0) throws when no row is
            ' selected. The outer Try then skips everything after the array update.
            Try
                Me.lvLst_LNG.SelectedItems.Item(0).SubItems(2).Text = CStr(nId)
            Catch ex As Exception

            End Try

            Dim strCode As String = Nothing
            Try
                strCode = CType(Me.lvLst_LNG.SelectedItems.Item(0).Tag, XmlNode).Attributes("代码").Value
            Catch ex As Exception

            End Try
            ' The T9 row is found by its code text, which matches the selected language row, so
            ' both rows show the new ID.
            Dim l_t9 As ListViewItem = Nothing
            For Each litem As ListViewItem In Me.lvLst_T9.Items
                If litem.Text.Equals(strCode) Then
                    l_t9 = litem
                    Exit For
                End If
            Next

            Try
                l_t9.SubItems(2).Text = CStr(nId)
            Catch ex As Exception

            End Try

            Try
                Me.lvLst_LNG.SelectedItems.Item(0).SubItems(3).Text = nId.ToString("X")
            Catch ex As Exception

            End Try

            Try
                l_t9.SubItems(3).Text = nId.ToString("X")
            Catch ex As Exception

            End Try

            ' A ticked row's entry in arLng or arT9 follows its Id, so unticking it later removes
            ' it.
            Dim strOld As String = CType(Me.lvLst_LNG.SelectedItems.Item(0).Tag, XmlNode).Attributes("Id").Value
            If IsNothing(Me.LngLst) = False AndAlso Not strOld.Equals(CStr(nId)) Then
                If Me.lvLst_LNG.SelectedItems.Item(0).Checked Then
                    ' For example, a ticked row has Id 12 at arLng position 3. Deleting the 2
                    ' gives strOld "12" and nId 1, so position 3 is found and set to 1. Typing 5
                    ' then gives strOld "1", and the cached 3 is reused even if another ticked row
                    ' has Id 1.
                    If nIdEdLng < 0 Then nIdEdLng = IndexOfId(LngLst.arLng, strOld)
                    If nIdEdLng >= 0 Then LngLst.arLng(nIdEdLng) = nId
                End If
                If IsNothing(l_t9) = False AndAlso l_t9.Checked Then
                    If nIdEdT9 < 0 Then nIdEdT9 = IndexOfId(LngLst.arT9, strOld)
                    If nIdEdT9 >= 0 Then LngLst.arT9(nIdEdT9) = nId
                End If
            End If
            ' Text that is not a number is stored as 0, after which ItemCheck refuses to tick the
            ' row.
            CType(Me.lvLst_LNG.SelectedItems.Item(0).Tag, XmlNode).Attributes("Id").Value = CStr(nId)
            ' Rebuilds the ID boxes so that they show the edited arrays.
            If IsNothing(Me.LngLst) = False Then RefreshData()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tbLanEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLanEdit.TextChanged
        Try

            Try
                ' The name goes to the selected language row, then to the T9 row with the same
                ' code, and last to the shared node.
                Me.lvLst_LNG.SelectedItems.Item(0).SubItems(1).Text = Me.tbLanEdit.Text
            Catch ex As Exception

            End Try
            Dim strCode As String = Nothing
            Try
                strCode = CType(Me.lvLst_LNG.SelectedItems.Item(0).Tag, XmlNode).Attributes("代码").Value
            Catch ex As Exception

            End Try
            Dim l_t9 As ListViewItem = Nothing
            For Each litem As ListViewItem In Me.lvLst_T9.Items
                If litem.Text.Equals(strCode) Then
                    l_t9 = litem
                    Exit For
                End If
            Next

            If IsNothing(l_t9) = False Then
                Try
                    l_t9.SubItems(1).Text = Me.tbLanEdit.Text
                Catch ex As Exception

                End Try
            End If

            ' Writing InnerText changes the document that btnUpateDb saves.
            CType(Me.lvLst_LNG.SelectedItems.Item(0).Tag, XmlNode).InnerText = Me.tbLanEdit.Text
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs before the tick state changes. Forcing NewValue to Unchecked keeps rows whose Id is
    ''' empty or 0 out of arLng. For example, once the ID box is cleared, the Id is "0" and the row
    ''' cannot be ticked.
    ''' </summary>
    Private Sub lvLst_LNG_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvLst_LNG.ItemCheck
        Dim xnd As XmlNode = CType(lvLst_LNG.Items(e.Index).Tag, XmlNode)
        Dim strID As String = xnd.Attributes("Id").Value
        If IsNothing(strID) = True OrElse strID.Length = 0 OrElse strID.Equals("0") Then
            e.NewValue = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule to the T9 list, which reads the same shared node.
    ''' </summary>
    Private Sub lvLst_T9_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvLst_T9.ItemCheck
        Dim xnd As XmlNode = CType(lvLst_T9.Items(e.Index).Tag, XmlNode)
        Dim strID As String = xnd.Attributes("Id").Value
        If IsNothing(strID) = True OrElse strID.Length = 0 OrElse strID.Equals("0") Then
            e.NewValue = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub lvLst_LNG_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvLst_LNG.ItemChecked
        ' A tick moves positions in the arrays, so the cached edit positions are dropped.
        nIdEdLng = -1
        nIdEdT9 = -1
        Dim xnd As XmlNode = CType(e.Item.Tag, XmlNode)
        Dim strID As String = xnd.Attributes("Id").Value
        ' Mono's ListView ignores ItemCheck's NewValue, so the refused tick is taken back here.
        If e.Item.Checked AndAlso (IsNothing(strID) OrElse strID.Length = 0 OrElse strID.Equals("0")) Then
            ' Setting Checked raises ItemChecked again with the row unticked, and that call runs
            ' the removal below for ID 0.
            e.Item.Checked = False
            Return
        End If
        Dim nID As Integer = 0
        Integer.TryParse(strID, nID)

        If IsNothing(Me.LngLst) = False Then
            ' Unticking removes only the first equal entry. Ticking skips an ID that is already
            ' present, so an entry is never duplicated.
            If e.Item.Checked = False Then
                For i As Integer = 0 To LngLst.arLng.Count - 1
                    If LngLst.arLng(i) = nID Then
                        LngLst.arLng.Remove(LngLst.arLng(i))
                        Exit For
                    End If
                Next
            Else
                Dim b As Boolean = False
                For i As Integer = 0 To LngLst.arLng.Count - 1
                    If LngLst.arLng(i) = nID Then
                        b = True
                        Exit For
                    End If
                Next
                If b = False Then
                    LngLst.arLng.Add(nID)
                End If
            End If
        End If

        ' Runs whether or not arLng changed, which keeps the counts and boxes in step.
        RefreshData()
    End Sub

    ''' <summary>
    ''' Same steps as the language handler, applied to arT9 only.
    ''' </summary>
    Private Sub lvLst_T9_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvLst_T9.ItemChecked
        nIdEdLng = -1
        nIdEdT9 = -1
        Dim xnd As XmlNode = CType(e.Item.Tag, XmlNode)
        Dim strID As String = xnd.Attributes("Id").Value
        If e.Item.Checked AndAlso (IsNothing(strID) OrElse strID.Length = 0 OrElse strID.Equals("0")) Then
            e.Item.Checked = False
            Return
        End If
        Dim nID As Integer = 0
        Integer.TryParse(strID, nID)

        If IsNothing(Me.LngLst) = False Then
            If e.Item.Checked = False Then
                For i As Integer = 0 To LngLst.arT9.Count - 1
                    If LngLst.arT9(i) = nID Then
                        LngLst.arT9.Remove(LngLst.arT9(i))
                        Exit For
                    End If
                Next
            Else
                Dim b As Boolean = False
                For i As Integer = 0 To LngLst.arT9.Count - 1
                    If LngLst.arT9(i) = nID Then
                        b = True
                        Exit For
                    End If
                Next
                If b = False Then
                    LngLst.arT9.Add(nID)
                End If
            End If
        End If

        RefreshData()

    End Sub

    Private Sub lvLst_LNG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLst_LNG.SelectedIndexChanged
        ' The new row's ID differs from the one being edited, so the cached positions are cleared
        ' before its values load.
        nIdEdLng = -1
        nIdEdT9 = -1
        Try
            ' With no selection, Item(0) throws and the outer Try leaves both boxes as they were.
            Dim lvi As ListViewItem = Me.lvLst_LNG.SelectedItems.Item(0)
            Try
                ' Setting these boxes can raise their TextChanged handlers, which write the values
                ' back into the row and node. An Id that does not parse is stored back as 0.
                Me.tbLanEdit.Text = CType(lvi.Tag, XmlNode).InnerText
            Catch ex As Exception

            End Try
            Try
                Dim nId As Integer = 0
                Integer.TryParse(CType(lvi.Tag, XmlNode).Attributes("Id").Value, nId)
                Me.tbIdEd.Text = CStr(nId)
            Catch ex As Exception

            End Try

            Me.tbLanEdit.Tag = lvi.Tag
            Me.tbIdEd.Tag = lvi.Tag
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnUpateDb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpateDb.Click
        Dim strPathToXml As String = Application.StartupPath
        strPathToXml &= "\lngcodes.xml"
        ' Writes the whole in-memory document, with every name and Id edited here, over
        ' lngcodes.xml. A write failure is not caught here.
        xmd.Save(strPathToXml)
        MsgBox("lngcodes.xml Updated", MsgBoxStyle.Information, "语言包编辑器")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim lngFi As FileInfo = New FileInfo(sPathToFile)
        Dim nDataByteSize As Integer = CInt(lngFi.Length)
        Dim lngStream As FileStream
        Try
            ' OpenWrite does not truncate, so any bytes past those written below stay as they were
            ' in the file.
            lngStream = lngFi.OpenWrite
        Catch ex As Exception
            MsgBox("File is locked by enather process", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Dim br As BinaryWriter = New BinaryWriter(lngStream, System.Text.Encoding.Unicode)
        Try
            ' The header fields are written in their own types. One byte per language ID follows
            ' right after them.
            br.Write(LngLst.bt1)
            br.Write(LngLst.TextPackVersion)
            br.Write(LngLst.nCountLanguages)
            br.Write(LngLst.nCountT9)

            ' The counts come from LngLst, which RefreshData sets to the array lengths. An ID
            ' above 255 makes CByte throw, and the Finally block still closes the file.
            For i As Integer = 0 To LngLst.nCountLanguages - 1
                Dim b As Byte = CByte(LngLst.arLng(i))
                br.Write(b)
            Next

            ' Zeros pad the file up to offset 63, where the T9 block starts. If the header and
            ' language IDs already reach past 63, the loop writes nothing and the Seek moves back,
            ' so the T9 bytes are written from 63 over them.
            While (lngStream.Position < 63)
                br.Write(CByte(0))
            End While
            br.Seek(63, SeekOrigin.Begin)
            For i As Integer = 0 To LngLst.nCountT9 - 1
                Dim b As Byte = CByte(LngLst.arT9(i))
                br.Write(b)
            Next

            ' Zeros pad the T9 block up to offset 112, where writing stops.
            While (lngStream.Position < 112)
                br.Write(CByte(0))
            End While
        Finally
            br.Close()
            lngStream.Close()
        End Try
        MsgBox("保存文件", MsgBoxStyle.Information, "语言包编辑器")
    End Sub

End Class
