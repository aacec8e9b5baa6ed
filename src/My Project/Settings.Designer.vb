Namespace My

    'Settings.settings から作られる設定クラス
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings 自動保存機能"
        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End Region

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
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Fuchi_to() As Integer
            Get
                Return CType(Me("Fuchi_to"), Integer)
            End Get
            Set(value As Integer)
                Me("Fuchi_to") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Hen_iro_to() As Integer
            Get
                Return CType(Me("Hen_iro_to"), Integer)
            End Get
            Set(value As Integer)
                Me("Hen_iro_to") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Iconrenhai() As Boolean
            Get
                Return CType(Me("Iconrenhai"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Iconrenhai") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Noto Sans CJK JP")> _
        Public Property Mojifont() As String
            Get
                Return CType(Me("Mojifont"), String)
            End Get
            Set(value As String)
                Me("Mojifont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("48")> _
        Public Property Mojisize() As Integer
            Get
                Return CType(Me("Mojisize"), Integer)
            End Get
            Set(value As Integer)
                Me("Mojisize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OpenFile() As String
            Get
                Return CType(Me("OpenFile"), String)
            End Get
            Set(value As String)
                Me("OpenFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("9")> _
        Public Property fuchi_size_set() As Short
            Get
                Return CType(Me("fuchi_size_set"), Short)
            End Get
            Set(value As Short)
                Me("fuchi_size_set") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property gazo_save() As String
            Get
                Return CType(Me("gazo_save"), String)
            End Get
            Set(value As String)
                Me("gazo_save") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property kage_size_set() As Short
            Get
                Return CType(Me("kage_size_set"), Short)
            End Get
            Set(value As Short)
                Me("kage_size_set") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property kage_to() As Integer
            Get
                Return CType(Me("kage_to"), Integer)
            End Get
            Set(value As Integer)
                Me("kage_to") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("300")> _
        Public Property kiritori_h() As Integer
            Get
                Return CType(Me("kiritori_h"), Integer)
            End Get
            Set(value As Integer)
                Me("kiritori_h") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("300")> _
        Public Property kiritori_w() As Integer
            Get
                Return CType(Me("kiritori_w"), Integer)
            End Get
            Set(value As Integer)
                Me("kiritori_w") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property moji_iro() As String
            Get
                Return CType(Me("moji_iro"), String)
            End Get
            Set(value As String)
                Me("moji_iro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moji_shatai() As Boolean
            Get
                Return CType(Me("moji_shatai"), Boolean)
            End Get
            Set(value As Boolean)
                Me("moji_shatai") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property moji_to() As Integer
            Get
                Return CType(Me("moji_to"), Integer)
            End Get
            Set(value As Integer)
                Me("moji_to") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moji_under() As Boolean
            Get
                Return CType(Me("moji_under"), Boolean)
            End Get
            Set(value As Boolean)
                Me("moji_under") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("560")> _
        Public Property new_h() As Integer
            Get
                Return CType(Me("new_h"), Integer)
            End Get
            Set(value As Integer)
                Me("new_h") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("790")> _
        Public Property new_w() As Integer
            Get
                Return CType(Me("new_w"), Integer)
            End Get
            Set(value As Integer)
                Me("new_w") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property open_D() As String
            Get
                Return CType(Me("open_D"), String)
            End Get
            Set(value As String)
                Me("open_D") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Banner_Gazou.My.MySettings
            Get
                Return Global.Banner_Gazou.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
