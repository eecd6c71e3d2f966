Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Under Mono, Save writes a setting that was never assigned as an empty value, which reads
        ' back blank on the next start. Assigning each value to itself makes Save write it.
        Public Overrides Sub Save()
            For Each Value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Player")> _
        Public Property PlayerName() As String
            Get
                Return CType(Me("PlayerName"), String)
            End Get
            Set(ByVal value As String)
                Me("PlayerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("West")> _
        Public Property WestName() As String
            Get
                Return CType(Me("WestName"), String)
            End Get
            Set(ByVal value As String)
                Me("WestName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("North")> _
        Public Property PartnerName() As String
            Get
                Return CType(Me("PartnerName"), String)
            End Get
            Set(ByVal value As String)
                Me("PartnerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("East")> _
        Public Property EastName() As String
            Get
                Return CType(Me("EastName"), String)
            End Get
            Set(ByVal value As String)
                Me("EastName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("250")> _
        Public Property Speed() As Integer
            Get
                Return CType(Me("Speed"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Speed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property NoSound() As Boolean
            Get
                Return CType(Me("NoSound"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoSound") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Registered() As Boolean
            Get
                Return CType(Me("Registered"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Registered") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NumGameWonYou() As Integer
            Get
                Return CType(Me("NumGameWonYou"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NumGameWonYou") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NumGamesWonThem() As Integer
            Get
                Return CType(Me("NumGamesWonThem"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NumGamesWonThem") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.MinnesotaWhist.My.MySettings
            Get
                Return Global.MinnesotaWhist.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
