' Shows a live webcam picture as the window's background and lets the user draw over it, rotate
' it, resize it, change camera zoom and focus, and save snapshots. A start handler opens the
' AForge device picker, sets manual focus and zoom, sizes the window from the capture size and
' starts the device. Each NewFrame event is moved to the UI thread, thinned to one frame in three,
' scaled to Form_Width by Form_Height, rotated by Rotate_Frame and set as BackgroundImage. The
' rotate and size handlers only change Form_Width, Form_Height and Rotate_Frame and call
' Resize_Form, so the next frame picks up the change. Pen strokes go into PictureBox2's own image,
' apart from the camera frames.
Imports AForge.Video
Imports AForge.Video.DirectShow
Public Class Form1
    Private camera As VideoCaptureDevice
    Private bmp As Bitmap
    ''' <summary>
    ''' Current manual focus value sent to the camera; the focus handlers move it in steps of 5,
    ''' from 15 up to at most 70 or down to at least -50.
    ''' </summary>
    Dim FocusRange As Integer = 15
    ''' <summary>
    ''' Current zoom value sent to the camera; the zoom handlers keep it between 100 and 190 in
    ''' steps of 10.
    ''' </summary>
    Dim ZoomRange As Integer = 100
    Dim Form_Height As Integer = 800
    Dim Form_Width As Integer = 600
    ''' <summary>
    ''' Base picture size for the Default, x2, x4 and x6 menu items; the Start handler replaces both
    ''' values with the scaled capture size.
    ''' </summary>
    Dim Form_Height_Default As Integer = 600
    Dim Form_Width_Default As Integer = 800
    ''' <summary>
    ''' Rotation in degrees, always 0, 90, 180 or 270, cycled by the Rotate handler and read by both
    ''' Rotate_Bitmap and Resize_Form.
    ''' </summary>
    Dim Rotate_Frame As Integer = 0
    ''' <summary>
    ''' The current year as a four-digit string, read once when the form is built and tested by
    ''' Check_Date.
    ''' </summary>
    Dim DMY_Expire As String = DateTime.Now.ToString("yyyy")
    Dim Frame_Count As Integer = 0
    ''' <summary>
    ''' Extra width and height added to the picture size to get the window size, leaving room for
    ''' the border, title bar and menu around the stretched background.
    ''' </summary>
    Dim Width_Margin As Integer = 16
    Dim Height_Margin As Integer = 63
    ''' <summary>
    ''' Growth factor for the picture size; with a 640 by 480 capture the Start handler gives
    ''' Int(704.00002) = 704 by Int(528.00001) = 528.
    ''' </summary>
    Dim ZoomX As Single = 1.1
    Dim ZoomXOut As Single = 0.9
    ''' <summary>
    ''' Snapshot folder under the user's Pictures folder, ending with a separator so a file name can
    ''' be appended directly.
    ''' </summary>
    Dim MyPicture_Path As String = My.Computer.FileSystem.SpecialDirectories.MyPictures & System.IO.Path.DirectorySeparatorChar & "WebcamVisualizer" & System.IO.Path.DirectorySeparatorChar
    Dim penCol As Color = Color.Red
    ''' <summary>
    ''' Last point of the current pen stroke; MouseMove draws from here to the pointer and then
    ''' moves it forward.
    ''' </summary>
    Dim startX As Integer, startY As Integer, endX As Integer, endY As Integer
    Dim bMouseDwn As Boolean
    Dim Pen_Size As Integer = 4
    Dim Pen_Color As Color = Color.Red


    ''' <summary>
    ''' Ends the whole program with End when the stored year is past the cutoff in the test, after a
    ''' message box; otherwise it does nothing.
    ''' </summary>
    Private Sub Check_Date()
        If Int(DMY_Expire) > 2024 Then
            MessageBox.Show("New Version Available Please Download Now !! " & vbNewLine & vbNewLine & "GallaTra@CS.ZALVENIX", " ProjectVisualization ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            End
        End If

    End Sub
    ''' <summary>
    ''' Rotates bmp in place; any angle other than 90, 180 or 270 leaves it unchanged.
    ''' </summary>
    Private Sub Rotate_Bitmap()
        If Rotate_Frame = 90 Then
            bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ElseIf Rotate_Frame = 180 Then
            bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        ElseIf Rotate_Frame = 270 Then
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        End If

    End Sub
    ''' <summary>
    ''' End stops the whole program at once, including the capture thread that camera.Start runs.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    ''' <summary>
    ''' Only every third frame is shown. Frame_Count starts at 0, so frames 1, 4, 7 and so on are
    ''' drawn, and the frames in between only advance the counter.
    ''' </summary>
    Private Sub Camera_NewFrame(sender As Object, eventArgs As NewFrameEventArgs)
        ' The camera raises this on its own thread. Invoke runs it on the window's thread and
        ' waits, so the frame stays valid and the fields and the picture are used there alone.
        If Me.InvokeRequired Then
            Me.Invoke(New NewFrameEventHandler(AddressOf Camera_NewFrame), sender, eventArgs)
            Return
        End If
        If Frame_Count Mod 3 = 0 Then
            ' A private copy of the frame is taken first so the scaling and rotation below never
            ' touch the device's buffer.
            bmp = New Bitmap(eventArgs.Frame)
            ' Scaled before rotating, so after a 90 or 270 turn the bitmap is Form_Height wide and
            ' Form_Width high, which matches the swapped window size from Resize_Form.
            bmp = New Bitmap(bmp, New Size(Form_Width, Form_Height))
            If Not Rotate_Frame = 0 Then Rotate_Bitmap()
            ' The form gets its own copy, so dropping bmp right after leaves the shown image
            ' intact.
            Me.BackgroundImage = New Bitmap(bmp)
            Me.BackgroundImageLayout = ImageLayout.Stretch
            bmp = Nothing
            ' Each frame makes several new bitmaps and none is disposed, so a collection here
            ' frees the ones no longer referenced, including the previous background.
            System.GC.Collect()
            ' Resetting here and adding 1 below keeps the counter between 1 and 3, so it never
            ' grows without limit.
            Frame_Count = 0
        End If
        Frame_Count += 1

    End Sub
    ''' <summary>
    ''' Sets the window size from the picture size plus margins, swapping width and height for 90
    ''' and 270 degrees; with a 704 by 528 picture that is 720 by 591 upright and 544 by 767 turned.
    ''' </summary>
    Private Sub Resize_Form()
        If Rotate_Frame = 90 Then
            Me.Size = New Size(Form_Height + Width_Margin, Form_Width + Height_Margin)
        ElseIf Rotate_Frame = 270 Then
            Me.Size = New Size(Form_Height + Width_Margin, Form_Width + Height_Margin)
        Else

            Me.Size = New Size(Form_Width + Width_Margin, Form_Height + Height_Margin)
        End If

    End Sub
    ''' <summary>
    ''' Saves the frame the NewFrame handler last set as BackgroundImage, already scaled and
    ''' rotated; pen strokes live in PictureBox2 and are not in the file.
    ''' </summary>
    Private Sub TakeSnapShot()
        If Not My.Computer.FileSystem.DirectoryExists(MyPicture_Path) Then My.Computer.FileSystem.CreateDirectory(MyPicture_Path)

        ' The name is a timestamp to the second, so two snapshots taken within the same second get
        ' the same path.
        Dim MyImage_File As String = MyPicture_Path & DateTime.Now.ToString("yyyyMMddHHmmss") & ".jpg"
        Me.BackgroundImage.Save(MyImage_File, Imaging.ImageFormat.Jpeg)
    End Sub
    ''' <summary>
    ''' Starts a stroke: the press point becomes the first line end, and bMouseDwn lets MouseMove
    ''' draw until MouseUp clears it.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        bMouseDwn = True
        startX = e.X
        startY = e.Y
    End Sub

    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        endX = e.X
        endY = e.Y
        PictureBox2.Refresh() ' force a re-paint of the image after updating
        bMouseDwn = False
    End Sub
    ''' <summary>
    ''' A pen is made on every move, even with no button down, and disposed at the end, so Pen_Size
    ''' and Pen_Color changes apply to the next segment.
    ''' </summary>
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        ' draw a line from the (last) point clicked, to the current mouse position
        Dim strokePen As New Pen(Color.Black, Pen_Size)
        If bMouseDwn Then  ' only if the left mouse button is down
            ' Draws directly into the bitmap held by PictureBox2.Image, so strokes stay until
            ' Clear_Writing replaces that image.
            Using g As Graphics = Graphics.FromImage(PictureBox2.Image)
                strokePen.Color = Pen_Color
                g.DrawLine(strokePen, startX, startY, e.X, e.Y)

                ' Our ending point will be the starting point of the next line
                startX = e.X
                startY = e.Y
            End Using

            PictureBox2.Invalidate() ' force a re-paint of the modified image
        End If
        strokePen.Dispose()
    End Sub
    ''' <summary>
    ''' Removes all pen strokes by putting a fresh copy of the transparent resource image into
    ''' PictureBox2, the image MouseMove draws on.
    ''' </summary>
    Private Sub Clear_Writing()
        PictureBox2.BackColor = Color.Transparent
        PictureBox2.Image = My.Resources.BG_Transparent
        PictureBox2.Invalidate() ' force a re-paint of the modified image
    End Sub
    Private Sub StartToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles StartToolStripMenuItem.Click
        ' Get Webcam Picture
        Dim videoDeviceForm As New VideoCaptureDeviceForm()
        ' Nothing changes unless the user confirms a device in the AForge picker.
        If videoDeviceForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            camera = videoDeviceForm.VideoDevice
            'Set Focus and Zoom
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
            camera.SetCameraProperty(CameraControlProperty.Zoom, ZoomRange, CameraControlFlags.Manual)
            AddHandler camera.NewFrame, AddressOf Camera_NewFrame
            ' The window starts 1.1 times the capture size, and this becomes the default size
            ' below.
            Form_Height = Int(videoDeviceForm.CaptureSize.Height * ZoomX)
            Form_Width = Int(videoDeviceForm.CaptureSize.Width * ZoomX)
            Me.Size = New Size(Form_Width + Width_Margin, Form_Height + Height_Margin)
            Me.CenterToScreen()
            ' Checked before camera.Start, so when Check_Date ends the program no capture begins.
            Check_Date()
            camera.Start()
            StartToolStripMenuItem.Visible = False
            RotateToolStripMenuItem.Visible = True
            PenSizeToolStripMenuItem.Visible = True
            PenColorToolStripMenuItem.Visible = True
            ClearToolStripMenuItem.Visible = True
            ZoomToolStripMenuItem.Visible = True
            FocusToolStripMenuItem.Visible = True
            FocusToolStripMenuItem2.Visible = True
            ScreenSizeToolStripMenuItem.Visible = True
            SnapShotToolStripMenuItem.Visible = True
            ' The defaults are the picture size set above. The Default, x2, x4 and x6 sizes all
            ' start from these values.
            Form_Height_Default = Form_Height
            Form_Width_Default = Form_Width

        End If
    End Sub
    ''' <summary>
    ''' Steps the angle 0, 90, 180, 270 and back to 0; the window is resized at once, and the
    ''' picture turns with the next shown frame.
    ''' </summary>
    Private Sub RotateToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RotateToolStripMenuItem.Click
        If Rotate_Frame = 270 Then
            Rotate_Frame = 0
        Else
            Rotate_Frame += 90
        End If
        Resize_Form()
        CenterToScreen()
    End Sub

    Private Sub FocusToolStripMenuItem_Click(sender As Object, e As System.EventArgs)
        If FocusRange < 70 Then
            FocusRange += 5
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
        End If

    End Sub
    Private Sub FocusToolStripMenuItem1_Click(sender As Object, e As System.EventArgs)
        If FocusRange > -50 Then
            FocusRange -= 5
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ' Get Webcam Picture
        Dim videoDeviceForm As New VideoCaptureDeviceForm()
        If videoDeviceForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            camera = videoDeviceForm.VideoDevice
            'Set Focus and Zoom
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.None)
            camera.SetCameraProperty(CameraControlProperty.Zoom, ZoomRange, CameraControlFlags.Manual)
            camera.SetCameraProperty(CameraControlProperty.Iris, 0, CameraControlFlags.Manual)
            AddHandler camera.NewFrame, AddressOf Camera_NewFrame
            ' This start path uses the capture size unscaled and leaves the menu items and the
            ' default size as they were.
            Form_Height = videoDeviceForm.CaptureSize.Height
            Form_Width = videoDeviceForm.CaptureSize.Width
            Me.Size = New Size(Form_Width + Width_Margin, Form_Height + Height_Margin)

            Me.CenterToScreen()
            Check_Date()
            camera.Start()
        End If
    End Sub
    Private Sub RedToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RedToolStripMenuItem.Click
        Pen_Color = Color.Red
    End Sub

    Private Sub BlueToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BlueToolStripMenuItem.Click
        Pen_Color = Color.Blue
    End Sub

    Private Sub BlackToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BlackToolStripMenuItem.Click
        Pen_Color = Color.Black
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Pen_Size = 4
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Pen_Size = 6
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Pen_Size = 8
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Pen_Size = 10
    End Sub

    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Clear_Writing()
    End Sub

    Private Sub ZoomInToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ZoomInToolStripMenuItem.Click
        ' The upper test lets 180 step to 190, so from 100 the zoom goes 110, 120 and so on up to
        ' 190 at most.
        If ZoomRange >= 100 And ZoomRange <= 180 Then
            ZoomRange += 10
            camera.SetCameraProperty(CameraControlProperty.Zoom, ZoomRange, CameraControlFlags.Manual)

        End If
    End Sub

    Private Sub ZoomOutToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click
        ' Only values of 110 or more are lowered, so the zoom never drops below 100.
        If ZoomRange >= 110 Then
            ZoomRange -= 10
            camera.SetCameraProperty(CameraControlProperty.Zoom, ZoomRange, CameraControlFlags.Manual)

        End If
    End Sub
    Private Sub FocusToolStripMenuItem3_Click(sender As Object, e As System.EventArgs)
        If FocusRange < 70 Then
            FocusRange += 5
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
        End If
    End Sub
    Private Sub X2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X2ToolStripMenuItem.Click
        ' Always scales the stored default, not the current size, so repeated clicks give the same
        ' result; 528 by 704 becomes Int(580.8) = 580 by Int(774.4) = 774.
        Form_Height = Int(Form_Height_Default * 1.1)
        Form_Width = Int(Form_Width_Default * 1.1)
        Resize_Form()
    End Sub

    Private Sub X4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X4ToolStripMenuItem.Click
        Form_Height = Int(Form_Height_Default * 1.2)
        Form_Width = Int(Form_Width_Default * 1.2)
        Resize_Form()
    End Sub

    Private Sub X6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles X6ToolStripMenuItem.Click
        Form_Height = Int(Form_Height_Default * 1.3)
        Form_Width = Int(Form_Width_Default * 1.3)
        Resize_Form()
    End Sub

    Private Sub ZoomXToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        If Form_Width < 1980 Then
            Form_Height = Int(Form_Height * ZoomX)
            Form_Width = Int(Form_Width * ZoomX)
            Resize_Form()
            CenterToScreen()
        End If

    End Sub
    ''' <summary>
    ''' Restores the size saved by the Start handler; the next frame is scaled to it.
    ''' </summary>
    Private Sub DefaultToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DefaultToolStripMenuItem.Click
        Form_Height = Form_Height_Default
        Form_Width = Form_Width_Default
        Resize_Form()
    End Sub

    ''' <summary>
    ''' Raises focus by 5 while below 70, so from 15 it reaches 70 after eleven clicks and stops
    ''' there.
    ''' </summary>
    Private Sub FocusToolStripMenuItem2_Click(sender As Object, e As System.EventArgs) Handles FocusToolStripMenuItem2.Click
        If FocusRange < 70 Then
            FocusRange += 5
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
        End If
    End Sub


    ''' <summary>
    ''' Lowers focus by 5 while above -50, so from 15 it reaches -50 after thirteen clicks and stops
    ''' there.
    ''' </summary>
    Private Sub FocusToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles FocusToolStripMenuItem.Click
        If FocusRange > -50 Then
            FocusRange -= 5
            camera.SetCameraProperty(CameraControlProperty.Focus, FocusRange, CameraControlFlags.Manual)
        End If
    End Sub

    Private Sub SnapShotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SnapShotToolStripMenuItem.Click
        ' The message shows only the folder; the file name comes from the timestamp inside
        ' TakeSnapShot.
        Call TakeSnapShot()
        MessageBox.Show("Finished saving the screenshot. The file is located at " & MyPicture_Path, " Project Visualizer ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
    End Sub

    Private Sub ZoomXToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Form_Width > 800 Then
            Form_Height = Int(Form_Height * ZoomXOut)
            Form_Width = Int(Form_Width * ZoomXOut)
            Resize_Form()
            CenterToScreen()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MessageBox.Show("Visualizer version 1" & vbNewLine & "Features" & vbNewLine & "- Optical zoom and image zoom " & vbNewLine & "- Rotate image " & vbNewLine & "- User manual focus  " & vbNewLine & vbNewLine & "System requirements " & vbNewLine & "- OS: Windows 8, 10  " & vbNewLine & "- RAM: 8GB  " & vbNewLine & "- Net Framework 4.5 or higher  " & vbNewLine & vbNewLine & "Warning! If you choose to use high resolution images" & vbNewLine & "it will consume a lot of memory as well.  " & vbNewLine & vbNewLine & "GallaTra@CS", " Project Visualizer ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        MessageBox.Show("WebcamVisualize version 2.8" & vbNewLine & "Features" & vbNewLine & "- Optical zoom " & vbNewLine & "- Set Screen Size " & vbNewLine & "- Pen Write " & vbNewLine & "- Screen Capture " & vbNewLine & "- Rotate Screen " & vbNewLine & "- Manual Focus  " & vbNewLine & vbNewLine & "System requirements " & vbNewLine & "- OS: Windows 7 or Higher  " & vbNewLine & "- RAM: 4GB  " & vbNewLine & "- Net Framework 4.6 or higher  " & vbNewLine & vbNewLine & "GallaTra@CS", " Project Visualizer ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the same check at startup, so the program can end before any camera is chosen.
        Call Check_Date()
    End Sub


End Class
