Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Gives My.Settings: the one shared MySettings instance, saved at shutdown by
    ''' MySettings.AutoSaveSettings.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.Model_430.My.MySettings
            Get
                Return Global.Model_430.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
