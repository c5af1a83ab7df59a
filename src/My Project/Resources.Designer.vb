Namespace My.Resources

    'Strongly-typed access to the bitmaps in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DocumentsLocationChecker.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Boxlogo_withborder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Boxlogo_withborder"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_cancel_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_cancel_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_checkmark_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_checkmark_32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
