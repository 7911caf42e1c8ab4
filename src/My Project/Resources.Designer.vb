Namespace My.Resources

    'The images that Form1's buttons and picture box show, read from Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("CryptoMarket.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bugs_bunny_king() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bugs_bunny_king"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property timer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("timer"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
