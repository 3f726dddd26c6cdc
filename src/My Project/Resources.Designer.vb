Namespace My.Resources

    '厳密に型指定されたリソースを参照するためのリソース モジュールです。
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("CSVRead.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cd"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cd_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cd_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jct() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("jct"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
