Namespace My.Resources

    'My Project\Resources.resx の厳密に型指定されたリソース クラス
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LanraVio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        'リンク画像
        Friend ReadOnly Property fox_link1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fox_link1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
