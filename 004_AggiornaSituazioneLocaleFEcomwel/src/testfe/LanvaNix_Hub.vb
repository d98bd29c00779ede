' Declares a SOAP client class, LanvaNix_Hub, that inherits SoapHttpClientProtocol, so the
' endpoint URL, timeout, credentials and the HTTP request plumbing come from that base class. Its
' body holds only public completion events, one per operation name, each typed by its own
' CompletedEventHandler delegate. Callers subscribe with AddHandler or a WithEvents field. Only
' LanvaNix_Hub itself can raise these events, because Visual Basic does not let derived classes
' call RaiseEvent on them. Option Strict Off allows implicit narrowing conversions and late
' binding here.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Every event uses a distinct delegate type, so a handler must match that operation's
        ''' signature and cannot be shared across events unless the delegate signatures happen to
        ''' agree. If RaiseEvent runs on an event with no subscribers, nothing happens and no
        ''' Nothing check is needed.
        ''' </summary>
        Public Event GetTransazioniSdiFatturaPACompleted As GetTransazioniSdiFatturaPACompletedEventHandler
        
        Public Event GetEsitiSdiFatturaPACompleted As GetEsitiSdiFatturaPACompletedEventHandler
        
        Public Event GetLogFatturaPACompleted As GetLogFatturaPACompletedEventHandler
        
        Public Event GetFileFatturaPAbyIdSdiCompleted As GetFileFatturaPAbyIdSdiCompletedEventHandler
        
        Public Event GetFileFatturaPACompleted As GetFileFatturaPACompletedEventHandler
        
        Public Event GetFileEsitoFatturaPACompleted As GetFileEsitoFatturaPACompletedEventHandler
        
        ''' <summary>
        ''' This event and SetStatoProcessoConservazioneCompleted are separate. A handler attached
        ''' to one is not notified when the other operation finishes.
        ''' </summary>
        Public Event GetStatoProcessoConservazioneCompleted As GetStatoProcessoConservazioneCompletedEventHandler
        
        ''' <summary>
        ''' The English-named events from here to GetElectronicInvoicesLegalStoragePdDCompleted are
        ''' declared apart from the Italian-named ones above. Subscribing to one group does not
        ''' cover the matching names in the other.
        ''' </summary>
        Public Event GetElectronicInvoicesCompleted As GetElectronicInvoicesCompletedEventHandler
        
        Public Event GetElectronicInvoiceOutcomesCompleted As GetElectronicInvoiceOutcomesCompletedEventHandler
        
        Public Event GetElectronicInvoiceEmailsCompleted As GetElectronicInvoiceEmailsCompletedEventHandler
        
        Public Event GetElectronicInvoiceLogsCompleted As GetElectronicInvoiceLogsCompletedEventHandler
        
        ''' <summary>
        ''' This event pairs by name with SetElectronicInvoicesLegalStorageStatusCompleted further
        ''' down. Each completion must be handled on its own event.
        ''' </summary>
        Public Event GetElectronicInvoicesLegalStorageStatusCompleted As GetElectronicInvoicesLegalStorageStatusCompletedEventHandler
        
        Public Event GetFileElectronicInvoiceCompleted As GetFileElectronicInvoiceCompletedEventHandler
        
        Public Event GetFileElectronicInvoiceOutcomeCompleted As GetFileElectronicInvoiceOutcomeCompletedEventHandler
        
        Public Event GetElectronicInvoiceToPdfCompleted As GetElectronicInvoiceToPdfCompletedEventHandler
        
        Public Event GetElectronicInvoicesLegalStorageRdVCompleted As GetElectronicInvoicesLegalStorageRdVCompletedEventHandler
        
        Public Event GetElectronicInvoicesLegalStoragePdDCompleted As GetElectronicInvoicesLegalStoragePdDCompletedEventHandler
        
        ''' <summary>
        ''' The Set-prefixed events start here. Subscribers learn that a write operation has
        ''' finished only through the event whose name matches the call.
        ''' </summary>
        Public Event SetPacchettoDiVersamentoFatturaPACompleted As SetPacchettoDiVersamentoFatturaPACompletedEventHandler
        
        Public Event SetLegalStoragePdVCompleted As SetLegalStoragePdVCompletedEventHandler
        
        Public Event SetStatoProcessoConservazioneCompleted As SetStatoProcessoConservazioneCompletedEventHandler
        
        Public Event SetElectronicInvoicesLegalStorageStatusCompleted As SetElectronicInvoicesLegalStorageStatusCompletedEventHandler
        
        Public Event SetFirmatarioCompleted As SetFirmatarioCompletedEventHandler
        
        ''' <summary>
        ''' The Get, Put and Delete events for SoggettiFirmatario are three independent events. To
        ''' follow a full add, read and remove cycle, a caller must attach handlers to all three.
        ''' </summary>
        Public Event GetSoggettiFirmatarioFatturaPACompleted As GetSoggettiFirmatarioFatturaPACompletedEventHandler
        
        Public Event PutSoggettiFirmatarioFatturaPACompleted As PutSoggettiFirmatarioFatturaPACompletedEventHandler
        
        Public Event DeleteSoggettoFirmatarioFatturaPACompleted As DeleteSoggettoFirmatarioFatturaPACompletedEventHandler
        
        ''' <summary>
        ''' GetProcessoPdVAttivoCompleted and SetProcessoPdVAttivoCompleted form another Get/Set
        ''' pair with separate subscribers.
        ''' </summary>
        Public Event GetProcessoPdVAttivoCompleted As GetProcessoPdVAttivoCompletedEventHandler
        
        Public Event SetProcessoPdVAttivoCompleted As SetProcessoPdVAttivoCompletedEventHandler
        
        Public Event GetParametriServizioSdCCompleted As GetParametriServizioSdCCompletedEventHandler
        
        Public Event GetTipologieFatturaPACompleted As GetTipologieFatturaPACompletedEventHandler
        
        Public Event GetCodiciUfficioAccreditatiCompleted As GetCodiciUfficioAccreditatiCompletedEventHandler
        
        Public Event GetFolderS3StorageReplicaCompleted As GetFolderS3StorageReplicaCompletedEventHandler
        
        Public Event GetRecipientCodeChecklistsCompleted As GetRecipientCodeChecklistsCompletedEventHandler
        
        Public Event GetElectronicInvoicesWithoutCoworkerCompleted As GetElectronicInvoicesWithoutCoworkerCompletedEventHandler
        
        Public Event SetCoworkerIdForInvoiceCompleted As SetCoworkerIdForInvoiceCompletedEventHandler
        
        Public Event GetAuthorizationAccountingNotesCompleted As GetAuthorizationAccountingNotesCompletedEventHandler
        
        ''' <summary>
        ''' The Get and Set events for ConfigurationAccountingNotes are distinct. Each needs its own
        ''' handler.
        ''' </summary>
        Public Event GetConfigurationAccountingNotesCompleted As GetConfigurationAccountingNotesCompletedEventHandler
        
        Public Event SetConfigurationAccountingNotesCompleted As SetConfigurationAccountingNotesCompletedEventHandler
        
        Public Event SetActiveInvoiceAccountingNotesCompleted As SetActiveInvoiceAccountingNotesCompletedEventHandler
        
        ''' <summary>
        ''' The five attachment events, from SetAttachmentCompleted through
        ''' DeleteFileAttachmentCompleted, each report a different operation.
        ''' </summary>
        Public Event SetAttachmentCompleted As SetAttachmentCompletedEventHandler
        
        Public Event UpdateAttachmentDescriptionCompleted As UpdateAttachmentDescriptionCompletedEventHandler
        
        Public Event GetListAttachmentsCompleted As GetListAttachmentsCompletedEventHandler
        
        Public Event GetFileAttachmentCompleted As GetFileAttachmentCompletedEventHandler
        
        Public Event DeleteFileAttachmentCompleted As DeleteFileAttachmentCompletedEventHandler
        
        Public Event ContattoHubCompleted As ContattoHubCompletedEventHandler
        
        Public Event CheckClienteFatturaPACompleted As CheckClienteFatturaPACompletedEventHandler
        
        Public Event GetVersionHubCompleted As GetVersionHubCompletedEventHandler
        
        ''' <summary>
        ''' GetUrlLoginUserCompleted is the last event declared. When adding an operation, declare
        ''' its event with a matching CompletedEventHandler delegate type in the same pattern.
        ''' </summary>
        Public Event GetUrlLoginUserCompleted As GetUrlLoginUserCompletedEventHandler
    End Class
    
End Namespace
