Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AssessorName() As String
            Get
                Return CType(Me("AssessorName"), String)
            End Get
            Set(ByVal value As String)
                Me("AssessorName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property TradingName() As String
            Get
                Return CType(Me("TradingName"), String)
            End Get
            Set(ByVal value As String)
                Me("TradingName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property TradingAddress() As String
            Get
                Return CType(Me("TradingAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("TradingAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AccreditingBody() As String
            Get
                Return CType(Me("AccreditingBody"), String)
            End Get
            Set(ByVal value As String)
                Me("AccreditingBody") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AssessorNumber() As String
            Get
                Return CType(Me("AssessorNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("AssessorNumber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Insurance() As Boolean
            Get
                Return CType(Me("Insurance"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Insurance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property InsurerName() As String
            Get
                Return CType(Me("InsurerName"), String)
            End Get
            Set(ByVal value As String)
                Me("InsurerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property InsurerNo() As String
            Get
                Return CType(Me("InsurerNo"), String)
            End Get
            Set(ByVal value As String)
                Me("InsurerNo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0001-01-01")> _
        Public Property InsuranceStart() As Date
            Get
                Return CType(Me("InsuranceStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("InsuranceStart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0001-01-01")> _
        Public Property InsuranceEnd() As Date
            Get
                Return CType(Me("InsuranceEnd"), Date)
            End Get
            Set(ByVal value As Date)
                Me("InsuranceEnd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property InsurancePI() As Decimal
            Get
                Return CType(Me("InsurancePI"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("InsurancePI") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SelectedRegistryCode() As String
            Get
                Return CType(Me("SelectedRegistryCode"), String)
            End Get
            Set(ByVal value As String)
                Me("SelectedRegistryCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SelectedCountry() As String
            Get
                Return CType(Me("SelectedCountry"), String)
            End Get
            Set(ByVal value As String)
                Me("SelectedCountry") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ActivationCodeEnabled() As Boolean
            Get
                Return CType(Me("ActivationCodeEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ActivationCodeEnabled") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property storedCIPstr() As String
            Get
                Return CType(Me("storedCIPstr"), String)
            End Get
            Set(ByVal value As String)
                Me("storedCIPstr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SettingsUpgradedToVersion() As String
            Get
                Return CType(Me("SettingsUpgradedToVersion"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingsUpgradedToVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property NoConnReaFilePath() As String
            Get
                Return CType(Me("NoConnReaFilePath"), String)
            End Get
            Set(ByVal value As String)
                Me("NoConnReaFilePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ProxyChoice() As Integer
            Get
                Return CType(Me("ProxyChoice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProxyChoice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ProxyBypass() As Boolean
            Get
                Return CType(Me("ProxyBypass"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ProxyBypass") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ProxyAddress() As String
            Get
                Return CType(Me("ProxyAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("ProxyAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property ProxyPort() As Integer
            Get
                Return CType(Me("ProxyPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProxyPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ProxyUsername() As String
            Get
                Return CType(Me("ProxyUsername"), String)
            End Get
            Set(ByVal value As String)
                Me("ProxyUsername") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ProxyPassword() As String
            Get
                Return CType(Me("ProxyPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("ProxyPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MRUList() As String
            Get
                Return CType(Me("MRUList"), String)
            End Get
            Set(ByVal value As String)
                Me("MRUList") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<Settings><NoConnectionBrowserSettings><NoConnectionBrowserSetting CountryCode=""EAW""><SetupURL>http://localhost/setup?id={0}&amp;tool={1}</SetupURL></NoConnectionBrowserSetting><NoConnectionBrowserSetting CountryCode=""NIR""><SetupURL>http://localhost/setup?id={0}&amp;tool={1}</SetupURL></NoConnectionBrowserSetting></NoConnectionBrowserSettings></Settings>")> _
        Public ReadOnly Property LiveSettingsXML() As String
            Get
                Return CType(Me("LiveSettingsXML"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/schemas/orc/en")> _
        Public ReadOnly Property ENNS() As String
            Get
                Return CType(Me("ENNS"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/schemas/orc/en ORC-EN.xsd")> _
        Public ReadOnly Property ENSchemaLocation() As String
            Get
                Return CType(Me("ENSchemaLocation"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/schemas/orc/ni")> _
        Public ReadOnly Property NINS() As String
            Get
                Return CType(Me("NINS"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/schemas/orc/ni ORC-NI.xsd")> _
        Public ReadOnly Property NISchemaLocation() As String
            Get
                Return CType(Me("NISchemaLocation"), String)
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
        Friend ReadOnly Property Settings() As Global.ORCalc.My.MySettings
            Get
                Return Global.ORCalc.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
