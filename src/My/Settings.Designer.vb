Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LOGIN_SAVE_ID() As String
            Get
                Return CType(Me("LOGIN_SAVE_ID"),String)
            End Get
            Set
                Me("LOGIN_SAVE_ID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LOGIN_SAVE_PWD() As String
            Get
                Return CType(Me("LOGIN_SAVE_PWD"),String)
            End Get
            Set
                Me("LOGIN_SAVE_PWD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CONFIG_MAIN_MAX_TF() As Boolean
            Get
                Return CType(Me("CONFIG_MAIN_MAX_TF"),Boolean)
            End Get
            Set
                Me("CONFIG_MAIN_MAX_TF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CONFIG_MAIN_X_WIDTH() As String
            Get
                Return CType(Me("CONFIG_MAIN_X_WIDTH"),String)
            End Get
            Set
                Me("CONFIG_MAIN_X_WIDTH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CONFIG_MAIN_Y_HEIGHT() As String
            Get
                Return CType(Me("CONFIG_MAIN_Y_HEIGHT"),String)
            End Get
            Set
                Me("CONFIG_MAIN_Y_HEIGHT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CONFIG_SCANNER_INDEX() As Integer
            Get
                Return CType(Me("CONFIG_SCANNER_INDEX"),Integer)
            End Get
            Set
                Me("CONFIG_SCANNER_INDEX") = value
            End Set
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>  _
        Public ReadOnly Property DB_SERVER() As String
            Get
                Return CType(Me("DB_SERVER"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Scan")>  _
        Public ReadOnly Property OMR_SCAN_FOLDER() As String
            Get
                Return CType(Me("OMR_SCAN_FOLDER"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.OMR_PRO.My.MySettings
            Get
                Return Global.OMR_PRO.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
