Namespace My

    ' The program's user settings (My Project/Settings.settings), persisted per user.
    Partial Friend NotInheritable Class Settings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FullVersion() As String
            Get
                Return CType(Me("FullVersion"), String)
            End Get
            Set(value As String)
                Me("FullVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("29")> _
        Public Property LearnedCacheDays() As Integer
            Get
                Return CType(Me("LearnedCacheDays"), Integer)
            End Get
            Set(value As Integer)
                Me("LearnedCacheDays") = value
            End Set
        End Property

    End Class

End Namespace
