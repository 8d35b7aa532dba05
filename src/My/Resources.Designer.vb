Namespace My.Resources

    ''' <summary>
    ''' Typed access to the pictures in My/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("EVVIZO.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property WELRITOR1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WELRITOR1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
