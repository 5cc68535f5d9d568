Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' 厳密に型指定されたリソース クラス (My Project/Resources.resx)
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' このクラスで使用されるキャッシュされた ResourceManager インスタンスを返します。
        ''' </summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TEXT_BIND.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property notice() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("notice"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
