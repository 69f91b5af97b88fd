' Edits the strings of a loaded language pack, which are held in two parallel stores. The first is
' the lvLabels list, where each item's Tag is the numeric string ID, sub-item 1 is its text and
' sub-item 2 is its description. The second is SarrText, where the text of ID n sits at index n -
' 1. Typing with Applay, bulk Replace and loading a changes file each write both stores, mark the
' item with ImageIndex 0 and enable Save Changes, which later writes out only items with
' ImageIndex 0. Typed, replacement and (optionally) loaded text is checked character by character
' against the symb set. The lvFind search pane holds copies of matching items with the same Tag,
' so double-clicks and description edits in either list can reach the matching item in the other.
Imports System.Xml

Partial Public Class LngEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects and scrolls to the lvLabels item whose Tag equals the given ID, searching linearly
    ''' because the list may be sorted by any column and so position says nothing about ID.
    ''' </summary>
    Private Sub SelectLineNum(ByVal sPos As String)
        Dim n_pos As Integer = 0
        ' A string that is not a number leaves n_pos at 0 rather than stopping, so the search then
        ' runs for ID 0.
        Integer.TryParse(sPos, n_pos)
        If n_pos >= 0 Then
            Try
                Dim li1 As ListViewItem = Nothing
                Dim i As Integer
                Dim lbl_id As Integer
                For i = 0 To lvLabels.Items.Count - 1
                    lbl_id = 0
                    ' An unparsable Tag also becomes 0 here, so it can only ever match a requested
                    ' ID of 0.
                    Integer.TryParse(lvLabels.Items(i).Tag, lbl_id)
                    If lbl_id = n_pos Then
                        li1 = lvLabels.Items(i)
                        Exit For
                    End If
                Next
                If Not IsNothing(li1) Then
                    ' Both selection collections are cleared so that only the found item stays
                    ' selected, even in a multi-select list.
                    lvLabels.SelectedIndices.Clear()
                    lvLabels.SelectedItems.Clear()
                    li1.Selected = True
                    li1.Focused = True
                    li1.EnsureVisible()
                End If
                ' The list takes focus even when no item matched, so the user returns to the label
                ' list either way.
                lvLabels.Focus()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lvFind from every lvLabels item whose text (sub-item 1) contains tbSubstr; an empty
    ''' search box leaves the previous results untouched.
    ''' </summary>
    Private Sub btnSubstFindclc()
        If (tbSubstr.Text.Length > 0) Then
            lvFind.Items.Clear()
            For i As Integer = 0 To lvLabels.Items.Count - 1
                Dim test_st As String = lvLabels.Items(i).SubItems.Item(1).Text
                Dim find_st As String = tbSubstr.Text

                ' With match-case off, both sides are lower-cased, so searching "ok" finds "OK"
                ' and "Ok".
                If Not cbSubstMC.Checked Then
                    test_st = test_st.ToLower
                    find_st = find_st.ToLower
                End If

                Const full_mode As String = ""
                If test_st.IndexOf(find_st) >= 0 Then
                    ' The Tag is converted to Integer so the label can be shown in hex: ID 26
                    ' shows as "1A" when chbInHex is checked, "26" otherwise.
                    Dim lvID As Integer = lvLabels.Items(i).Tag
                    Dim s_label As String = lvID
                    If chbInHex.Checked Then
                        s_label = lvID.ToString("X")
                    End If
                    ' The label serves as both key and text, with an empty image key; the Tag
                    ' copied next is what ties the result back to its lvLabels item.
                    Dim lvItem As ListViewItem = lvFind.Items.Add("" & s_label, s_label, full_mode)
                    lvItem.Tag = lvLabels.Items(i).Tag
                    lvItem.SubItems.Add(lvLabels.Items(i).SubItems.Item(1).Text)
                    ' The third sub-item is added empty and then overwritten with the source
                    ' item's description, so the result rows carry text and description just as
                    ' lvLabels does.
                    lvItem.SubItems.Add(full_mode)
                    lvItem.SubItems.Item(2).Text = lvLabels.Items(i).SubItems(2).Text
                End If
            Next
        End If
    End Sub

    Private Sub btnSubstFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubstFind.Click
        btnSubstFindclc()
    End Sub

    Private Sub lvFind_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvFind.MouseDoubleClick
        If lvFind.Items.Count > 0 Then
            ' The Tag here is the lvLabels ID copied by the search, so SelectLineNum can find the
            ' source item whatever the sort order.
            Dim n_pos As String = lvFind.SelectedItems(0).Tag
            SelectLineNum(n_pos)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if every character of str is in symb; an empty string returns True because
    ''' the loop never runs, and a non-empty string is rejected outright when symb is Nothing.
    ''' </summary>
    Private Function IsValidText(ByVal str As String) As Boolean
        Dim vRet As Boolean = True
        For Each ch As Char In str
            If Not IsNothing(symb) Then
                vRet = symb.Contains(ch)
                If vRet Then
                    Continue For
                Else
                    Exit For
                End If
            Else
                vRet = False
                Exit For
            End If
        Next
        Return (vRet)
    End Function

    ''' <summary>
    ''' Validates the tbLab text and also refreshes the length label and the pbChars bar as a side
    ''' effect, so every caller updates that display too.
    ''' </summary>
    Private Function IsValidText() As Boolean
        Dim vRet As Boolean = True
        Dim strTextToValidate As String
        strTextToValidate = tbLab.Text
        lbStrLen.Text = "长度: " & strTextToValidate.Length

        ' Up to 255 characters the bar shows the length itself; beyond that it shows the length
        ' wrapped modulo 255.
        If strTextToValidate.Length <= 255 Then
            pbChars.Value = strTextToValidate.Length
            pbChars.ForeColor = Color.Green
        Else
            Dim ilen As Integer
            ' Assigning the Double quotient to an Integer rounds it to the nearest value, so the
            ' next steps must handle quotients rounded either up or down.
            ilen = strTextToValidate.Length / 255
            ' Worked example for 300 chars: 300/255 rounds to 1, 255 - 300 = -45, which is negated
            ' to 45. For 400 chars: rounds to 2, 510 - 400 = 110, and 255 - 110 = 145. Both equal
            ' the length mod 255.
            ilen = (ilen * 255) - strTextToValidate.Length
            If ilen > 0 Then
                ilen = 255 - ilen
            Else
                ilen = ilen * -1
            End If
            pbChars.Value = ilen
            pbChars.ForeColor = Color.Blue
        End If

        ' Empty text is always invalid and turns the length label red; otherwise the label takes
        ' Label1's colour as the normal colour.
        If strTextToValidate.Length = 0 Then
            lbStrLen.ForeColor = Color.Red
            vRet = False
        Else
            lbStrLen.ForeColor = Label1.ForeColor
            vRet = True
        End If

        ' With chNotControl checked, non-empty text skips the character check; empty text still
        ' falls through, the loop does nothing and False is returned.
        If vRet AndAlso chNotControl.Checked = True Then Return (vRet)
        For Each ch As Char In strTextToValidate
            If Not IsNothing(symb) Then 'Check chars

                ' Stops at the first character not in symb, so vRet ends False if any character is
                ' unsupported.
                vRet = symb.Contains(ch)

                If vRet Then
                    Continue For
                Else
                    Exit For
                End If
            Else
                vRet = False
                Exit For
            End If
        Next

        Return (vRet)
    End Function

    ''' <summary>
    ''' KeyDown runs before the pressed key reaches the box, so this check sees the old text; KeyUp
    ''' and TextChanged repeat it on the new text.
    ''' </summary>
    Private Sub tbLab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLab.KeyDown
        If Not IsValidText() Then
            If tbLab.Text.Length > 0 Then
                ' The error label is shown only for non-empty invalid text; empty text disables
                ' Set without an error message.
                lbErr.Visible = True
            Else
                lbErr.Visible = False
            End If
            btnSet.Enabled = False
        Else
            lbErr.Visible = False
            btnSet.Enabled = True
        End If
        ' With chAuto checked, every valid edit is applied at once; Applay may run several times
        ' per keystroke, each time writing the same value.
        If chAuto.Checked AndAlso btnSet.Enabled Then Applay()
    End Sub

    Private Sub tbLab_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLab.KeyUp
        If Not IsValidText() Then
            If tbLab.Text.Length > 0 Then
                lbErr.Visible = True
            Else
                lbErr.Visible = False
            End If
            btnSet.Enabled = False
        Else
            lbErr.Visible = False
            btnSet.Enabled = True
        End If
        ' Repeats the KeyDown logic once the key has changed the text, so the button state and any
        ' auto-apply reflect the current content.
        If chAuto.Checked AndAlso btnSet.Enabled Then Applay()
    End Sub

    Private Sub tbLab_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLab.TextChanged
        If Not IsValidText() Then
            If tbLab.Text.Length > 0 Then
                lbErr.Visible = True
            Else
                lbErr.Visible = False
            End If
            btnSet.Enabled = False
        Else
            lbErr.Visible = False
            btnSet.Enabled = True
        End If
        ' Also covers changes made by code, such as Replace and Load Changes setting tbLab.Text
        ' for the selected item.
        If chAuto.Checked AndAlso btnSet.Enabled Then Applay()
    End Sub

    ''' <summary>
    ''' On leaving the box, only the error label is refreshed; btnSet keeps the state set by the
    ''' last key or text event, and that state decides the auto-apply.
    ''' </summary>
    Private Sub tbLab_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLab.Validated
        If Not IsValidText() Then
            If tbLab.Text.Length > 0 Then
                lbErr.Visible = True
            Else
                lbErr.Visible = False
            End If
        Else
            lbErr.Visible = False
        End If
        If chAuto.Checked AndAlso btnSet.Enabled Then Applay()
    End Sub

    ''' <summary>
    ''' Writes tbLab's text into the selected lvLabels item and into SarrText at the item's ID - 1,
    ''' so ID 1 lands in SarrText(0).
    ''' </summary>
    Private Sub Applay()
        ' A click on the list's empty part leaves no label selected.
        If lvLabels.SelectedItems.Count = 0 Then Exit Sub
        Dim orig_Text As String = lvLabels.SelectedItems(0).SubItems(1).Text
        Dim check_id As Integer
        ' The item is marked with ImageIndex 0 only when the text really differs, so re-applying
        ' the same text does not add it to a Save Changes file.
        If Not orig_Text.Equals(tbLab.Text) Then
            lvLabels.SelectedItems(0).ImageIndex = 0
        End If
        lvLabels.SelectedItems(0).SubItems(1).Text = tbLab.Text
        Integer.TryParse(lvLabels.SelectedItems(0).Tag, check_id)

        SarrText(check_id - 1) = tbLab.Text
        ' Save Changes is enabled even when the text was unchanged.
        SaveChangesToolStripMenuItem.Enabled = True
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Applay()
    End Sub

#Region "Sorting"

    ''' <summary>
    ''' Each column keeps its own direction flag, which is toggled on every click; the first click
    ''' on a column after a reset sets its flag to True.
    ''' </summary>
    Private Sub lvLabels_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvLabels.ColumnClick
        If lvLabels.Items.Count > 0 Then
            If (e.Column = 0) Then
                bSort_Col1 = Not bSort_Col1
                ' Column 0 holds the IDs and uses ListViewItemComparer, while the text and
                ' description columns use ListViewItemComparerStr; assigning ListViewItemSorter
                ' makes the ListView re-sort at once.
                lvLabels.ListViewItemSorter = New ListViewItemComparer(e.Column, bSort_Col1)
            ElseIf (e.Column = 1) Then
                bSort_Col2 = Not bSort_Col2
                lvLabels.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col2)
            ElseIf (e.Column = 2) Then
                bSort_Col3 = Not bSort_Col3
                lvLabels.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col3)
            End If
            Try
                ' With nothing selected, SelectedItems(0) throws, and the empty Catch makes the
                ' scroll a no-op.
                lvLabels.SelectedItems(0).EnsureVisible()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears all direction flags and the sorter; removing the sorter does not restore any earlier
    ''' order, it only stops further sorting.
    ''' </summary>
    Private Sub SetDefaultSort()
        bSort_Col1 = False
        bSort_Col2 = False
        bSort_Col3 = False
        lvLabels.ListViewItemSorter = Nothing
    End Sub

#End Region

#Region "Replace"

    ''' <summary>
    ''' Replace is allowed only when both the search and the replacement text are non-empty and
    ''' every replacement character is in symb; unlike IsValidText, chNotControl has no effect here.
    ''' </summary>
    Private Function IsValidReplaceWithText() As Boolean
        If (rtReplaceWhat.Text.Length = 0) Then Return False
        Dim vRet As Boolean = True
        Dim strTextToValidate As String
        strTextToValidate = rtReplaceWith.Text
        If strTextToValidate.Length = 0 Then
            vRet = False
            Return vRet
        End If
        For Each ch As Char In strTextToValidate
            If Not IsNothing(symb) Then 'Check chars

                vRet = symb.Contains(ch)
                If vRet Then
                    Continue For
                Else
                    Exit For
                End If
            Else
                vRet = False
                Exit For
            End If
        Next
        Return (vRet)
    End Function


    ''' <summary>
    ''' Validity depends on both boxes, so each event of both rtReplaceWith and rtReplaceWhat
    ''' recomputes the button state.
    ''' </summary>
    Private Sub rtReplaceWith_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtReplaceWith.KeyDown
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWith_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtReplaceWith.KeyUp
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWith_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtReplaceWith.TextChanged
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWith_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtReplaceWith.Validated
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWhat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtReplaceWhat.KeyDown
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWhat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtReplaceWhat.KeyUp
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWhat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtReplaceWhat.TextChanged
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    Private Sub rtReplaceWhat_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtReplaceWhat.Validated
        btnReplace.Enabled = IsValidReplaceWithText()
    End Sub

    ''' <summary>
    ''' Replaces the search text in every lvLabels text, counting and marking only the entries that
    ''' changed, then reports the count.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        Dim counter As Integer = 0
        tsPB.Maximum = lvLabels.Items.Count
        tsPB.Value = 0
        For i As Integer = 0 To lvLabels.Items.Count - 1
            Dim orig_str As String = lvLabels.Items(i).SubItems(1).Text
            Dim new_str As String = Nothing
            If cbReplMC.Checked Then
                ' With match-case checked, the replace uses the case-sensitive String.Replace;
                ' otherwise the VB Replace with CompareMethod.Text runs from position 1 with no
                ' count limit (-1), so "ok" also replaces "OK".
                new_str = orig_str.Replace(rtReplaceWhat.Text, rtReplaceWith.Text)
            Else
                new_str = Replace(orig_str, rtReplaceWhat.Text, rtReplaceWith.Text, 1, -1, CompareMethod.Text)
            End If
            ' Only strings that actually changed are counted, marked and written to SarrText. The
            ' text compare takes the Nothing that Replace returns for an empty string as "".
            If new_str <> orig_str Then
                counter += 1
                lvLabels.Items(i).SubItems(1).Text = new_str
                lvLabels.Items(i).ImageIndex = 0
                If lvLabels.SelectedItems.Count > 0 AndAlso lvLabels.Items(i) Is lvLabels.SelectedItems(0) Then
                    ' Setting tbLab.Text raises tbLab_TextChanged, which revalidates and, with
                    ' chAuto on, applies the same new text again.
                    tbLab.Text = new_str
                End If

                Dim lbl_id As Integer
                Integer.TryParse(lvLabels.Items(i).Tag, lbl_id)
                ' SarrText is indexed from the item's own ID, not from its list position, so the
                ' write stays correct under any sort order.
                SarrText(lbl_id - 1) = new_str
                SaveChangesToolStripMenuItem.Enabled = True
            End If
            ' The bar runs from 0 to Count - 1 against a maximum of Count, and DoEvents keeps the
            ' window painting during long passes.
            tsPB.Value = i
            Application.DoEvents()
        Next
        MsgBox("更新" & counter & " item(s)", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "语言包编辑器_示例工作室")
    End Sub

#End Region

#Region "Description"

    ''' <summary>
    ''' Opens the descriptions dialog for the whole pack, passing the hex setting and, as the
    ''' edition, the text of the item whose key is "1".
    ''' </summary>
    Private Sub DescriptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionsToolStripMenuItem.Click
        Dim dlg As DescriptionsDlg = New DescriptionsDlg()
        dlg.isInHex = chbInHex.Checked

        Try
            ' Items.Find matches item keys; if no item has key "1", indexing the empty result
            ' throws and the edition is left unset.
            dlg.LanguageEdition = lvLabels.Items.Find("1", False)(0).SubItems(1).Text
        Catch ex As Exception
        End Try

        dlg.Font = Me.Font
        dlg.ShowDialog()
        ' ShowDialog is modal, so descriptions are reloaded only after the dialog closes, and only
        ' when strings are loaded.
        If lvLabels.Items.Count > 0 Then ReloadDescription()

        If Not IsNothing(dlg.SelStringID) Then
            Try
                ' A selected ID from the dialog is looked up by item key; an ID with no such key
                ' throws into the empty Catch and nothing is selected.
                Dim li As ListViewItem = lvLabels.Items.Find(dlg.SelStringID, False)(0)
                li.Focused = True
                li.Selected = True
                li.EnsureVisible()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Edits the description of the selected item in lstv through DesDlg, using the file
    ''' Descriptions\&lt;SarrText(0)&gt;.xml under the program folder. On OK, it copies the new
    ''' description to the item with the same ID in the other list.
    ''' </summary>
    Private Sub ShowDescription(ByVal lstv As ListView)
        If SarrText.Count > 0 Then
            Dim xmlf As String
            xmlf = Application.StartupPath
            xmlf = xmlf & ("\Descriptions\" & SarrText(0) & ".xml")

            Dim dlg As DesDlg = New DesDlg
            dlg.Font = Me.Font
            dlg.LanguageEdition = SarrText(0)
            Dim lbl_id As Integer = 0
            ' lstv must have a selected item here; the MouseDown handlers disable the menu entry
            ' when there is none.
            Integer.TryParse(lstv.SelectedItems(0).Tag, lbl_id)
            dlg.isInHex = chbInHex.Checked
            dlg.StringID = lbl_id
            dlg.LanguageDescriptionFilePath = xmlf

            If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                With lstv
                    Dim lvItem As ListViewItem = .SelectedItems(0)
                    lvItem.SubItems(2).Text = dlg.Description


                    If lstv Is lvLabels Then
                        For Each li As ListViewItem In lvFind.Items
                            ' Both Tags are compared as integer strings; lvFind items carry the
                            ' lvLabels Tag, and only the first match is updated.
                            If CInt(li.Tag).ToString.Equals(lvItem.Tag.ToString) Then
                                li.SubItems(2).Text = lvItem.SubItems(2).Text
                                Exit For
                            End If
                        Next
                    End If

                    If lstv Is lvFind Then
                        For Each li As ListViewItem In lvLabels.Items
                            If CInt(li.Tag).ToString.Equals(lvItem.Tag.ToString) Then
                                li.SubItems(2).Text = lvItem.SubItems(2).Text
                                Exit For
                            End If
                        Next
                    End If

                End With
            End If
        End If

    End Sub

    Private Sub DescriptionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionToolStripMenuItem.Click
        ' The menu item's Tag holds the ListView that was last pressed, stored by the MouseDown
        ' handlers, so a mouse press must come before this click.
        ShowDescription(CType(CType(sender, ToolStripMenuItem).Tag, ListView))
    End Sub

    Private Sub lvLabels_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLabels.MouseDown
        ' The entry is usable only with strings loaded and an item selected, but the list is
        ' stored as the Tag in both cases so the target is always the last list pressed.
        If SarrText.Count = 0 OrElse lvLabels.SelectedItems.Count = 0 Then
            DescriptionToolStripMenuItem.Enabled = False
            DescriptionToolStripMenuItem.Tag = sender
        Else
            DescriptionToolStripMenuItem.Enabled = True
            DescriptionToolStripMenuItem.Tag = sender
        End If
    End Sub

    Private Sub lvFind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvFind.MouseDown
        If SarrText.Count = 0 OrElse lvFind.SelectedItems.Count = 0 Then
            DescriptionToolStripMenuItem.Enabled = False
            DescriptionToolStripMenuItem.Tag = sender
        Else
            DescriptionToolStripMenuItem.Enabled = True
            DescriptionToolStripMenuItem.Tag = sender
        End If
    End Sub


    ''' <summary>
    ''' Double-clicking lvLabels edits the description, while double-clicking lvFind jumps to the
    ''' string instead.
    ''' </summary>
    Private Sub lvLabels_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLabels.MouseDoubleClick
        ShowDescription(lvLabels)
    End Sub

#End Region

#Region "Save Load Changes"

    ''' <summary>
    ''' Writes only the items marked with ImageIndex 0 to an XML file whose default name is built
    ''' from SarrText(0) and SarrText(1), the same parts LoadChanges checks for.
    ''' </summary>
    Private Sub SaveChangesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveChangesToolStripMenuItem.Click
        If SarrText.Count > 0 Then
            SaveFileDialog1.FileName = "Changes_" & SarrText(0) & "_" & SarrText(1)
            SaveFileDialog1.Filter = "XML|*.xml"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim XMLDoc As XmlDocument
                XMLDoc = New XmlDocument
                Dim root As XmlNode
                root = XMLDoc.AppendChild(XMLDoc.CreateElement("Changes"))

                tsPB.Maximum = lvLabels.Items.Count
                tsPB.Value = 0
                Dim counter As Integer = 0

                ' Re-sorts through the column-0 comparer with the flag False so the file lists
                ' entries in the same order LoadChanges relies on, and the next click on column 0
                ' toggles from there.
                bSort_Col1 = False
                lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
                Try
                    lvLabels.SelectedItems(0).EnsureVisible()
                Catch ex As Exception

                End Try
                For Each lvitem As ListViewItem In lvLabels.Items
                    Application.DoEvents()
                    counter = counter + 1

                    If lvitem.ImageIndex = 0 Then

                        Dim vNode As XmlNode
                        ' Each entry becomes an element named 字串 with an ID attribute (the Tag)
                        ' and the text as its content; LoadChanges reads only the ID attribute and
                        ' the text, whatever the element is named.
                        vNode = root.AppendChild(XMLDoc.CreateElement("字串"))
                        Dim vAttribute As XmlAttribute
                        vAttribute = XMLDoc.CreateAttribute("ID")
                        vAttribute.Value = lvitem.Tag
                        vNode.Attributes.Append(vAttribute)
                        vNode.InnerText = lvitem.SubItems(1).Text
                    End If
                    ' The counter runs from 1 to Count over every item, written or not, so the bar
                    ' reaches its maximum of Count.
                    tsPB.Value = counter
                    Application.DoEvents()
                Next
                XMLDoc.Save(SaveFileDialog1.FileName)
                MsgBox("保存文件", MsgBoxStyle.Information, "语言包编辑器_示例工作室(Changes)")
                ' Setting Maximum back to 0 empties the bar once the file is saved.
                tsPB.Maximum = 0
                tsPB.Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies an XML changes file to the loaded pack, matching entries by their ID attribute.
    ''' </summary>
    Private Sub LoadChangesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadChangesToolStripMenuItem.Click
        If SarrText.Count > 0 Then
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "XML|*.xml"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim Apply As Boolean
                Dim XMLDoc As XmlDocument
                XMLDoc = New XmlDocument

                Dim FilePath As String = OpenFileDialog1.FileName
                Apply = False
                ' IndexOf > 0 needs each part after the start of the path: with SarrText(0) = "CB"
                ' and SarrText(1) = "en", "C:\x\Changes_CB_en.xml" passes, and so does
                ' "ChangesAll_CB_en.xml".
                If FilePath.IndexOf("_" & SarrText(0)) > 0 AndAlso FilePath.IndexOf("_" & SarrText(1) & ".xml") > 0 Then
                    Apply = True
                Else
                    If MsgBox("File name must contain Language Version, and Language Local (examle: Changes_CB_en.xml )" & vbCrLf & _
                              "This file name do not contain this info or information not correct" & vbCrLf & _
                              "Do you realy applay this file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Apply = True
                    Else
                        Apply = False
                    End If
                End If
                If Apply Then
                    Try
                        XMLDoc.Load(FilePath)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "语言包编辑器_示例工作室")
                        ' A file that fails to parse stops the load before anything is changed.
                        Return
                    End Try

                    ' The first child node of the document is taken as the Changes root, and each
                    ' of its children as one entry.
                    Dim root As XmlNode = XMLDoc.ChildNodes(0)
                    tsPB.Maximum = root.ChildNodes.Count
                    tsPB.Value = 0
                    Dim counter As Integer = 0

                    ' This resets the sort so that position node_id - 1 holds the entry whose ID is
                    ' node_id. The lookup below depends on it.
                    bSort_Col1 = False
                    lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
                    Try
                        lvLabels.SelectedItems(0).EnsureVisible()
                    Catch ex As Exception

                    End Try
                    Dim check_chars As Boolean = False
                    ' Checking is optional because it calls IsValidText(str) on every loaded text;
                    ' that check ignores chNotControl.
                    If MsgBox("Do you whant validate every symbol? (Very slow but safe)", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "语言包编辑器_示例工作室") = MsgBoxResult.Yes Then check_chars = True
                    For Each nd As XmlNode In root.ChildNodes
                        ' Each child node is read for an ID attribute and its text.
                        Dim id_st As String = nd.Attributes("ID").Value
                        Dim new_text As String = nd.InnerText

                        Dim is_valid As Boolean = True

                        If check_chars Then
                            is_valid = IsValidText(new_text)
                        End If

                        ' The load stops at the first invalid text, but entries applied before it
                        ' remain changed in both the list and SarrText.
                        If Not is_valid Then
                            MsgBox("String NOT VALID!!! (contain unsupported symbol)" & vbCrLf & vbCrLf & new_text & vbCrLf & vbCrLf & "Apply Changes File - Stoped.", MsgBoxStyle.Exclamation, "语言包编辑器_示例工作室")
                            tsPB.Maximum = 0
                            tsPB.Value = 0
                            Return
                        End If

                        Application.DoEvents()
                        Dim node_id As Integer
                        ' An unparsable ID becomes 0 and, like any ID beyond the item count,
                        ' matches no item and is skipped without notice.
                        Integer.TryParse(id_st, node_id)
                        Dim lvitem As ListViewItem = Nothing
                        If node_id >= 1 AndAlso node_id <= lvLabels.Items.Count Then lvitem = lvLabels.Items(node_id - 1)
                        If Not IsNothing(lvitem) Then
                            counter = counter + 1
                            With lvitem
                                ' If the changed item is selected, the edit box is refreshed too,
                                ' which raises tbLab_TextChanged.
                                If .Selected Then tbLab.Text = new_text
                                .ImageIndex = 0
                                .SubItems(1).Text = new_text
                                Dim lbl_id As Integer
                                Integer.TryParse(.Tag, lbl_id)
                                ' SarrText is written at the item's own Tag - 1, which matches
                                ' node_id - 1 when the sort places IDs by position.
                                SarrText(lbl_id - 1) = new_text
                                ' The bar advances only for applied entries, so skipped IDs leave
                                ' it short of its maximum.
                                tsPB.Value = counter
                            End With
                        End If

                        Application.DoEvents()
                    Next
                    SaveChangesToolStripMenuItem.Enabled = True
                    MsgBox("应用文件", MsgBoxStyle.Information, "语言包编辑器_示例工作室(Changes)")
                    tsPB.Maximum = 0
                    tsPB.Value = 0
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes every item, changed or not, in the same format as Save Changes, with a default name
    ''' starting "ChangesAll_" that still passes LoadChanges' name check.
    ''' </summary>
    Private Sub SaveAllAsChangesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAllAsChangesToolStripMenuItem.Click
        If SarrText.Count > 0 Then
            SaveFileDialog1.FileName = "ChangesAll_" & SarrText(0) & "_" & SarrText(1)
            SaveFileDialog1.Filter = "XML|*.xml"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim XMLDoc As XmlDocument
                XMLDoc = New XmlDocument
                Dim root As XmlNode
                root = XMLDoc.AppendChild(XMLDoc.CreateElement("Changes"))

                tsPB.Maximum = lvLabels.Items.Count
                tsPB.Value = 0
                Dim counter As Integer = 0

                bSort_Col1 = False
                lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
                Try
                    lvLabels.SelectedItems(0).EnsureVisible()
                Catch ex As Exception

                End Try
                ' Unlike Save Changes, there is no ImageIndex test here, so items added with
                ' ImageIndex 1 are also written.
                For Each lvitem As ListViewItem In lvLabels.Items
                    Application.DoEvents()
                    counter = counter + 1

                    Dim vNode As XmlNode
                    vNode = root.AppendChild(XMLDoc.CreateElement("字串"))
                    Dim vAttribute As XmlAttribute
                    vAttribute = XMLDoc.CreateAttribute("ID")
                    vAttribute.Value = lvitem.Tag
                    vNode.Attributes.Append(vAttribute)
                    vNode.InnerText = lvitem.SubItems(1).Text
                    tsPB.Value = counter
                    Application.DoEvents()
                Next
                XMLDoc.Save(SaveFileDialog1.FileName)
                MsgBox("保存文件", MsgBoxStyle.Information, "语言包编辑器_示例工作室(All Changes)")
                tsPB.Maximum = 0
                tsPB.Value = 0
            End If
        End If
    End Sub

#End Region

#Region "Compare files"

    ''' <summary>
    ''' Opens the compare dialog modelessly, so each click creates another independent window.
    ''' </summary>
    Private Sub CompareFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompareFilesToolStripMenuItem.Click
        Dim cf As New CompareFilesDlg()
        cf.isInHex = chbInHex.Checked
        cf.Font = Me.Font
        cf.Show()
    End Sub

#End Region

#Region "Set Font"

    Private Sub FontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontToolStripMenuItem.Click
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the form, menu and status strip are set here; DescriptionsDlg, DesDlg and
            ' CompareFilesDlg copy Me.Font when they are created.
            Me.Font = FontDialog1.Font
            MenuStrip1.Font = FontDialog1.Font
            StatusStrip1.Font = FontDialog1.Font
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Appends a new string whose ID is one past the current count, after re-sorting with the
    ''' column-0 comparer so the new row follows the others.
    ''' </summary>
    Private Sub btnAddNewString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewString.Click
        bSort_Col1 = False
        lvLabels.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)
        Try
            lvLabels.SelectedItems(0).EnsureVisible()
        Catch ex As Exception

        End Try

        ' With 120 items, the new item gets key "121" and shows "121", or "79" in hex; the key
        ' stays decimal so Items.Find by decimal ID works.
        Dim s_label As String = (lvLabels.Items.Count + 1).ToString
        If chbInHex.Checked Then s_label = (lvLabels.Items.Count + 1).ToString("X")
        Dim lvItem As ListViewItem = lvLabels.Items.Add((lvLabels.Items.Count + 1).ToString, s_label, "")
        ' ImageIndex 1 keeps the new item out of Save Changes until its text is applied, which
        ' sets ImageIndex 0.
        lvItem.ImageIndex = 1
        ' After the Add, Count already includes the new item, so the Tag equals the new ID (121 in
        ' the example).
        lvItem.Tag = lvLabels.Items.Count

        lvItem.SubItems.Add(" ")
        lvItem.SubItems.Add("")
        ' The matching SarrText entry keeps the ID - 1 indexing, with ID 121 at SarrText(120), as
        ' long as SarrText and the list have the same length.
        SarrText.Add(" ")
        clh.numVisibleLabels += 1

        ' The new item is selected, focused and scrolled into view so it is ready to edit.
        lvItem.Selected = True
        lvItem.Focused = True
        lvItem.EnsureVisible()

    End Sub
End Class
