Imports AForge.Video.DirectShow

''' <summary>
''' Focus and optical zoom: the value last sent is read back from the camera Form1 holds.
''' </summary>
Public Class CameraControlTests
    Private Shared Function CameraValue(form As Form1, cameraProperty As CameraControlProperty) As Integer
        Dim values = CType(PrivateField(PrivateField(form, "camera"), "properties"), Dictionary(Of CameraControlProperty, Integer))
        Return values(cameraProperty)
    End Function

    Private Shared Sub ClickTimes(item As ToolStripItem, times As Integer)
        For click = 1 To times
            item.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub FocusStepsBy5WithinMinus50To70()
        Dim form = StartedForm()
        form.FocusToolStripMenuItem2.PerformClick()
        Assert.Equal(20, CameraValue(form, CameraControlProperty.Focus))

        ' Twenty more steps of 5 from 20 would reach 120 if unbounded, so reading 70 shows the
        ' upper clamp.
        ClickTimes(form.FocusToolStripMenuItem2, 20)
        Assert.Equal(70, CameraValue(form, CameraControlProperty.Focus))
        ' Thirty steps of 5 down from 70 would reach -80 without a floor, so -50 is the lower
        ' limit.
        ClickTimes(form.FocusToolStripMenuItem, 30)
        Assert.Equal(-50, CameraValue(form, CameraControlProperty.Focus))
    End Sub

    <Fact>
    Public Sub ZoomStepsBy10Within100To190()
        Dim form = StartedForm()
        form.ZoomInToolStripMenuItem.PerformClick()
        Assert.Equal(110, CameraValue(form, CameraControlProperty.Zoom))

        ' Fifteen steps of 10 from 110 would give 260, so 190 is the ceiling.
        ClickTimes(form.ZoomInToolStripMenuItem, 15)
        Assert.Equal(190, CameraValue(form, CameraControlProperty.Zoom))
        ' Fifteen steps down from 190 would give 40, so 100 is the floor.
        ClickTimes(form.ZoomOutToolStripMenuItem, 15)
        Assert.Equal(100, CameraValue(form, CameraControlProperty.Zoom))
    End Sub
End Class
