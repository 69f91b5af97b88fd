''' <summary>
''' Shows the records of LNG.DAT that OpenLngDat read. Nothing writes LNG.DAT back, so the form
''' only lists them.
''' </summary>
Public Class LngDatForm

    ''' <summary>
    ''' One LngEditForm.darRow per 28-byte record, set by the caller before Show.
    ''' </summary>
    Public arDat As ArrayList

    Private Sub LngDatForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To arDat.Count - 1
            Dim drow As LngEditForm.darRow = arDat(i)
            Dim lvi As ListViewItem = lvDat.Items.Add(CStr(i + 1))
            lvi.SubItems.Add(New String(drow.ch).TrimEnd(vbNullChar))
            lvi.SubItems.Add(CStr(drow.int1))
            lvi.SubItems.Add(CStr(drow.int2))
        Next
    End Sub

End Class
