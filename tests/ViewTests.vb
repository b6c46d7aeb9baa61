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
            Assert.Equal(angle, PrivateField(form, "Rotate_Frame"))
            Assert.Equal(If(angle Mod 180 = 90, turned, upright), form.Size)
            If angle = 90 Then
                Assert.True(WaitFor(Function() form.BackgroundImage.Size = New Size(528, 704)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Start stores the 704x528 picture size; each size scales those values and adds the
    ''' margins of 16 and 63, so Default gives the window of the start again.
    ''' </summary>
    <Fact>
    Public Sub ScreenSizesScaleTheValuesStoredAtStart()
        Dim form = StartedForm()
        Dim sizes = {(form.X2ToolStripMenuItem, New Size(774 + 16, 580 + 63)),
                     (form.X4ToolStripMenuItem, New Size(844 + 16, 633 + 63)),
                     (form.X6ToolStripMenuItem, New Size(915 + 16, 686 + 63)),
                     (form.DefaultToolStripMenuItem, New Size(704 + 16, 528 + 63))}

        For Each choice In sizes
            For Each time In {1, 2}
                choice.Item1.PerformClick()
                Assert.Equal(choice.Item2, form.Size)
            Next
        Next
    End Sub
End Class
