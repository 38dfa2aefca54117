Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user's stored settings (Settings.settings).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Under Mono, Save writes a setting that still holds its default as empty, so every value
        ' is assigned to itself first and is saved as it reads.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BirthDate() As String
            Get
                Return CType(Me("BirthDate"), String)
            End Get
            Set(ByVal value As String)
                Me("BirthDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~")>
        Public Property Group1() As String
            Get
                Return CType(Me("Group1"), String)
            End Get
            Set(ByVal value As String)
                Me("Group1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Michelle Obama|17/1/1964|10:00|0|0|95W11|95W11|~")>
        Public Property Group2() As String
            Get
                Return CType(Me("Group2"), String)
            End Get
            Set(ByVal value As String)
                Me("Group2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set(ByVal value As String)
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("11111000000")>
        Public Property SettingsArr() As String
            Get
                Return CType(Me("SettingsArr"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingsArr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SpareC() As String
            Get
                Return CType(Me("SpareC"), String)
            End Get
            Set(ByVal value As String)
                Me("SpareC") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.TaldeRa.My.MySettings
            Get
                Return Global.TaldeRa.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
