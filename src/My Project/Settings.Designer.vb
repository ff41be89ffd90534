Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings 自動保存機能"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property POPserver() As String
            Get
                Return CType(Me("POPserver"), String)
            End Get
            Set(ByVal value As String)
                Me("POPserver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property POPport() As String
            Get
                Return CType(Me("POPport"), String)
            End Get
            Set(ByVal value As String)
                Me("POPport") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property POPid() As String
            Get
                Return CType(Me("POPid"), String)
            End Get
            Set(ByVal value As String)
                Me("POPid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property POPpw() As String
            Get
                Return CType(Me("POPpw"), String)
            End Get
            Set(ByVal value As String)
                Me("POPpw") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTPserver() As String
            Get
                Return CType(Me("SMTPserver"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPserver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTPport() As String
            Get
                Return CType(Me("SMTPport"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPport") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTPid() As String
            Get
                Return CType(Me("SMTPid"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTPpw() As String
            Get
                Return CType(Me("SMTPpw"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPpw") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SMTPfrom() As String
            Get
                Return CType(Me("SMTPfrom"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPfrom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ChkKankaku() As String
            Get
                Return CType(Me("ChkKankaku"), String)
            End Get
            Set(ByVal value As String)
                Me("ChkKankaku") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Hfrom() As String
            Get
                Return CType(Me("Hfrom"), String)
            End Get
            Set(ByVal value As String)
                Me("Hfrom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Htitle() As String
            Get
                Return CType(Me("Htitle"), String)
            End Get
            Set(ByVal value As String)
                Me("Htitle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Hhonbun() As String
            Get
                Return CType(Me("Hhonbun"), String)
            End Get
            Set(ByVal value As String)
                Me("Hhonbun") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MailHenshin2.My.MySettings
            Get
                Return Global.MailHenshin2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
