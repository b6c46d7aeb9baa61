''' <summary>
''' Clicks About, reads the open message box's text by reflection and closes it so the click
''' returns, then checks the version heading and the Pen Write feature line.
''' </summary>
Public Class AboutTests
    <Fact>
    Public Sub AboutShowsVersion2Point8AndItsFeatures()
        Dim form = NewForm()
        Dim message As String = Nothing

        ' Mono's message box keeps its text in the field msgbox_text.
        Answer(AddressOf form.AboutToolStripMenuItem.PerformClick,
               Sub(box)
                   message = CStr(PrivateField(box, "msgbox_text"))
                   box.Close()
               End Sub)

        Assert.StartsWith("WebcamVisualize version 2.8", message)
        Assert.Contains("- Pen Write", message)
    End Sub
End Class
