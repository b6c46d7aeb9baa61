' Stand-in for the device dialog of AForge.Video.DirectShow: it lists the stand-in camera
' and its capture sizes. OK hands on the chosen camera and size; Cancel sets nothing.
Namespace AForge.Video.DirectShow
    Public Class VideoCaptureDeviceForm
        Inherits Form

        ''' <summary>
        ''' These sizes are fixed, where the AForge dialog lists the sizes the chosen camera
        ''' reports.
        ''' </summary>
        Private ReadOnly captureSizes() As Size = {New Size(640, 480), New Size(1280, 720)}
        Private ReadOnly devicesBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 12), .Width = 180}
        Private ReadOnly sizesBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 44), .Width = 180}
        Private WithEvents okButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(134, 84)}
        Private ReadOnly cancelButtonOfForm As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(215, 84)}

        Public Property VideoDevice As VideoCaptureDevice
        Public Property CaptureSize As Size

        Public Sub New()
            Text = "Open local video capture device"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(305, 120)
            ' One fixed entry stands for the camera, where AForge lists the video devices found on
            ' the machine.
            devicesBox.Items.Add("Stand-in camera")
            devicesBox.SelectedIndex = 0
            For Each captureSizeItem As Size In captureSizes
                sizesBox.Items.Add(captureSizeItem.Width & " x " & captureSizeItem.Height)
            Next
            sizesBox.SelectedIndex = 0
            Controls.AddRange(New Control() {New Label With {.Text = "Video device:", .Location = New Point(10, 15), .AutoSize = True}, devicesBox,
                                             New Label With {.Text = "Capture size:", .Location = New Point(10, 47), .AutoSize = True}, sizesBox,
                                             okButton, cancelButtonOfForm})
            AcceptButton = okButton
            CancelButton = cancelButtonOfForm
        End Sub

        Private Sub okButton_Click(sender As Object, e As EventArgs) Handles okButton.Click
            CaptureSize = captureSizes(sizesBox.SelectedIndex)
            VideoDevice = New VideoCaptureDevice(CaptureSize)
        End Sub
    End Class
End Namespace
