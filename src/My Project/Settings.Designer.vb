Option Strict On
Option Explicit On

Namespace My

    'The program's settings (My.Settings). Values come from allaNia.exe.config, with the defaults below:
    'the service URL, the master (company/user) catalog and the master login that gives m_MasCode.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8085/DBService.asmx")>
        Public ReadOnly Property WebServiceTest_DBService_DBService() As String
            Get
                Return CType(Me("WebServiceTest_DBService_DBService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public ReadOnly Property UServer() As String
            Get
                Return CType(Me("UServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ALLANIAMAS")>
        Public ReadOnly Property UDatabase() As String
            Get
                Return CType(Me("UDatabase"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("allania")>
        Public ReadOnly Property UUser() As String
            Get
                Return CType(Me("UUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("allania")>
        Public ReadOnly Property UPwd() As String
            Get
                Return CType(Me("UPwd"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("MASTER")>
        Public ReadOnly Property MasUser() As String
            Get
                Return CType(Me("MasUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("master")>
        Public ReadOnly Property MasPwd() As String
            Get
                Return CType(Me("MasPwd"), String)
            End Get
        End Property

        'The hosts of the translation and transliteration services Module1.ToArabic calls
        '(here the stand-in in stubs/Translate, answered by the web-service stand-in's listener).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8085")>
        Public ReadOnly Property TranslateHost() As String
            Get
                Return CType(Me("TranslateHost"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8085")>
        Public ReadOnly Property TransliterateHost() As String
            Get
                Return CType(Me("TransliterateHost"), String)
            End Get
        End Property

        'The host of the tax authority's e-invoice service EINVUpload posts the invoices to
        '(here the stand-in in stubs/EInvoice, answered by the web-service stand-in's listener).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8085")>
        Public ReadOnly Property EInvoiceHost() As String
            Get
                Return CType(Me("EInvoiceHost"), String)
            End Get
        End Property

        'The mail server Mail_Frm sends through (m_MailHost; here the stand-in in stubs/Mail, started
        'with the web-service stand-in).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public ReadOnly Property MailHost() As String
            Get
                Return CType(Me("MailHost"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
