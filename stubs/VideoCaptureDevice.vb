' Stand-in for AForge.Video.DirectShow and a webcam, neither of which exists on this machine:
' only the members that Form1 uses. Once started, the device draws its own frames on a
' background thread, each showing its number and the focus and zoom values last set.
Imports System.Threading
Imports AForge.Video

Namespace AForge.Video.DirectShow
    Public Enum CameraControlProperty
        Focus
        Zoom
        Iris
    End Enum

    Public Enum CameraControlFlags
        None
        Manual
    End Enum

    Public Class VideoCaptureDevice
        Public Event NewFrame As NewFrameEventHandler

        Private ReadOnly frameSize As Size
        Private ReadOnly properties As New Dictionary(Of CameraControlProperty, Integer)

        Friend Sub New(frameSize As Size)
            Me.frameSize = frameSize
        End Sub

        ''' <summary>
        ''' The flags are ignored and every value is stored as given, whereas AForge passes both to
        ''' the camera.
        ''' </summary>
        Public Sub SetCameraProperty(cameraProperty As CameraControlProperty, value As Integer, controlFlags As CameraControlFlags)
            SyncLock properties
                properties(cameraProperty) = value
            End SyncLock
        End Sub

        ''' <summary>
        ''' Each call starts another drawing thread; AForge's Start does nothing while the device
        ''' already runs.
        ''' </summary>
        Public Sub Start()
            Dim worker As New Thread(AddressOf Capture) With {.IsBackground = True}
            worker.Start()
        End Sub

        Private Function PropertyValue(cameraProperty As CameraControlProperty) As Integer
            SyncLock properties
                Dim value As Integer
                properties.TryGetValue(cameraProperty, value)
                Return value
            End SyncLock
        End Function

        Private Sub Capture()
            Dim frameNumber As Integer = 0
            Using font As New Font(FontFamily.GenericSansSerif, 20)
                Do
                    frameNumber += 1
                    Using frame As New Bitmap(frameSize.Width, frameSize.Height)
                        Using g As Graphics = Graphics.FromImage(frame)
                            g.Clear(Color.SteelBlue)
                            g.DrawString(String.Format("Frame {0}   Focus {1}   Zoom {2}", frameNumber, PropertyValue(CameraControlProperty.Focus), PropertyValue(CameraControlProperty.Zoom)), font, Brushes.White, 10, frameSize.Height \ 2)
                        End Using
                        RaiseEvent NewFrame(Me, New NewFrameEventArgs(frame))
                    End Using
                    Thread.Sleep(33)
                Loop
            End Using
        End Sub
    End Class
End Namespace
