'------------------------------------------------------------------------------
' Settings of the program. RegistrationServer and PaymentServer are where the code sends its
' requests to the vendor's registration (licence) server and to the payment gateway; here they
' point at the stand-ins on this machine (stubs/RegistrationServerStandIn.vb,
' stubs/PaymentServerStandIn.vb); the internet checks ask RegistrationServer too. MailServer is the mail server the presentations' Send Email
' button uses; it points at stubs/MailServerStandIn.vb.
' PortalUrl is the insurer's agent portal (NOPU's policy update) and DownloadUrl the download
' server of FrmDownload; both point at stubs/PortalStandIn.vb. DeleteAllPassword is the password
' that Delete All Data (ReFreshMain) asks for before it deletes an agency's policies.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:47801")> _
        Public ReadOnly Property RegistrationServer() As String
            Get
                Return CType(Me("RegistrationServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:47802")> _
        Public ReadOnly Property PaymentServer() As String
            Get
                Return CType(Me("PaymentServer"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("smtp://127.0.0.1:2525")> _
        Public ReadOnly Property MailServer() As String
            Get
                Return CType(Me("MailServer"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:47803")> _
        Public ReadOnly Property PortalUrl() As String
            Get
                Return CType(Me("PortalUrl"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:47803/PAP")> _
        Public ReadOnly Property DownloadUrl() As String
            Get
                Return CType(Me("DownloadUrl"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("perfect")> _
        Public ReadOnly Property DeleteAllPassword() As String
            Get
                Return CType(Me("DeleteAllPassword"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Perfect_Agent_Plus.My.MySettings
            Get
                Return Global.Perfect_Agent_Plus.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
