Namespace My.Resources

    'Strongly-typed access to the images and icon in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AutoEX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CheckMark() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CheckMark"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Icon"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ProgressCircle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProgressCircle"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RedX() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RedX"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
