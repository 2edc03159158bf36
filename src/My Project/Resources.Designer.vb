Namespace My.Resources

    ''' <summary>
    ''' The project's resources from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Achill.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property lupd_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lupd_16"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
