Imports System.Reflection
Imports AForge.Video.DirectShow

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
    ''' The device dialog is modal, so a timer presses its OK or Cancel button once it is open.
    ''' </summary>
    Sub ClickStart(form As Form1, pressOk As Boolean)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.OfType(Of VideoCaptureDeviceForm)().FirstOrDefault()
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    If pressOk Then dialog.AcceptButton.PerformClick() Else dialog.CancelButton.PerformClick()
                End Sub
            timer.Start()
            form.StartToolStripMenuItem.PerformClick()
        End Using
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
