Namespace My.Resources

    ' The project's images, read from Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ImportSeznamuDokladu.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property logo_draralio_30x60pix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_draralio_30x60pix"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property konec02() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("konec02"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
