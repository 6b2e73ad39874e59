Namespace My.Resources

    ''' <summary>
    ''' Typed access to My Project/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DTPA_485_3232_IDwrite.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Sylario_Logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sylario_Logo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
