Imports System.IO

Public Class SnapShotTests
    <Fact>
    Public Sub SnapShotSavesTheCameraPictureInThePicturesFolder()
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures), "WebcamVisualizer")
        Dim form = StartedForm()
        ' Files already present are listed first, so the new snapshot is the one file the
        ' difference leaves; Single fails the test if none or several appear.
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder), {})

        Answer(AddressOf form.SnapShotToolStripMenuItem.PerformClick, Sub(message) message.Close())

        Dim made = Directory.GetFiles(folder).Except(before).Single()
        Try
            Assert.Matches("^\d{14}\.jpg$", Path.GetFileName(made))
            Using picture As New Bitmap(made)
                ' The saved image has the 704x528 picture size, not the 640x480 capture size.
                Assert.Equal(New Size(704, 528), picture.Size)
            End Using
        Finally
            File.Delete(made)
        End Try
    End Sub
End Class
