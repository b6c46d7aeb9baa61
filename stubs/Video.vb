' Stand-in for the AForge.Video library, which no package registry here serves: only the
' members that Form1 uses.
Namespace AForge.Video
    Public Delegate Sub NewFrameEventHandler(sender As Object, eventArgs As NewFrameEventArgs)

    Public Class NewFrameEventArgs
        Inherits EventArgs

        Public Sub New(frame As Bitmap)
            Me.Frame = frame
        End Sub

        Public ReadOnly Property Frame As Bitmap
    End Class
End Namespace
