''' <summary>
''' Shows a dialog that closes with an OK result, opens a web page from a link label, and on load
''' scrambles the texts of twenty labels, l1 to l20, through random pairwise swaps. The labels are
''' gathered into a list so they can be addressed by index, and the load handler makes twenty swaps,
''' alternating between the lower and upper part of that list.
''' </summary>
Public Class InfoDlg

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult lets a caller of ShowDialog read OK after Close.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://sebbs.it168.com/forum-125-1.html")
    End Sub

    Private Sub InfoDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Holds the labels in order, so index k refers to label l(k+1).
        Dim arr As New ArrayList
        ' l1 - l20
        arr.Add(l1)
        arr.Add(l2)
        arr.Add(l3)
        arr.Add(l4)
        arr.Add(l5)
        arr.Add(l6)
        arr.Add(l7)
        arr.Add(l8)
        arr.Add(l9)
        arr.Add(l10)
        arr.Add(l11)
        arr.Add(l12)
        arr.Add(l13)
        arr.Add(l14)
        arr.Add(l15)
        arr.Add(l16)
        arr.Add(l17)
        arr.Add(l18)
        arr.Add(l19)
        arr.Add(l20)

        Dim i As Integer
        For i = 0 To arr.Count - 1
            ' Even passes swap within the lower part and odd passes within the upper part, so each
            ' part gets ten swaps.
            If i Mod 2 = 0 Then
                Dim pos1, pos2 As Single
                ' Rnd with a positive argument returns the next value in [0, 1), so pos lies in
                ' [0, 10), and CInt rounds it to 0..10; for example 9.6 becomes 10 (l11), and 4.5
                ' rounds to the even 4 (l5).
                pos1 = Rnd(20) * 10
                pos2 = Rnd(20) * 10
                Dim str1, str2 As String
                str1 = CType(arr.Item(CInt(pos1)), Label).Text
                str2 = CType(arr.Item(CInt(pos2)), Label).Text
                ' Writing the saved texts back crosswise exchanges them; when both indices match,
                ' the label keeps its text.
                CType(arr.Item(CInt(pos1)), Label).Text = str2
                CType(arr.Item(CInt(pos2)), Label).Text = str1
            Else
                Dim pos1, pos2 As Single
                pos1 = Rnd(20) * 10
                pos2 = Rnd(20) * 10
                Dim str1, str2 As String
                ' 19 - pos lies in (9, 19], giving indices 9..19 (l10 to l20). The two halves
                ' share l10 and l11.
                str1 = CType(arr.Item(CInt(19 - pos1)), Label).Text
                str2 = CType(arr.Item(CInt(19 - pos2)), Label).Text
                CType(arr.Item(CInt(19 - pos1)), Label).Text = str2
                CType(arr.Item(CInt(19 - pos2)), Label).Text = str1
            End If
        Next
    End Sub
End Class
