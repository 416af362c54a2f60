Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from Resources.resx: image003 marks a matching dimension and
    ''' image281 one that does not match.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property image003() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("image003"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property image281() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("image281"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
