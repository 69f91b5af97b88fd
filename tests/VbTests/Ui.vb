Imports System.Reflection

' Forms share one UI; the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests need to drive the forms as a user would: private members reached by
''' reflection, typing into a box that has the focus, and a modal dialog answered while it is open.
''' </summary>
Module Ui

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, Type.GetTypeArray(args), Nothing)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Public Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Public Sub SetPrivate(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>Gives the box the focus, as a click would, then types the text into it.</summary>
    Public Sub TypeInto(ByVal box As Control, ByVal text As String)
        box.Focus()
        Application.DoEvents()
        box.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action, which opens a modal dialog, and hands that dialog to answer once it is up;
    ''' answer must close it. Returns the dialog.
    ''' </summary>
    Public Function WithDialog(ByVal action As Action, ByVal answer As Action(Of Form)) As Form
        Dim before As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim dialog As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If Not before.Contains(f) AndAlso f.Modal AndAlso f.Visible Then
                                       t.Stop()
                                       dialog = f
                                       answer(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        Return dialog
    End Function

End Module
