Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ProjectVisualizer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BG_Transparent() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BG_Transparent"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
