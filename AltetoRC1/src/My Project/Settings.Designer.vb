Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoGVUsername() As String
            Get
                Return CType(Me("AltetoGVUsername"),String)
            End Get
            Set
                Me("AltetoGVUsername") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoGVPassword() As String
            'The password is stored protected for the current user; one stored before that is read as it is.
            Get
                Dim storedPassword As String = CType(Me("AltetoGVPassword"),String)
                Try
                    Return Global.System.Text.Encoding.UTF8.GetString(Global.System.Security.Cryptography.ProtectedData.Unprotect(Global.System.Convert.FromBase64String(storedPassword), Nothing, Global.System.Security.Cryptography.DataProtectionScope.CurrentUser))
                Catch
                    Return storedPassword
                End Try
            End Get
            Set
                Me("AltetoGVPassword") = Global.System.Convert.ToBase64String(Global.System.Security.Cryptography.ProtectedData.Protect(Global.System.Text.Encoding.UTF8.GetBytes(value), Nothing, Global.System.Security.Cryptography.DataProtectionScope.CurrentUser))
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoGoogleVoiceNumber() As String
            Get
                Return CType(Me("AltetoGoogleVoiceNumber"),String)
            End Get
            Set
                Me("AltetoGoogleVoiceNumber") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoPreferredCallBackNumber() As String
            Get
                Return CType(Me("AltetoPreferredCallBackNumber"),String)
            End Get
            Set
                Me("AltetoPreferredCallBackNumber") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoRetrievalDateLimit() As String
            Get
                Return CType(Me("AltetoRetrievalDateLimit"),String)
            End Get
            Set
                Me("AltetoRetrievalDateLimit") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoRegistrationKey() As String
            Get
                Return CType(Me("AltetoRegistrationKey"),String)
            End Get
            Set
                Me("AltetoRegistrationKey") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoEULAAcceptedDate() As String
            Get
                Return CType(Me("AltetoEULAAcceptedDate"),String)
            End Get
            Set
                Me("AltetoEULAAcceptedDate") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AltetoQueueDirectory() As String
            Get
                Return CType(Me("AltetoQueueDirectory"),String)
            End Get
            Set
                Me("AltetoQueueDirectory") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AltetoTrialStarted() As Boolean
            Get
                Return CType(Me("AltetoTrialStarted"),Boolean)
            End Get
            Set
                Me("AltetoTrialStarted") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AltetoEULAAccepted() As Boolean
            Get
                Return CType(Me("AltetoEULAAccepted"),Boolean)
            End Get
            Set
                Me("AltetoEULAAccepted") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.AltetoRC1.My.MySettings
            Get
                Return Global.AltetoRC1.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
