Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        'The stand-in's address, as 003 has it; read by LoadConnString_To_Controls.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("server=127.0.0.1,14330;database=;uid=sa;pwd=StandIn.2026;")> _
        Public Property ConnString() As String
            Get
                Return CType(Me("ConnString"), String)
            End Get
            Set(value As String)
                Me("ConnString") = value
            End Set
        End Property

        'Empty until a connection test passes: the start form fills its boxes from these settings only once one did.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SER_NAZIV() As String
            Get
                Return CType(Me("SER_NAZIV"), String)
            End Get
            Set(value As String)
                Me("SER_NAZIV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SER_USER_NAME() As String
            Get
                Return CType(Me("SER_USER_NAME"), String)
            End Get
            Set(value As String)
                Me("SER_USER_NAME") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SER_PASS() As String
            Get
                Return CType(Me("SER_PASS"), String)
            End Get
            Set(value As String)
                Me("SER_PASS") = value
            End Set
        End Property

        'Source database, kept after a pick from the list.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DB_1() As String
            Get
                Return CType(Me("DB_1"), String)
            End Get
            Set(value As String)
                Me("DB_1") = value
            End Set
        End Property

        'Destination database, kept after a pick from the list.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DB_2() As String
            Get
                Return CType(Me("DB_2"), String)
            End Get
            Set(value As String)
                Me("DB_2") = value
            End Set
        End Property

        'Script folder handed to 003's form; empty: 003 takes the SQL_DATA beside the program.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PATH_DB() As String
            Get
                Return CType(Me("PATH_DB"), String)
            End Get
            Set(value As String)
                Me("PATH_DB") = value
            End Set
        End Property

    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MERLIN.My.MySettings
            Get
                Return Global.MERLIN.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
