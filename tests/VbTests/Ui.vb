Imports System.Reflection

' Forms share one UI; the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests need to drive the forms as a user would: private members reached by
''' reflection, typing into a box that has the focus, and modal dialogs answered while they are
''' open.
''' </summary>
Module Ui

    Private Const AnyInstance As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, AnyInstance, Nothing, Type.GetTypeArray(args), Nothing)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>A field or property of the object, declared on its class or a base class.</summary>
    Public Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        Do
            Dim f As FieldInfo = t.GetField(name, AnyInstance Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(target)
            Dim p As PropertyInfo = t.GetProperty(name, AnyInstance Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(target)
            t = t.BaseType
        Loop
    End Function

    Public Sub SetPrivate(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, AnyInstance).SetValue(target, value)
    End Sub

    ''' <summary>Gives the box the focus, as a click would, then types the text into it.</summary>
    Public Sub TypeInto(ByVal box As Control, ByVal text As String)
        box.Focus()
        Application.DoEvents()
        box.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action and answers, in turn, each modal dialog it opens; an answer must close its
    ''' dialog. A dialog left over, or an answer that fails, is closed, and the test fails.
    ''' </summary>
    Public Sub Answer(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim n As Integer = 0
        Dim failure As Exception = Nothing
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Not f.Modal OrElse Not f.Visible Then Continue For
                                   If Date.Now > deadline Then
                                       If failure Is Nothing Then failure = New TimeoutException("Dialog left open: " & f.Text)
                                       f.Close()
                                   End If
                                   ' Answered once shown: Load may still be filling the dialog before that.
                                   If seen.Contains(f) OrElse Not CBool(GetPrivate(f, "shown_raised")) Then Continue For
                                   seen.Add(f)
                                   Dim dialog As Form = f
                                   ' Mono shows a file dialog again through the same form, which then counts as new.
                                   AddHandler dialog.VisibleChanged, Sub() If Not dialog.Visible Then seen.Remove(dialog)
                                   Dim answer As Action(Of Form) = If(n < answers.Length, answers(n), Sub(d) Throw New Exception("Unexpected dialog: " & d.Text))
                                   n += 1
                                   ' Posted, not run here: an answer may open a dialog of its own, and the
                                   ' timer does not tick again until this handler has returned.
                                   dialog.BeginInvoke(Sub()
                                                          Try
                                                              answer(dialog)
                                                          Catch ex As Exception
                                                              If failure Is Nothing Then failure = ex
                                                              dialog.Close()
                                                          End Try
                                                      End Sub)
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A dialog answer failed", failure)
        Assert.Equal(answers.Length, n)
    End Sub

    ''' <summary>Answers a message box with the given button.</summary>
    Public Function Click(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Answers an open or save file dialog with this file and file type, as if typed and confirmed.</summary>
    Public Function Choose(ByVal dialog As FileDialog, ByVal file As String, Optional ByVal filterIndex As Integer = 1) As Action(Of Form)
        Return Sub(f)
                   CType(GetPrivate(dialog, "fileTypeComboBox"), ComboBox).SelectedIndex = filterIndex - 1
                   CType(GetPrivate(dialog, "fileNameComboBox"), ComboBox).Text = file
                   CType(GetPrivate(dialog, "openSaveButton"), Button).PerformClick()
               End Sub
    End Function

End Module
