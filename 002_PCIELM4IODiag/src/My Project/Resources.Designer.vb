Namespace My.Resources
    ''' <summary>
    ''' The project's images: the DI lamp off (gray) and on (red).
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("red"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
