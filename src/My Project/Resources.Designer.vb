Namespace My.Resources

    ''' <summary>
    ''' A strongly-typed resource class for looking up the images in Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private ReadOnly ResourceManager As New Global.System.Resources.ResourceManager("Windows_Media_Player_Plus.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property Delete_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_Music_Brown_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_Music_Brown_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property knewstuff_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("knewstuff_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MediaPlayer_blueberry_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MediaPlayer_blueberry_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Star_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Star_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Star_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Star_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property video_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("video_32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
