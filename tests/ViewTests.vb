''' <summary>
''' Rotate and Screen Size, on a 640x480 capture: a 704x528 picture in a 720x591 window.
''' </summary>
Public Class ViewTests
    <Fact>
    Public Sub RotateTurnsTheFramesAndSwapsTheWindowAt90And270()
        Dim form = StartedForm()
        Dim upright As New Size(720, 591)
        Dim turned As New Size(528 + 16, 704 + 63)

        For Each angle In {90, 180, 270, 0}
            form.RotateToolStripMenuItem.PerformClick()
            Assert.Equal(angle, PrivateField(form, "Rotage_Frame"))
            Assert.Equal(If(angle Mod 180 = 90, turned, upright), form.Size)
            If angle = 90 Then
                Assert.True(WaitFor(Function() form.BackgroundImage.Size = New Size(528, 704)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Start stores 720 by 571 (the window less 20 in height); each size scales those values
    ''' and adds the margins of 16 and 63.
    ''' </summary>
    <Fact>
    Public Sub ScreenSizesScaleTheValuesStoredAtStart()
        Dim form = StartedForm()
        Dim sizes = {(form.X2ToolStripMenuItem, New Size(792 + 16, 628 + 63)),
                     (form.X4ToolStripMenuItem, New Size(864 + 16, 685 + 63)),
                     (form.X6ToolStripMenuItem, New Size(936 + 16, 742 + 63)),
                     (form.DefaultToolStripMenuItem, New Size(720 + 16, 571 + 63))}

        For Each choice In sizes
            For Each time In {1, 2}
                choice.Item1.PerformClick()
                Assert.Equal(choice.Item2, form.Size)
            Next
        Next
    End Sub
End Class
