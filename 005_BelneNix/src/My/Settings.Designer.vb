Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""C:\Documents and Settings\Admin\Documenti\A" & _
            "rchivi ProgettoBase\Archivio.mdb""")> _
        Public ReadOnly Property ArchivioConnectionString() As String
            Get
                Return CType(Me("ArchivioConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://testfe.welretec.com/lanvanix_hub.asmx")> _
        Public ReadOnly Property Sollerix_com_welretec_LanvaNix_Hub() As String
            Get
                Return CType(Me("Sollerix_com_welretec_LanvaNix_Hub"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://testfppa.welretec.com/CustomerTest/FatturaPassivaPA.svc")> _
        Public ReadOnly Property Sollerix_com_welretec_testfppa_FatturaPassivaPA() As String
            Get
                Return CType(Me("Sollerix_com_welretec_testfppa_FatturaPassivaPA"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")> _
        Public ReadOnly Property IPServerCloud() As String
            Get
                Return CType(Me("IPServerCloud"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://hubfe.welretec.com/lanvanix_hub.asmx")> _
        Public ReadOnly Property UrlHubFE() As String
            Get
                Return CType(Me("UrlHubFE"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://testfe.welretec.com/lanvanix_hub.asmx")> _
        Public ReadOnly Property UrlHubFETest() As String
            Get
                Return CType(Me("UrlHubFETest"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://fppa.welretec.com/FatturaPassivaPA.svc?wsdl")> _
        Public ReadOnly Property UrlFatturaPassivaPA() As String
            Get
                Return CType(Me("UrlFatturaPassivaPA"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://testfppa.welretec.com/CustomerTest/FatturaPassivaPA.svc?wsdl")> _
        Public ReadOnly Property UrlFatturaPassivaPATest() As String
            Get
                Return CType(Me("UrlFatturaPassivaPATest"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://fatturab2b.it/xmltopdf/")> _
        Public ReadOnly Property UrlXmlToPdf() As String
            Get
                Return CType(Me("UrlXmlToPdf"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("https://api.fatturab2b.net/v1/emails")> _
        Public ReadOnly Property UrlEmailFE() As String
            Get
                Return CType(Me("UrlEmailFE"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://data.fatturab2b.it")> _
        Public ReadOnly Property URLDatiAziendaliWebService() As String
            Get
                Return CType(Me("URLDatiAziendaliWebService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("https://api.notifiche.example/v1/notifiche")> _
        Public ReadOnly Property URLNotifichePush() As String
            Get
                Return CType(Me("URLNotifichePush"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Server=203.0.113.10;Database=DBGestioneInterventi;Uid=YOUR_USER_ID;Pwd=YOUR_PASSWORD;")> _
        Public ReadOnly Property StringaConnessioneDBGestioneInterventi() As String
            Get
                Return CType(Me("StringaConnessioneDBGestioneInterventi"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")> _
        Public ReadOnly Property IPServerGestioneInterventi() As String
            Get
                Return CType(Me("IPServerGestioneInterventi"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("https://repair.portal.example/riparazione/")> _
        Public ReadOnly Property URLStatoRiparazione() As String
            Get
                Return CType(Me("URLStatoRiparazione"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Server=127.0.0.1;Database=DBUtenti;Uid=belnenix;Pwd=belnenix;")> _
        Public ReadOnly Property StringaConnessioneDBUtenti() As String
            Get
                Return CType(Me("StringaConnessioneDBUtenti"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property PartitaIvaAccount() As String
            Get
                Return CType(Me("PartitaIvaAccount"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.BelneNix.My.MySettings
            Get
                Return Global.BelneNix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
