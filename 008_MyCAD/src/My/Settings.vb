' 003_My builds the suite's My.Settings (Global.My.MySettings); inside MyCAD the name My.Settings
' is looked up in MyCAD.My, so it is handed on from here.
Namespace My
    <HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
