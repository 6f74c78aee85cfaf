Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The settings that Form1 loads and the settings dialog edits.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property OnlineSzamlaSettings() As Global.eVAT.AppSettings
            Get
                Return CType(Me("OnlineSzamlaSettings"), Global.eVAT.AppSettings)
            End Get
            Set
                Me("OnlineSzamlaSettings") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.teszt_vb.My.MySettings
            Get
                Return Global.teszt_vb.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
