Namespace My

    ' The user settings of the program, saved on exit by the application framework.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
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

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("24")>
        Public Property DimensioneFont() As Integer
            Get
                Return CType(Me("DimensioneFont"), Integer)
            End Get
            Set
                Me("DimensioneFont") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property EvidenziaSpazioScrittura() As Boolean
            Get
                Return CType(Me("EvidenziaSpazioScrittura"), Boolean)
            End Get
            Set
                Me("EvidenziaSpazioScrittura") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")>
        Public Property ColoreSpazioScrittura() As Color
            Get
                Return CType(Me("ColoreSpazioScrittura"), Color)
            End Get
            Set
                Me("ColoreSpazioScrittura") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("White")>
        Public Property ColoreFoglio() As Color
            Get
                Return CType(Me("ColoreFoglio"), Color)
            End Get
            Set
                Me("ColoreFoglio") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("LightSkyBlue")>
        Public Property ColorePenna() As Color
            Get
                Return CType(Me("ColorePenna"), Color)
            End Get
            Set
                Me("ColorePenna") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property SpessorePenna() As Integer
            Get
                Return CType(Me("SpessorePenna"), Integer)
            End Get
            Set
                Me("SpessorePenna") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.QuadernoRighe.My.MySettings
            Get
                Return Global.QuadernoRighe.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
