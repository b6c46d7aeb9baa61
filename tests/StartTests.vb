''' <summary>
''' Tests how the Start menu reacts to its device dialog. OK sizes the window to the picture plus
''' margins, swaps Start for the other menus and shows frames set on the window's thread. Cancel
''' leaves size, menus and picture unchanged.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub OkStartsTheCameraAtTheWindowsPictureSize()
        Dim form = NewForm()
        ' Stays Nothing until the first BackgroundImage change, which then records the thread it
        ' happened on.
        Dim pictureSetOn As Threading.Thread = Nothing
        AddHandler form.BackgroundImageChanged, Sub() pictureSetOn = Threading.Thread.CurrentThread
        ClickStart(form, pressOk:=True)

        ' A 640x480 capture gives a 704x528 picture, plus 16 and 63 for the border and menu.
        Assert.Equal(New Size(720, 591), form.Size)
        Assert.False(form.StartToolStripMenuItem.Available)
        For Each item In {form.RotateToolStripMenuItem, form.PenSizeToolStripMenuItem, form.PenColorToolStripMenuItem,
                          form.ClearToolStripMenuItem, form.ZoomToolStripMenuItem, form.FocusToolStripMenuItem,
                          form.FocusToolStripMenuItem2, form.ScreenSizeToolStripMenuItem, form.SnapShotToolStripMenuItem}
            ' Passing item.Text as the message names whichever menu item stayed hidden.
            Assert.True(item.Available, item.Text)
        Next
        Assert.True(WaitFor(Function() form.BackgroundImage IsNot Nothing))
        Assert.Equal(New Size(704, 528), form.BackgroundImage.Size)
        ' The camera's frames reach the picture on the window's own thread.
        Assert.Same(Threading.Thread.CurrentThread, pictureSetOn)
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        Dim form = NewForm()
        Dim sizeBefore = form.Size
        ClickStart(form, pressOk:=False)

        Assert.Equal(sizeBefore, form.Size)
        Assert.True(form.StartToolStripMenuItem.Available)
        Assert.False(form.RotateToolStripMenuItem.Available)
        ' A one-second wait is enough, since WaitFor returns False only when no picture appears
        ' within it.
        Assert.False(WaitFor(Function() form.BackgroundImage IsNot Nothing, seconds:=1))
    End Sub
End Class
