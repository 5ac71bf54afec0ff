Namespace My

    'The program's settings (My Project/Settings.settings), all user-scoped.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                SyncLock defaultInstance
                    If Not addedHandler Then
                        AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                        addedHandler = True
                    End If
                End SyncLock
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LibraryPath() As String
            Get
                Return CType(Me("LibraryPath"), String)
            End Get
            Set(ByVal value As String)
                Me("LibraryPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MediaPath() As String
            Get
                Return CType(Me("MediaPath"), String)
            End Get
            Set(ByVal value As String)
                Me("MediaPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OnMediaLoc() As String
            Get
                Return CType(Me("OnMediaLoc"), String)
            End Get
            Set(ByVal value As String)
                Me("OnMediaLoc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SavePath() As String
            Get
                Return CType(Me("SavePath"), String)
            End Get
            Set(ByVal value As String)
                Me("SavePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property showwarn() As Boolean
            Get
                Return CType(Me("showwarn"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("showwarn") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.cyteren.My.MySettings
            Get
                Return Global.cyteren.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
