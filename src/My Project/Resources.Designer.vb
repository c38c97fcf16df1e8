Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("YD_REG_SYS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property timg03() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("timg03"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
