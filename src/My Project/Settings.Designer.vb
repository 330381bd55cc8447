Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = Synchronized(New MySettings())

        ' 求人情報検索・一覧の画面のアドレス
        <Configuration.ApplicationScopedSetting(), Configuration.DefaultSettingValue("http://127.0.0.1:8765/kensaku/GECA110010.do")>
        Public ReadOnly Property strListUrl As String
            Get
                Return Me("strListUrl")
            End Get
        End Property
    End Class

    <HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
