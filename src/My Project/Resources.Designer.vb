Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    '''   画像リソース（Resources.resx）を読み出すモジュール
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property 次へ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("次へ"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 前へ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("前へ"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
