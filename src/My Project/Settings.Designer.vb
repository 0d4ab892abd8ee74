Namespace My

    'The user-scoped settings the program keeps between runs: the last address that connected.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Mono writes a setting that still holds its default as an empty value; setting each value
        'before the save has it written as it is.
        Private Sub WriteDefaultsToo(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property IPaddress() As String
            Get
                Return CType(Me("IPaddress"), String)
            End Get
            Set(ByVal value As String)
                Me("IPaddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("502")> _
        Public Property IPport() As Integer
            Get
                Return CType(Me("IPport"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IPport") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DynaviewModbusTCPclient.My.MySettings
            Get
                Return Global.DynaviewModbusTCPclient.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
