Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("u2=D6")>  _
        Public Property PasswordEnabled() As String
            Get
                Return CType(Me("PasswordEnabled"),String)
            End Get
            Set
                Me("PasswordEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property StoredName() As String
            Get
                Return CType(Me("StoredName"),String)
            End Get
            Set
                Me("StoredName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Pass() As String
            Get
                Return CType(Me("Pass"),String)
            End Get
            Set
                Me("Pass") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property Entries() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Entries"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Entries") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.iDiary.My.MySettings
            Get
                Return Global.iDiary.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
