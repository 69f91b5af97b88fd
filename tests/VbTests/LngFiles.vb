Imports System.IO
Imports LngEditor

''' <summary>
''' .lng files made and read by LngEditForm's own SaveBin and LoadLngFile, without dialogs.
''' </summary>
Module LngFiles

    Public Const SettingsKey As String = "语言包编辑器_zenlalia"

    Public Function TempPath(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, name)
    End Function

    ''' <summary>A copy of Data/sample.lng, in English: "CB", "en", "Open file", "Save file", "Exit", "Hello, World!", "Yes", "No", "Cancel", "Help", "About", "Settings".</summary>
    Public Function CopyOfSample() As String
        Dim file As String = TempPath("sample.lng")
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "sample.lng"), file)
        Return file
    End Function

    Public Sub Open(ByVal f As LngEditForm, ByVal file As String)
        CallPrivate(f, "LoadLngFile", file)
    End Sub

    ''' <summary>The main window, shown as the program starts it, with the file opened.</summary>
    Public Function MainWindowWith(ByVal file As String) As LngEditForm
        ' Starts from the default settings, not from those a test before kept in the registry.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
        Dim f As New LngEditForm
        f.Show()
        Open(f, file)
        Return f
    End Function

    Public Function Labels(ByVal f As LngEditForm) As ListView
        Return GetPrivate(f, "lvLabels")
    End Function

    ''' <summary>Each row of the list as "ID|text|description".</summary>
    Public Function Rows(ByVal lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>A main window holding these texts as if a file with them had been opened.</summary>
    Public Function FormWithTexts(ByVal ParamArray texts() As String) As LngEditForm
        Dim f As New LngEditForm
        Dim clh As New LngEditForm.clHeader With {
            .header = New Byte() {1, 0, 0},
            .numVisibleLabels = CShort(texts.Length + 1),
            .TextPackVersion = System.Text.Encoding.ASCII.GetBytes("V1.0"),
            .sLanguage = "English"}
        SetPrivate(f, "clh", clh)
        TextsOf(f).AddRange(texts)
        Return f
    End Function

    Public Function TextsOf(ByVal f As LngEditForm) As ArrayList
        Return GetPrivate(f, "SarrText")
    End Function

    Public Sub SaveBin(ByVal f As LngEditForm, ByVal file As String)
        CallPrivate(f, "SaveBin", New FileStream(file, FileMode.Create))
    End Sub

    ''' <summary>Opens the file in a new main window and returns its texts.</summary>
    Public Function Reopen(ByVal file As String) As String()
        Using f As New LngEditForm
            Open(f, file)
            Return TextsOf(f).Cast(Of String).ToArray()
        End Using
    End Function

    Public Function RoundTrip(ByVal ParamArray texts() As String) As String()
        Dim file As String = TempPath("round.lng")
        Using f As LngEditForm = FormWithTexts(texts)
            SaveBin(f, file)
        End Using
        Return Reopen(file)
    End Function

End Module
