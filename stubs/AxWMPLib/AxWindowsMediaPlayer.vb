' Stand-in for Windows Media Player's ActiveX control (AxWMPLib.AxWindowsMediaPlayer), which needs
' COM and can't be had here. It plays nothing: it only shows the URL it was given.
Public Class AxWindowsMediaPlayer
    Inherits System.Windows.Forms.Label

    Public Property URL As String
        Get
            Return Text
        End Get
        Set(ByVal value As String)
            Text = value
        End Set
    End Property
End Class
