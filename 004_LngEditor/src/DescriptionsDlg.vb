' Lists the XML description files kept in a Descriptions folder under the application's startup
' path and edits the ID and text entries of the selected one. Selecting a file loads it into an
' XmlDocument held in lvLangDes.Tag, and each row's Tag points at its XmlNode, so typing in rtbDes
' changes the document in memory. strFpOld_ holds the path that document came from. Before another
' file is loaded, and on add, delete, go to label or OK, the document is sorted by numeric ID
' through ReorderXml and saved to that path. Adding a file copies it into the folder, or merges
' its entries into the matching listed file when a file of that name is already listed.
Imports System.IO
Imports System.Xml
Imports System.Collections


Public Class DescriptionsDlg

    ''' <summary>
    ''' When True, IDs are shown in hexadecimal in the description list, for example ID "255" shows
    ''' as "FF". The ID stored in the XML keeps its decimal text.
    ''' </summary>
    Private isInHex_ As Boolean = False
    ''' <summary>
    ''' Compared exactly, and case-sensitively, with the file name without extension shown in the
    ''' first column of lvLangDesFiles. It picks the initial selection and decides whether go to
    ''' label is allowed.
    ''' </summary>
    Private sLanguageEdition_ As String = Nothing
    ''' <summary>
    ''' Holds the ID attribute text of the entry chosen by LangDesGoToLabel, taken from the XML as
    ''' stored, so it stays decimal even in hex display.
    ''' </summary>
    Private SelStringID_ As String = Nothing
    ''' <summary>
    ''' Path of the file whose document is in lvLangDes.Tag. Every save point skips the save while
    ''' this is Nothing, and it changes only after the previous document has been saved.
    ''' </summary>
    Private strFpOld_ As String = Nothing

    ''' <summary>
    ''' Sort direction toggles for the two description columns, where False means ascending.
    ''' bSort_Col1 is reset to False, ascending by ID, whenever a file is loaded or merged.
    ''' </summary>
    Private bSort_Col1 As Boolean = False
    Private bSort_Col2 As Boolean = False

    ''' <summary>
    ''' Orders description rows by the numeric ID attribute of the XmlNode in each row's Tag, not by
    ''' the displayed text. The order is therefore the same in hex and decimal display, for example
    ''' 10 after 9 even though it shows as "A".
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub


        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        ''' <summary>
        ''' With bSortOrder False the result is ascending. With True the operands are swapped for
        ''' descending order. Integer.Parse throws on a non-numeric ID, and that exception is caught
        ''' here.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Try

                Dim xint As Integer = Integer.Parse(CType(CType(x, ListViewItem).Tag, Xml.XmlNode).Attributes("ID").Value)
                Dim yint As Integer = Integer.Parse(CType(CType(y, ListViewItem).Tag, Xml.XmlNode).Attributes("ID").Value)

                If Not bSortOrder Then
                    Return xint.CompareTo(yint)

                Else
                    Return yint.CompareTo(xint)

                End If

            Catch ex As Exception

            End Try


        End Function

    End Class

    ''' <summary>
    ''' Orders description rows by the text of sub-item col using culture-sensitive String.Compare.
    ''' bSortOrder True swaps the operands for descending order.
    ''' </summary>
    Public Class ListViewItemComparerStr
        Implements IComparer

        Private col As Integer
        Private bSortOrder As Boolean

        Public Sub New()
            col = 0
        End Sub


        Public Sub New(ByVal column As Integer, ByVal bSortOrder As Boolean)
            col = column
            Me.bSortOrder = bSortOrder
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Try

                If Not bSortOrder Then
                    Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
                Else
                    Return String.Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
                End If

            Catch ex As Exception

            End Try

        End Function

    End Class


    ''' <summary>
    ''' Read only when rows are built, so changing it does not reformat rows that are already
    ''' listed.
    ''' </summary>
    Public Property isInHex() As Boolean

        Get
            Return Me.isInHex_
        End Get

        Set(ByVal value As Boolean)
            Me.isInHex_ = value
        End Set

    End Property


    Public Property LanguageEdition() As String

        Get
            Return Me.sLanguageEdition_
        End Get

        Set(ByVal value As String)
            Me.sLanguageEdition_ = value
        End Set

    End Property


    Public Property SelStringID() As String

        Get
            Return Me.SelStringID_
        End Get

        Set(ByVal value As String)
            Me.SelStringID_ = value
        End Set

    End Property

    ''' <summary>
    ''' Saves the loaded document, sorted, to strFpOld_ if one is loaded, then closes with OK.
    ''' SelStringID keeps whatever value it already had.
    ''' </summary>
    Private Sub OkCloseDialog()

        'reorder description file
        If Not IsNothing(lvLangDes.Tag) Then
            Dim xmlsel As Xml.XmlDocument = lvLangDes.Tag
            If Not IsNothing(strFpOld_) Then
                ReorderXml(xmlsel)
                xmlsel.Save(strFpOld_)
            End If
        End If

        'close dialog
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        OkCloseDialog()
    End Sub


    ''' <summary>
    ''' Closes without saving, so edits made since the last save point stay only in memory and are
    ''' dropped.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Clears the previous choice so the picker does not start on the last file taken.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "XML|*.xml"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strFp As String = OpenFileDialog1.FileName
            Dim fiSource As New FileInfo(strFp)

            Dim bIsIn As Boolean = False
            For Each lvi As ListViewItem In lvLangDesFiles.Items
                ' File names are matched case-insensitively, and only the first match is handled.
                ' Declining the merge still leaves bIsIn True, so the file is neither merged nor
                ' copied.
                If lvi.SubItems(1).Text.ToLower.Equals(fiSource.Name.ToLower) Then
                    bIsIn = True
                    If MsgBox("Current Language Pack Description already exists" & vbCrLf & _
                                       "Do you realy whant merge files?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit For

                    'reorder descriptions
                    bSort_Col1 = False
                    ' Assigning a sorter makes the ListView sort at once, so the rows return to
                    ' ascending ID order before the merge.
                    Me.lvLangDes.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)

                    'reorder description file before merge files
                    If Not IsNothing(lvLangDes.Tag) Then
                        Dim xmlsel As Xml.XmlDocument = lvLangDes.Tag
                        If Not IsNothing(strFpOld_) Then
                            ReorderXml(xmlsel)
                            xmlsel.Save(strFpOld_)
                        End If
                    End If

                    'select the listviewitem
                    lvi.Selected = True
                    lvi.Focused = True

                    'load selected lvi xmldocument tag
                    Dim xmldocsel As XmlDocument
                    ' Setting Selected above can reload lvLangDes.Tag and strFpOld_ through
                    ' lvLangDesFiles_SelectedIndexChanged. When the Tag is still Nothing, the
                    ' matched file is loaded straight from the path kept in lvi.Tag.
                    If Not IsNothing(lvLangDes.Tag) Then
                        xmldocsel = lvLangDes.Tag
                    Else
                        xmldocsel = New XmlDocument
                        xmldocsel.XmlResolver = Nothing
                        xmldocsel.Load(lvi.Tag)
                    End If
                    ' The indexer returns the first child element named 字串, here the document
                    ' element. It is Nothing when the root has another name.
                    Dim xmlnodeoldstrings As XmlNode = xmldocsel("字串")

                    'load lvi xmldocument tag
                    Dim xmldocsource As New XmlDocument()
                    xmldocsource.XmlResolver = Nothing
                    xmldocsource.Load(fiSource.FullName)
                    ' The source is sorted first, so new entries are appended in ID order. The
                    ' save after the loop sorts the combined set again.
                    ReorderXml(xmldocsource)
                    Dim xmlnodesourcestrings As XmlNode = xmldocsource("字串")
                    If IsNothing(xmlnodesourcestrings) Then
                        MsgBox("No descriptions in " & fiSource.Name, MsgBoxStyle.Exclamation)
                        Exit For
                    End If


                    'cycle through oldstrings and compare with sourcestrings
                    '  if ID exist then skip to the next element
                    '  else add source XmlNode to old strings and add listview item

                    For Each xmlnodestringsrc As XmlNode In xmlnodesourcestrings.ChildNodes
                        Dim strID As String = xmlnodestringsrc.Attributes("ID").Value
                        Dim strStr As String = xmlnodestringsrc.InnerText

                        ' The IDs are compared as exact strings, so "7" and "007" count as
                        ' different entries. Every source entry is checked against every existing
                        ' entry.
                        Dim bIsInOld As Boolean = False
                        For Each xmlnodestring As XmlNode In xmlnodeoldstrings.ChildNodes
                            Dim strIDold As String = xmlnodestring.Attributes("ID").Value
                            Dim strStrold As String = xmlnodestring.InnerText
                            If strIDold.Equals(strID) Then
                                bIsInOld = True
                                Exit For
                            End If
                        Next

                        ' Only IDs not already present are added, and an existing entry keeps its
                        ' own text. The element is built anew in xmldocsel, because a node owned
                        ' by xmldocsource cannot be appended to another document. The Tag is set
                        ' again so that a document loaded in the branch above becomes the one
                        ' edited and saved.
                        If Not bIsInOld Then
                            'update lvi Tag
                            lvLangDes.Tag = xmldocsel

                            'add xmlnodestringsrc to xmlnodeoldstrings
                            Dim newelement As XmlElement = xmldocsel.CreateElement("字串")
                            Dim newattribute As XmlAttribute = xmldocsel.CreateAttribute("ID")
                            newattribute.Value = strID
                            newelement.Attributes.Append(newattribute)
                            newelement.InnerText = strStr
                            Dim xmlnodeAdded As XmlNode = xmlnodeoldstrings.AppendChild(newelement)

                            'add lvi to display new item
                            Dim stritemit As String = ""
                            If Not isInHex Then
                                stritemit = strID
                            Else
                                ' A failed parse leaves 0, which shows as "0". For example, ID
                                ' "4096" shows as "1000".
                                Dim inthex As Integer = 0
                                Integer.TryParse(strID, inthex)
                                stritemit = inthex.ToString("X")
                            End If
                            Dim lvitem As ListViewItem = lvLangDes.Items.Add(stritemit)
                            lvitem.ImageIndex = 0
                            lvitem.SubItems.Add(strStr)
                            ' Keeps the row tied to the appended node, so later edits in rtbDes
                            ' write into the merged document.
                            lvitem.Tag = xmlnodeAdded

                        End If

                    Next
                    ' Only the first matching listed file takes part in the merge.
                    Exit For
                End If
            Next

            If Not bIsIn Then

                'copy file to Descriptions folder
                Dim strDesFp As String = Application.StartupPath
                strDesFp = strDesFp & "\Descriptions"
                Dim di As New DirectoryInfo(strDesFp)
                If Not di.Exists Then di.Create()
                strDesFp = strDesFp & "\" & fiSource.Name
                ' Overwrites a file of that name that the list does not show, for example one
                ' skipped at load because it lacked the 字串 root.
                fiSource = fiSource.CopyTo(strDesFp, True)

                'add file to listview
                Dim lvi As ListViewItem = lvLangDesFiles.Items.Add(fiSource.Name.Replace(fiSource.Extension, ""))
                lvi.Tag = fiSource.FullName
                lvi.SubItems.Add(fiSource.Name)
                ' Selecting the new row loads the copied file through
                ' lvLangDesFiles_SelectedIndexChanged, which first saves the previously loaded
                ' document.
                lvi.Selected = True
                lvi.Focused = True

            End If

            'reorder description file
            If Not IsNothing(lvLangDes.Tag) Then
                Dim xmlsel As Xml.XmlDocument = lvLangDes.Tag
                If Not IsNothing(strFpOld_) Then
                    ReorderXml(xmlsel)
                    xmlsel.Save(strFpOld_)
                End If
            End If

            ' Leaves the description list in ascending ID order whichever branch ran.
            bSort_Col1 = False
            Me.lvLangDes.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)

        End If

    End Sub

    ''' <summary>
    ''' Lists each *.xml file in the Descriptions folder whose root element is 字串. Files that fail
    ''' to parse or have another root are left out without a message. The folder is created when it
    ''' is missing.
    ''' </summary>
    Private Sub DescriptionsDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'open Descriptions Folder
        Dim strFp As String = Application.StartupPath
        strFp = strFp & "\Descriptions"
        Dim di As New DirectoryInfo(strFp)
        If di.Exists Then
            For Each fi As FileInfo In di.GetFiles("*.xml")
                Try
                    'check xml for error
                    Dim xmlDocument As XmlDocument = New XmlDocument()
                    xmlDocument.XmlResolver = Nothing
                    xmlDocument.Load(fi.FullName)

                    'insert to listview
                    If Not IsNothing(xmlDocument("字串")) Then
                        ' Replace removes every occurrence of the extension text, for example
                        ' "en.xml" shows as "en". This first column is the text that
                        ' LanguageEdition is compared with. The full path is kept in the Tag for
                        ' later loads, saves and deletes.
                        Dim lvi As ListViewItem = lvLangDesFiles.Items.Add(fi.Name.Replace(fi.Extension, ""))
                        lvi.Tag = fi.FullName
                        lvi.SubItems.Add(fi.Name)
                    End If


                Catch ex As Exception

                End Try
            Next
        Else
            di.Create()
        End If

        ' Prefers the file whose shown name equals LanguageEdition and otherwise takes the first
        ' one. Selecting it triggers the load of its entries.
        If lvLangDesFiles.Items.Count > 0 Then
            Dim bIsLvIndexed As Boolean = False
            'select current language
            If Not IsNothing(LanguageEdition) Then
                For i As Integer = 0 To lvLangDesFiles.Items.Count - 1
                    If lvLangDesFiles.Items(i).SubItems(0).Text.Equals(LanguageEdition) Then
                        lvLangDesFiles.Items(i).Selected = True
                        lvLangDesFiles.Items(i).Focused = True
                        bIsLvIndexed = True
                        Exit For
                    End If
                Next
            End If

            If Not bIsLvIndexed Then
                lvLangDesFiles.Items(0).Selected = True
                lvLangDesFiles.Items(0).Focused = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts only when exactly one file is selected and the user confirms. It removes the row, drops
    ''' the loaded document without saving it, and then deletes the file on disk.
    ''' </summary>
    Private Sub LangDesFilesDelItem()
        If lvLangDesFiles.Items.Count > 0 AndAlso lvLangDesFiles.SelectedItems.Count = 1 Then
            If MsgBox("Do you realy delete this item?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim strFp As String = lvLangDesFiles.SelectedItems(0).Tag

                lvLangDesFiles.Items.Remove(lvLangDesFiles.SelectedItems(0))
                ' Clearing the Tag first means that when selecting the focused item reloads the
                ' list, no document is saved to strFpOld_. The file deleted below is therefore not
                ' written back.
                lvLangDes.Tag = Nothing
                ' When another row still has focus it is selected and loaded. Otherwise the entry
                ' list and editor are emptied and disabled.
                If Not IsNothing(lvLangDesFiles.FocusedItem) Then
                    lvLangDesFiles.FocusedItem.Selected = True
                Else
                    lvLangDes.Items.Clear()
                    rtbDes.Text = ""
                    rtbDes.Enabled = False
                End If

                Dim fi As New FileInfo(strFp)
                ' FileInfo.Delete does not throw when the file is already gone.
                fi.Delete()
                fi.Refresh()
                fi = Nothing
            End If
        End If
    End Sub

    Private Sub lvLangDesFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvLangDesFiles.KeyDown

        If e.KeyCode = Keys.Delete Then
            LangDesFilesDelItem()
        End If

    End Sub

    ''' <summary>
    ''' The menu is disabled on every right press and re-enabled in lvLangDesFiles_MouseClick only
    ''' when a file is selected.
    ''' </summary>
    Private Sub lvLangDesFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDesFiles.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cmsFiles.Enabled = False
        End If
    End Sub

    Private Sub lvLangDesFiles_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDesFiles.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lvLangDesFiles.Items.Count > 0 Then
                If lvLangDesFiles.SelectedItems.Count > 0 Then
                    cmsFiles.Enabled = True

                    DeleteToolStripMenuItem.Enabled = True
                    OpenToolStripMenuItem.Enabled = True
                    OpenFolderToolStripMenuItem.Enabled = True

                Else
                    cmsFiles.Enabled = False
                End If
            Else
                cmsFiles.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused file with the shell's default handler for its path. Any failure, such as
    ''' having no focused item, is ignored.
    ''' </summary>
    Private Sub lvLangDesFiles_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDesFiles.MouseDoubleClick

        Try
            Dim strLangDesFp As String = lvLangDesFiles.FocusedItem.Tag
            System.Diagnostics.Process.Start(strLangDesFp)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Compares XmlNodes by their ID attribute parsed as an integer, with unparsable IDs counted as
    ''' 0. For example, "abc" sorts together with "0", before "1".
    ''' </summary>
    Public Class mySortClass
        Implements IComparer


        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim xstrID As String = CType(x, Xml.XmlNode).Attributes("ID").Value
            Dim ystrID As String = CType(y, Xml.XmlNode).Attributes("ID").Value
            Dim IDx As New Integer
            Dim IDy As New Integer
            IDx = 0
            IDy = 0
            Integer.TryParse(xstrID, IDx)
            Integer.TryParse(ystrID, IDy)
            Return IDx.CompareTo(IDy)
        End Function

    End Class


    ''' <summary>
    ''' Runs before every save, so saved files list their entries in ascending numeric ID order.
    ''' ArrayList.Sort is not stable, so entries with equal numeric IDs may change places.
    ''' </summary>
    Private Sub ReorderXml(ByVal xmldoc As Xml.XmlDocument)

        Try

            'reorder old strings
            Dim xmlnodeoldstrings As XmlNode = xmldoc("字串")
            If Not IsNothing(xmlnodeoldstrings) Then

                Dim ar As ArrayList = New ArrayList
                For Each xmlnodeString As XmlNode In xmlnodeoldstrings.ChildNodes
                    ar.Add(xmlnodeString)
                Next
                ' Sorted before the children are removed, so a node the sort cannot compare leaves
                ' the document as it was. The sorted nodes are appended back, so the file is saved
                ' in ID order, and the root keeps its attributes.
                Dim objID As New mySortClass()
                ar.Sort(objID)
                xmlnodeoldstrings.InnerXml = ""
                ' The same node objects are put back, so the row Tags in lvLangDes still point at
                ' live nodes after a reorder.
                For i As Integer = 0 To ar.Count - 1
                    Dim xmlnodeString As XmlNode = ar.Item(i)
                    xmlnodeoldstrings.AppendChild(xmlnodeString)
                Next


            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Loads and sorts the newly selected file first. It then saves the previous document to the
    ''' old path, and only after that switches strFpOld_. If the new file fails to load, or no file
    ''' is selected so SelectedItems(0) throws, the catch leaves the previous document and path as
    ''' they were.
    ''' </summary>
    Private Sub lvLangDesFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLangDesFiles.SelectedIndexChanged

        Try

            'path of the selected file
            Dim strFp As String = lvLangDesFiles.SelectedItems(0).Tag

            'load new lvLangDes
            Dim xmldocsel As New XmlDocument()
            xmldocsel.XmlResolver = Nothing
            xmldocsel.Load(strFp)
            ReorderXml(xmldocsel)

            'reorder descriptions
            bSort_Col1 = False
            Me.lvLangDes.ListViewItemSorter = New ListViewItemComparer(0, bSort_Col1)

            'reorder old descriptions before change files
            If Not IsNothing(lvLangDes.Tag) Then
                Dim xmlsel As Xml.XmlDocument = lvLangDes.Tag
                If Not IsNothing(strFpOld_) Then
                    ReorderXml(xmlsel)
                    xmlsel.Save(strFpOld_)
                End If
            End If

            strFpOld_ = strFp
            lvLangDes.Items.Clear()
            lvLangDes.Tag = xmldocsel
            ' Each row shows the ID, in hex when isInHex is set, and the text. Its Tag holds the
            ' node that rtbDes_TextChanged writes into.
            For Each xmlNodestring As XmlNode In xmldocsel("字串").ChildNodes

                Dim stritemit As String = ""
                If Not isInHex Then
                    stritemit = xmlNodestring.Attributes("ID").Value
                Else
                    Dim inthex As Integer = 0
                    Integer.TryParse(xmlNodestring.Attributes("ID").Value, inthex)
                    stritemit = inthex.ToString("X")
                End If
                Dim lvitem As ListViewItem = lvLangDes.Items.Add(stritemit)
                lvitem.SubItems.Add(xmlNodestring.InnerText)
                lvitem.Tag = xmlNodestring

            Next

            ' Selecting the first row fills rtbDes through lvLangDes_SelectedIndexChanged. With no
            ' entries the editor is cleared and disabled.
            If lvLangDes.Items.Count > 0 Then
                lvLangDes.Items(0).Selected = True
                lvLangDes.Items(0).Focused = True
                rtbDes.Enabled = True
            Else
                rtbDes.Text = ""
                rtbDes.Enabled = False
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Acts only when exactly one entry is selected and the user confirms. The entry is removed
    ''' from the document and the list, and the document is saved at once.
    ''' </summary>
    Private Sub DeleteLangDesItem()
        If lvLangDes.Items.Count > 0 AndAlso lvLangDes.SelectedItems.Count = 1 Then
            If MsgBox("Do you realy delete this item?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                Dim xmlNodeTag As XmlNode = lvLangDes.SelectedItems(0).Tag

                ' Clearing the box raises rtbDes_TextChanged while rtbDes.Tag still points at this
                ' row. That blanks the row's text and its node before both are removed.
                rtbDes.Text = ""
                Dim xmlsel As Xml.XmlDocument = lvLangDes.Tag

                Dim xmlnodeoldstrings As XmlNode = xmlsel("字串")
                ' The node is removed from the document before the row, and the document is saved
                ' below.
                xmlnodeoldstrings.RemoveChild(xmlNodeTag)

                Me.lvLangDes.Items.Remove(lvLangDes.SelectedItems(0))
                ' The next focused row, if any, is selected, which loads its text into rtbDes.
                If Not IsNothing(lvLangDes.FocusedItem) Then
                    lvLangDes.FocusedItem.Selected = True
                    rtbDes.Enabled = True
                Else
                    rtbDes.Enabled = False
                End If
                'reorder description
                If Not IsNothing(lvLangDes.Tag) Then
                    Dim xmlseltag As Xml.XmlDocument = lvLangDes.Tag
                    If Not IsNothing(strFpOld_) Then
                        ReorderXml(xmlseltag)
                        xmlseltag.Save(strFpOld_)
                    End If
                End If

            End If


        End If

    End Sub


    ''' <summary>
    ''' Each click on a column reverses that column's direction. Column 0 sorts by numeric ID and
    ''' column 1 by text, and the two flags are independent. For example, the first click on column
    ''' 0 after a load flips bSort_Col1 from False to True, giving descending IDs.
    ''' </summary>
    Private Sub lvLangDes_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvLangDes.ColumnClick

        If lvLangDes.Items.Count > 0 Then

            If e.Column = 0 Then
                bSort_Col1 = Not bSort_Col1
                Me.lvLangDes.ListViewItemSorter = New ListViewItemComparer(e.Column, bSort_Col1)
            End If

            If e.Column = 1 Then
                bSort_Col2 = Not bSort_Col2
                Me.lvLangDes.ListViewItemSorter = New ListViewItemComparerStr(e.Column, bSort_Col2)
            End If

            ' Keeps the selected row in view after the sort. With no selection the call throws and
            ' is ignored.
            Try
                lvLangDes.SelectedItems(0).EnsureVisible()
            Catch ex As Exception

            End Try

        End If


    End Sub

    Private Sub lvLangDes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvLangDes.KeyDown
        If e.KeyCode = Keys.Delete Then
            DeleteLangDesItem()
        End If

    End Sub

    Private Sub lvLangDes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDes.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            cmsDes.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Go to label is enabled only when the loaded file's shown name equals LanguageEdition, the
    ''' same test LangDesGoToLabel applies.
    ''' </summary>
    Private Sub lvLangDes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDes.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lvLangDes.SelectedItems.Count = 0 Then
                Me.cmsDes.Enabled = False
                Me.DeleteToolStripMenuItem1.Enabled = False
            Else
                Me.cmsDes.Enabled = True
                Me.DeleteToolStripMenuItem1.Enabled = True
                Dim bIsSel As Boolean = False
                If Not IsNothing(LanguageEdition) Then
                    If lvLangDesFiles.SelectedItems.Count > 0 AndAlso lvLangDesFiles.SelectedItems(0).SubItems(0).Text.Equals(LanguageEdition) Then
                        bIsSel = True
                    End If
                End If
                If Not bIsSel Then
                    Me.GoToLabelToolStripMenuItem.Enabled = False
                Else
                    Me.GoToLabelToolStripMenuItem.Enabled = True

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' When the selected file matches LanguageEdition, stores the selected entry's ID in
    ''' SelStringID, saves the sorted document and closes with OK. In every other case the dialog
    ''' stays open and nothing changes.
    ''' </summary>
    Private Sub LangDesGoToLabel()
        Try
            If Not IsNothing(LanguageEdition) Then
                If lvLangDesFiles.SelectedItems(0).SubItems(0).Text.Equals(LanguageEdition) Then
                    SelStringID = CType(lvLangDes.SelectedItems(0).Tag, Xml.XmlNode).Attributes("ID").Value

                    'reorder description
                    If Not IsNothing(lvLangDes.Tag) Then
                        Dim xmlseltag As Xml.XmlDocument = lvLangDes.Tag
                        If Not IsNothing(strFpOld_) Then
                            ReorderXml(xmlseltag)
                            xmlseltag.Save(strFpOld_)
                        End If
                    End If

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lvLangDes_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvLangDes.MouseDoubleClick
        LangDesGoToLabel()
    End Sub


    ''' <summary>
    ''' rtbDes.Tag records which row the editor belongs to. Setting Text then raises
    ''' rtbDes_TextChanged, which writes the same text back.
    ''' </summary>
    Private Sub lvLangDes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLangDes.SelectedIndexChanged
        Try
            Dim lviSel As ListViewItem = lvLangDes.SelectedItems(0)
            rtbDes.Tag = lviSel
            rtbDes.Text = lviSel.SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes every keystroke into both the row's text and its XmlNode. The document on disk
    ''' changes only at the next save point.
    ''' </summary>
    Private Sub rtbDes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDes.TextChanged

        Dim lviCurrent As ListViewItem = rtbDes.Tag
        lviCurrent.SubItems(1).Text = rtbDes.Text
        Dim xmlNodeCurrent As XmlNode = lviCurrent.Tag
        xmlNodeCurrent.InnerText = rtbDes.Text

    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        DeleteLangDesItem()

    End Sub

    Private Sub GoToLabelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToLabelToolStripMenuItem.Click
        LangDesGoToLabel()

    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        LangDesFilesDelItem()
    End Sub

    ''' <summary>
    ''' Opens the focused file with the shell's default handler for its path, ignoring any failure.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            Dim strLangDesFp As String = lvLangDesFiles.FocusedItem.Tag
            System.Diagnostics.Process.Start(strLangDesFp)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the folder that contains the focused file.
    ''' </summary>
    Private Sub OpenFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderToolStripMenuItem.Click
        Try
            Dim strLangDesFp As String = lvLangDesFiles.FocusedItem.Tag
            Dim fi As New IO.FileInfo(strLangDesFp)
            System.Diagnostics.Process.Start(fi.DirectoryName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Escape saves and closes with OK, the same as the OK button.
    ''' </summary>
    Private Sub DescriptionsDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            OkCloseDialog()
        End If
    End Sub
End Class
