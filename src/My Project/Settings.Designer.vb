Namespace My

    ''' <summary>
    ''' The user-scoped names of the lists (Settings.settings). They are saved when the application
    ''' shuts down, because MyApplication sets SaveMySettingsOnExit.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("playlist1")> _
        Public Property playlist1() As String
            Get
                Return CType(Me("playlist1"), String)
            End Get
            Set(ByVal value As String)
                Me("playlist1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("playlist2")> _
        Public Property playlist2() As String
            Get
                Return CType(Me("playlist2"), String)
            End Get
            Set(ByVal value As String)
                Me("playlist2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("playlist3")> _
        Public Property playlist3() As String
            Get
                Return CType(Me("playlist3"), String)
            End Get
            Set(ByVal value As String)
                Me("playlist3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("playlist4")> _
        Public Property playlist4() As String
            Get
                Return CType(Me("playlist4"), String)
            End Get
            Set(ByVal value As String)
                Me("playlist4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("playlist5")> _
        Public Property playlist5() As String
            Get
                Return CType(Me("playlist5"), String)
            End Get
            Set(ByVal value As String)
                Me("playlist5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Music To Go 1")> _
        Public Property musicToGo() As String
            Get
                Return CType(Me("musicToGo"), String)
            End Get
            Set(ByVal value As String)
                Me("musicToGo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Video 1")> _
        Public Property video() As String
            Get
                Return CType(Me("video"), String)
            End Get
            Set(ByVal value As String)
                Me("video") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Windows_Media_Player_Plus.My.MySettings
            Get
                Return Global.Windows_Media_Player_Plus.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
