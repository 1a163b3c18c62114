Namespace My.Resources
    ''' <summary>
    ''' Strongly typed access to the images in Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ErgoClock.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property button_close_out() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_close_out"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_close_over() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_close_over"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_more_out() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_more_out"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_more_over() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_more_over"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_done_out() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_done_out"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_done_disabled() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_done_disabled"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property skin_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("skin_small"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
