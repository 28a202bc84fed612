Namespace My.Resources

    'Strongly typed access to the images in My Project\Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NepEflowCalculator.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Zoom_outtest() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zoom_outtest"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_full_extent_test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_full_extent_test"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
