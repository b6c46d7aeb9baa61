Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Set-up shared by the tests: a shown Form1 behind the expiry check, and its Start menu
''' answered through the stand-in device dialog.
''' </summary>
Module Camera
    Function NewForm() As Form1
        Dim form As New Form1()
        GetType(Form1).GetField("DMY_Expire", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, "2024")
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' A Form1 whose Start was answered with OK (a 640x480 capture) and that shows a frame.
    ''' </summary>
    Function StartedForm() As Form1
        Dim form = NewForm()
        ClickStart(form, pressOk:=True)
        Assert.True(WaitFor(Function() form.BackgroundImage IsNot Nothing))
        Return form
    End Function

    Function PrivateField(owner As Object, name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>
    ''' Runs click, which opens a modal window (a dialog or a message box), and hands that
    ''' window to answer from a timer, since click returns only once the window is closed.
    ''' </summary>
    Sub Answer(click As Action, answer As Action(Of Form))
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim window = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(openForm) openForm.Modal)
                    If window Is Nothing Then Return
                    timer.Stop()
                    answer(window)
                End Sub
            timer.Start()
            click()
        End Using
    End Sub

    Sub ClickStart(form As Form1, pressOk As Boolean)
        Answer(AddressOf form.StartToolStripMenuItem.PerformClick,
               Sub(dialog) If pressOk Then dialog.AcceptButton.PerformClick() Else dialog.CancelButton.PerformClick())
    End Sub

    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function
End Module
