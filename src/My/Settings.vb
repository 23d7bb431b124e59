Namespace My
    ''' <summary>
    ''' The user's settings: NumberOfRuns counts the program's runs and is saved on exit.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' One synchronized instance is created on first use and shared by the whole process, so
        ''' access from several threads is serialized.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NumberOfRuns() As Integer
            Get
                ' The indexer returns Object, so the value is converted to Integer. With no saved
                ' value, the default "0" applies and the first run reads 0.
                Return CType(Me("NumberOfRuns"), Integer)
            End Get
            Set(ByVal value As Integer)
                ' This changes only the value in memory. It is written out when Save runs, which
                ' MyApplication does on shutdown.
                Me("NumberOfRuns") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                ' My.Settings and MySettings.Default return the same shared object.
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
