' Declares a SOAP client for the hub web service. It inherits the framework's
' SoapHttpClientProtocol, which does the HTTP transport and XML serialization, and adds a
' completion callback field and a completion event for each asynchronous operation. The
' constructor reads the endpoint address from application settings. Url and UseDefaultCredentials
' are shadowed so that the two work together through one private flag. That flag records whether
' the credential setting was chosen, so an automatic default applied for a local file-system
' endpoint is withdrawn when the endpoint moves elsewhere, while an explicit choice survives later
' Url changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LanvaNix_HubSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceStateCountersCommonData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Send)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StandardListResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' SOAP client for the hub, bound to the LanvaNix_HubSoap binding in the tempuri.org
        ''' namespace. The XmlInclude attributes let the serializer accept the listed types,
        ''' including Object arrays, where a more general type is declared. Each field below holds
        ''' the completion callback for one asynchronous web method.
        ''' </summary>
        Private SetTemplateEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateViewerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomerTemplateViewerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetTemplateViewerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuthorizationVatGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceCountersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceCounterAnomaliesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceStateCountersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStateActiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesDataProcessingActiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStatesDataProcessingActiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRapportoVersamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPacchettoDistribuzioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInfoCodiceIPAFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInfoUfficiDestinatariFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransazioniSdiFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEsitiSdiFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLogFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileFatturaPAbyIdSdiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileEsitoFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatoProcessoConservazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceOutcomesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceEmailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceLogsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesLegalStorageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileElectronicInvoiceOutcomeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceToPdfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesLegalStorageRdVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesLegalStoragePdDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetPacchettoDiVersamentoFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetLegalStoragePdVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStatoProcessoConservazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetElectronicInvoicesLegalStorageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetFirmatarioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSoggettiFirmatarioFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PutSoggettiFirmatarioFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteSoggettoFirmatarioFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProcessoPdVAttivoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetProcessoPdVAttivoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParametriServizioSdCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTipologieFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCodiciUfficioAccreditatiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderS3StorageReplicaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRecipientCodeChecklistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesWithoutCoworkerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetCoworkerIdForInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuthorizationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigurationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetConfigurationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetActiveInvoiceAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAttachmentDescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListAttachmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFileAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContattoHubOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckClienteFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionHubOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUrlLoginUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesActiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesPassiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStateDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadDraftElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDraftElectronicInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDraftElectronicInvoiceByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNomeFileZipFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportaFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportaParamFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIdUnivocoFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InvioSdiFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InvioSdiParamFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EsitoInvioSdiFatturaPAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileElectronicInvoiceEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListElectronicInvoicesEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuthorizationSendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as chosen, either by a caller through the
        ''' shadowed UseDefaultCredentials setter or by the constructor for a non-local endpoint;
        ''' while it is False, the Url setter may clear default credentials on its own. Like every
        ''' Boolean field it starts False, and that is the state the constructor's Url assignment
        ''' sees.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Order matters here: Url is assigned first so that the credential decision below is made
        ''' against the configured endpoint, and the flag is settled last because the property
        ''' setter used on the local branch changes it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, not the base property, while
            ' useDefaultCredentialsSetExplicitly is still False. The endpoint can be changed in
            ' the settings entry or by assigning Url after construction.
            Me.Url = My.MySettings.Default.AggiornaSituazioneLocaleFE_com_welretec_testfe_LanvaNix_Hub
            ' IsLocalFileSystemWebService is inherited from the base protocol class and decides
            ' whether the address is a local file-system location; only in that case are default
            ' credentials switched on automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Uses the shadowed setter, which marks the setting as explicit.
                Me.UseDefaultCredentials = true
                ' Resets the flag after the line above so the automatic choice stays revocable.
                ' Swapping the two lines would leave the flag True, and default credentials would
                ' then stick when Url later points to a remote address.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set True even though nothing was chosen, so
                ' later Url assignments never touch UseDefaultCredentials; it keeps the base class
                ' value unless a caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the extra logic runs only when the object is used
        ''' through a variable of this class type. Code holding it as SoapHttpClientProtocol reaches
        ''' the base Url directly and skips the credential adjustment.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions are needed: the current address is local, the credential
                ' setting is still the automatic one, and the new address is not local. Example:
                ' constructed with a local address (UseDefaultCredentials True, flag False), then
                ' Url set to a remote address, so the test passes and default credentials are
                ' turned off. Had a caller set UseDefaultCredentials in between, the flag would be
                ' True and the setting would remain.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through the
                    ' shadowed setter would mark this automatic change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the check because the test compares the old value in
                ' MyBase.Url with the incoming one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so assignments made through a base-typed reference do not set the flag,
        ''' and the Url setter may still clear a value set that way.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as explicit, so from then on Url changes
                ' leave the credential setting alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One completion event is declared per operation, named after the same operation as the
        ''' matching callback field above, and each is typed by its own handler delegate.
        ''' </summary>
        Public Event SetTemplateEmailCompleted As SetTemplateEmailCompletedEventHandler
        
        Public Event GetTemplateViewerCompleted As GetTemplateViewerCompletedEventHandler
        
        Public Event GetCustomerTemplateViewerCompleted As GetCustomerTemplateViewerCompletedEventHandler
        
        Public Event SetTemplateViewerCompleted As SetTemplateViewerCompletedEventHandler
        
        Public Event GetAuthorizationVatGroupCompleted As GetAuthorizationVatGroupCompletedEventHandler
        
        Public Event GetElectronicInvoiceCountersCompleted As GetElectronicInvoiceCountersCompletedEventHandler
        
        Public Event GetElectronicInvoiceCounterAnomaliesCompleted As GetElectronicInvoiceCounterAnomaliesCompletedEventHandler
        
        Public Event GetElectronicInvoiceStateCountersCompleted As GetElectronicInvoiceStateCountersCompletedEventHandler
        
        Public Event SetStateActiveElectronicInvoiceCompleted As SetStateActiveElectronicInvoiceCompletedEventHandler
        
        Public Event GetStatesDataProcessingActiveElectronicInvoiceCompleted As GetStatesDataProcessingActiveElectronicInvoiceCompletedEventHandler
        
        Public Event SetStatesDataProcessingActiveElectronicInvoiceCompleted As SetStatesDataProcessingActiveElectronicInvoiceCompletedEventHandler
        
        Public Event GetRapportoVersamentoCompleted As GetRapportoVersamentoCompletedEventHandler
        
        Public Event GetPacchettoDistribuzioneCompleted As GetPacchettoDistribuzioneCompletedEventHandler
        
        Public Event GetInfoCodiceIPAFatturaPACompleted As GetInfoCodiceIPAFatturaPACompletedEventHandler
        
        Public Event GetInfoUfficiDestinatariFatturaPACompleted As GetInfoUfficiDestinatariFatturaPACompletedEventHandler
        
    End Class
    
End Namespace
