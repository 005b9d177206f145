Namespace My.Resources

    'My Project/Resources.resx の画像を型付きで返します。
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Html部分転写.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Help_24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help_24x24"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
