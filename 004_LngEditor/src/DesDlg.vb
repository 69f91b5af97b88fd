' Lets the user edit the description text stored for one numeric string ID in an XML language
' description file. On load the dialog reads the file, or starts an empty document when the file
' does not exist. It then finds the child of the root whose ID attribute matches StringID, or
' appends a new one, and keeps both the document and that child in fields. OK writes the text into
' the child, or drops the child when the text is empty, re-sorts the children by numeric ID and
' saves; Cancel leaves the file untouched. Set LanguageDescriptionFilePath, isInHex and then
' StringID before showing the dialog.
Imports System.IO
Imports System.Xml

Public Class DesDlg

    ''' <summary>
    ''' Path read on load and overwritten on OK.
    ''' </summary>
    Dim sLFPath_ As String
    Dim isInHex_ As Boolean = False
    Dim StringID_ As Integer = 1

    Public Property Description As String
        Get
            Return tbDescr.Text
        End Get
        Set(value As String)
            tbDescr.Text = value
        End Set
    End Property

    Public Property LanguageDescriptionFilePath As String
        Get
            Return sLFPath_
        End Get
        Set(value As String)
            sLFPath_ = value
        End Set
    End Property

    Public Property LanguageEdition As String
        Get
            Return lbLenEd.Text
        End Get
        Set(value As String)
            lbLenEd.Text = value
        End Set
    End Property

    Public Property isInHex As Boolean
        Get
            Return isInHex_
        End Get
        Set(value As Boolean)
            isInHex_ = value
        End Set
    End Property

    Public Property StringID As Integer
        Get
            Return StringID_
        End Get
        Set(value As Integer)
            StringID_ = value
            ' The label format is chosen only when StringID is set, so isInHex must already be
            ' set; 255 shows as FF in hex mode and 255 otherwise, while the file lookup and the
            ' stored ID stay decimal.
            If isInHex_ Then
                Me.lbDesId.Text = value.ToString("X")
            Else
                Me.lbDesId.Text = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Orders nodes by ID parsed as Integer, so "9" sorts before "10", where string order would put
    ''' "10" first; an ID that does not parse counts as 0.
    ''' </summary>
    Public Class mySortClass : Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            Dim xmlNode1 As XmlNode = x, xmlNode2 As XmlNode = y
            Dim sid1 As String = xmlNode1.Attributes("ID").Value
            Dim sid2 As String = xmlNode2.Attributes("ID").Value
            Dim iid1 As Integer = 0
            Dim iid2 As Integer = 0

            Integer.TryParse(sid1, iid1)
            Integer.TryParse(sid2, iid2)

            Return iid1.CompareTo(iid2)

        End Function

    End Class

    ''' <summary>
    ''' xmldoc_ lives from load until OK saves it; chn_ is a node inside it, so editing chn_ edits
    ''' the document.
    ''' </summary>
    Dim xmldoc_ As XmlDocument = Nothing
    Dim chn_ As XmlNode = Nothing

    Private Sub ReorderXml(ByVal xmldoc As XmlDocument)

        Try
            ' Only a root element with exactly this name is reordered; otherwise the document is
            ' left as it is.
            Dim root As XmlNode = xmldoc.Item("字串")
            If Not IsNothing(root) Then
                Dim childList As New ArrayList
                Dim xnode As XmlNode
                For Each xnode In root.ChildNodes
                    ' Clones come from the same document, so they can be appended back after the
                    ' originals are cleared without importing.
                    childList.Add(xnode.Clone)
                Next
                ' Sorted before the children are removed, so a node the sort cannot compare leaves
                ' the document as it was; the root keeps its attributes.
                Dim mySort As New mySortClass
                childList.Sort(mySort)
                ' Clearing InnerXml drops every child node.
                root.InnerXml = ""
                For idx As Integer = 0 To childList.Count - 1
                    Dim xnode_set As XmlNode = childList.Item(idx)
                    root.AppendChild(xnode_set)
                Next
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Both fields stay Nothing when the file failed to load, so nothing is saved, yet the
        ' dialog still returns OK.
        If Not IsNothing(xmldoc_) AndAlso Not IsNothing(chn_) Then

            If Description.Length > 0 Then
                chn_.InnerText = Description
            Else
                ' An empty description deletes the entry instead of keeping an empty element; this
                ' also discards a node that load just appended.
                xmldoc_.Item("字串").RemoveChild(chn_)
            End If
            Me.ReorderXml(xmldoc_)
            xmldoc_.Save(LanguageDescriptionFilePath)

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DesDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNothing(xmldoc_) Then
            xmldoc_ = New XmlDocument
        End If

        Dim fp As New FileInfo(Me.LanguageDescriptionFilePath)

        Dim node_root As XmlNode

        If fp.Exists Then

            Try
                xmldoc_.Load(Me.LanguageDescriptionFilePath)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "语言包编辑器_示例汉化")
                Exit Sub
            End Try

            node_root = xmldoc_.Item("字串")
            If IsNothing(node_root) Then
                node_root = xmldoc_.CreateNode(XmlNodeType.Element, "字串", Nothing)
                node_root = xmldoc_.AppendChild(node_root)
            End If

            Dim x_node As XmlNode

            For Each x_node In node_root.ChildNodes
                ' Compares against the decimal text of StringID, the same form the new-node
                ' branches write.
                If x_node.Attributes("ID").Value.Equals(Me.StringID.ToString) Then
                    chn_ = x_node
                    Me.Description = x_node.InnerText
                    Exit For
                End If
            Next

            ' A new entry gets the same element name as the root and a decimal ID, and has no text
            ' until OK fills it.
            If IsNothing(chn_) Then
                Dim x_node_set As XmlNode = xmldoc_.CreateNode(XmlNodeType.Element, "字串", Nothing)
                Dim x_att_set As XmlAttribute = xmldoc_.CreateAttribute("ID")
                x_att_set.Value = Me.StringID
                x_node_set.Attributes.Append(x_att_set)
                chn_ = node_root.AppendChild(x_node_set)
            End If

        Else
            ' Nothing reaches disk here; the file is first created when OK saves.
            Dim x_root As XmlNode = xmldoc_.CreateNode(XmlNodeType.Element, "字串", Nothing)
            x_root = xmldoc_.AppendChild(x_root)

            Dim x_node_set As XmlNode = xmldoc_.CreateNode(XmlNodeType.Element, "字串", Nothing)
            Dim x_att_set As XmlAttribute = xmldoc_.CreateAttribute("ID")
            x_att_set.Value = Me.StringID
            x_node_set.Attributes.Append(x_att_set)
            chn_ = x_root.AppendChild(x_node_set)
        End If


    End Sub

End Class
