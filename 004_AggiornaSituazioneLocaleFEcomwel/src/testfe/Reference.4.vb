' Defines plain data classes whose public read/write properties XmlSerializer maps to XML
' elements, qualified by the namespace in each XmlType attribute. Every property stores and
' returns its private backing field with no validation, so the only limits on a value are those of
' its .NET type. Nullable value properties marked IsNullable are written as an xsi:nil element
' when empty. Plain value properties are always written, falling back to zero, False or the
' minimum date. Four counter classes form a single inheritance chain, and the XmlInclude
' attributes on the upper three let a base-typed reference carry a derived instance.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    ''' <summary>
    ''' These attributes change how the type is handled, not what it holds. Serializable lets
    ''' runtime serializers copy the private fields. DebuggerStepThrough makes the debugger skip the
    ''' trivial accessors. XmlType puts the type in the given XML namespace. Incoming elements in
    ''' any other namespace are treated as unknown, so their properties keep their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoice
        
        ''' <summary>
        ''' Id is a String reference while IdSdi is a Long value. If the Id element is absent, Id
        ''' stays Nothing. If the IdSdi element is absent, IdSdi stays 0, so a reader cannot tell a
        ''' missing IdSdi from a zero that was sent.
        ''' </summary>
        Private idField As String
        
        Private idSdiField As Long
        
        ''' <summary>
        ''' This Nullable(Of Date) is paired with IsNullable on its property. Nothing is written as
        ''' an element carrying xsi:nil="true". On reading, a nil element and a missing element both
        ''' leave the field Nothing.
        ''' </summary>
        Private dataRicezioneSdiField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' IdCliente and IdServizio are Integer, while IdServizioCliente is Long. An XML value of
        ''' 3000000000 deserializes into IdServizioCliente, but the same text in IdCliente makes
        ''' deserialization fail, because it exceeds Integer's 2147483647.
        ''' </summary>
        Private idClienteField As Integer
        
        Private idServizioClienteField As Long
        
        Private idServizioField As Integer
        
        ''' <summary>
        ''' Unlike IdSdi, IdPacchetto can be absent. Nothing round-trips as a nil element, so
        ''' callers should test HasValue rather than treat 0 as a missing value.
        ''' </summary>
        Private idPacchettoField As System.Nullable(Of Long)
        
        Private idTransactionField As String
        
        ''' <summary>
        ''' Hashes, local paths, keys and file names are plain strings. Nothing here enforces
        ''' length, character set or path format, so any checks on them belong to the code that
        ''' produces or consumes them.
        ''' </summary>
        Private hashZipField As String
        
        Private percorsoLocaleField As String
        
        Private keyS3Field As String
        
        Private nomeFileOriginaleZipField As String
        
        Private nomeFileUIDZipField As String
        
        Private nomeFileOriginaleFatturaPAField As String
        
        Private nomeFileUIDFatturaPAField As String
        
        Private progressivoInvioField As String
        
        ''' <summary>
        ''' FormatoTrasmissione and the coded strings after it are free text. The class does not
        ''' restrict them to a fixed set of codes, so an unknown code deserializes without error.
        ''' </summary>
        Private formatoTrasmissioneField As String
        
        Private codiceTrasmittenteField As String
        
        Private codicePaeseTrasmittenteField As String
        
        Private contattiTrasmittenteField As String
        
        Private anagraficaTrasmittenteField As String
        
        Private codiceDestinatarioField As String
        
        Private anagraficaDestinatarioField As String
        
        Private partitaIvaDestinatarioField As String
        
        Private codiceFiscaleDestinatarioField As String
        
        Private partitaIvaPrestatoreField As String
        
        Private codiceFiscalePrestatoreField As String
        
        Private denominazionePrestatoreField As String
        
        Private numeroFatturaField As String
        
        ''' <summary>
        ''' DataFattura is kept as text, so it round-trips exactly as received, with no date
        ''' parsing. The Date property below is a Date value instead, and XmlSerializer reads it as
        ''' xs:dateTime, failing on malformed input.
        ''' </summary>
        Private dataFatturaField As String
        
        ''' <summary>
        ''' This is a non-nullable Date with no Specified companion, so it is always serialized. If
        ''' never assigned, it is written as 0001-01-01T00:00:00, and readers must treat that
        ''' minimum value as "not set".
        ''' </summary>
        Private dateField As Date
        
        Private idPdVField As String
        
        ''' <summary>
        ''' DatePdv, DataRdV, DataPdA and DataEsito are each Nullable with IsNullable, so each can
        ''' be unset independently. Code reading them must not assume that one being set implies
        ''' another is.
        ''' </summary>
        Private datePdvField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dataRdVField As System.Nullable(Of Date)
        
        Private dataPdAField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The property is typed as StatoArchiviazione, not String. The XML content it accepts is
        ''' therefore decided by that type's own serialization mapping, not by this class.
        ''' </summary>
        Private statoConservazioneField As StatoArchiviazione
        
        Private idEsitoField As String
        
        Private dataEsitoField As System.Nullable(Of Date)
        
        Private messaggioEsitoField As String
        
        ''' <summary>
        ''' IdSdiEsito is Nullable while IdSdi is not. An invoice can carry an IdSdi without any
        ''' IdSdiEsito, and only the latter can be written as nil.
        ''' </summary>
        Private idSdiEsitoField As System.Nullable(Of Long)
        
        Private keyS3EsitoField As String
        
        Private nomeFileEsitoField As String
        
        ''' <summary>
        ''' TipoMessaggioEsito has the same arrangement as StatoConservazione: its valid XML values
        ''' come from the SdiTipoNotificaAR mapping.
        ''' </summary>
        Private tipoMessaggioEsitoField As SdiTipoNotificaAR
        
        Private tipoDocumentoField As String
        
        ''' <summary>
        ''' IsSignedDraft has three states (True, False, Nothing written as nil), while Proforma and
        ''' IsImported are plain Booleans. Those two are always written and default to False when
        ''' the element is absent.
        ''' </summary>
        Private isSignedDraftField As System.Nullable(Of Boolean)
        
        Private proformaField As Boolean
        
        Private hashFatturaField As String
        
        Private invioIdUtenteField As String
        
        Private invioCodiceFiscaleField As String
        
        ''' <summary>
        ''' InvioApplicatione is used exactly as spelled. XML element names come from property names
        ''' verbatim, so renaming any property here stops it matching existing XML.
        ''' </summary>
        Private invioApplicationeField As String
        
        Private isImportedField As Boolean
        
        ''' <summary>
        ''' SendEmail and EmailErrors are nullable Integers. A nil or missing element leaves them
        ''' Nothing, which differs from an explicit 0.
        ''' </summary>
        Private sendEmailField As System.Nullable(Of Integer)
        
        Private emailErrorsField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' ElectronicInvoiceState and StateDataProcessing are plain strings, unlike the typed
        ''' StatoConservazione. Any text is accepted, and no set of allowed states is checked here.
        ''' </summary>
        Private electronicInvoiceStateField As String
        
        Private stateDataProcessingField As String
        
        ''' <summary>
        ''' XmlSerializer writes this array as a MetaData wrapper element with one child per item.
        ''' Nothing omits the wrapper, and an empty array writes an empty wrapper. On reading, a new
        ''' array is built with as many entries as child elements found.
        ''' </summary>
        Private metaDataField() As MetaData
        
        '''<remarks/>
        Public Property Id() As String
            Get
                ' Like every accessor in these classes, get and set pass the value straight
                ' through. Nothing is trimmed, validated or raised as a change notification, so
                ' consistency between related fields is left to callers.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRicezioneSdi() As System.Nullable(Of Date)
            Get
                ' For every Nullable property here, the getter returns Nothing when unset. Calling
                ' .Value without first checking HasValue throws InvalidOperationException.
                Return Me.dataRicezioneSdiField
            End Get
            Set
                Me.dataRicezioneSdiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdCliente() As Integer
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdServizioCliente() As Long
            Get
                Return Me.idServizioClienteField
            End Get
            Set
                Me.idServizioClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdServizio() As Integer
            Get
                Return Me.idServizioField
            End Get
            Set
                Me.idServizioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdPacchetto() As System.Nullable(Of Long)
            Get
                Return Me.idPacchettoField
            End Get
            Set
                Me.idPacchettoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdTransaction() As String
            Get
                Return Me.idTransactionField
            End Get
            Set
                Me.idTransactionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HashZip() As String
            Get
                Return Me.hashZipField
            End Get
            Set
                Me.hashZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PercorsoLocale() As String
            Get
                Return Me.percorsoLocaleField
            End Get
            Set
                Me.percorsoLocaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileOriginaleZip() As String
            Get
                Return Me.nomeFileOriginaleZipField
            End Get
            Set
                Me.nomeFileOriginaleZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileUIDZip() As String
            Get
                Return Me.nomeFileUIDZipField
            End Get
            Set
                Me.nomeFileUIDZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileOriginaleFatturaPA() As String
            Get
                Return Me.nomeFileOriginaleFatturaPAField
            End Get
            Set
                Me.nomeFileOriginaleFatturaPAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileUIDFatturaPA() As String
            Get
                Return Me.nomeFileUIDFatturaPAField
            End Get
            Set
                Me.nomeFileUIDFatturaPAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProgressivoInvio() As String
            Get
                Return Me.progressivoInvioField
            End Get
            Set
                Me.progressivoInvioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FormatoTrasmissione() As String
            Get
                Return Me.formatoTrasmissioneField
            End Get
            Set
                Me.formatoTrasmissioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodiceTrasmittente() As String
            Get
                Return Me.codiceTrasmittenteField
            End Get
            Set
                Me.codiceTrasmittenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodicePaeseTrasmittente() As String
            Get
                Return Me.codicePaeseTrasmittenteField
            End Get
            Set
                Me.codicePaeseTrasmittenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContattiTrasmittente() As String
            Get
                Return Me.contattiTrasmittenteField
            End Get
            Set
                Me.contattiTrasmittenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnagraficaTrasmittente() As String
            Get
                Return Me.anagraficaTrasmittenteField
            End Get
            Set
                Me.anagraficaTrasmittenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodiceDestinatario() As String
            Get
                Return Me.codiceDestinatarioField
            End Get
            Set
                Me.codiceDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnagraficaDestinatario() As String
            Get
                Return Me.anagraficaDestinatarioField
            End Get
            Set
                Me.anagraficaDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PartitaIvaDestinatario() As String
            Get
                Return Me.partitaIvaDestinatarioField
            End Get
            Set
                Me.partitaIvaDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodiceFiscaleDestinatario() As String
            Get
                Return Me.codiceFiscaleDestinatarioField
            End Get
            Set
                Me.codiceFiscaleDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PartitaIvaPrestatore() As String
            Get
                Return Me.partitaIvaPrestatoreField
            End Get
            Set
                Me.partitaIvaPrestatoreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodiceFiscalePrestatore() As String
            Get
                Return Me.codiceFiscalePrestatoreField
            End Get
            Set
                Me.codiceFiscalePrestatoreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DenominazionePrestatore() As String
            Get
                Return Me.denominazionePrestatoreField
            End Get
            Set
                Me.denominazionePrestatoreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroFattura() As String
            Get
                Return Me.numeroFatturaField
            End Get
            Set
                Me.numeroFatturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataFattura() As String
            Get
                Return Me.dataFatturaField
            End Get
            Set
                Me.dataFatturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Date]() As Date
            Get
                ' The brackets escape the Date keyword so it can be used as a property name. The
                ' XML element is still named Date.
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdPdV() As String
            Get
                Return Me.idPdVField
            End Get
            Set
                Me.idPdVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatePdv() As System.Nullable(Of Date)
            Get
                Return Me.datePdvField
            End Get
            Set
                Me.datePdvField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdRdV() As String
            Get
                Return Me.idRdVField
            End Get
            Set
                Me.idRdVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRdV() As System.Nullable(Of Date)
            Get
                Return Me.dataRdVField
            End Get
            Set
                Me.dataRdVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdA() As System.Nullable(Of Date)
            Get
                Return Me.dataPdAField
            End Get
            Set
                Me.dataPdAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatoConservazione() As StatoArchiviazione
            Get
                Return Me.statoConservazioneField
            End Get
            Set
                Me.statoConservazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdEsito() As String
            Get
                Return Me.idEsitoField
            End Get
            Set
                Me.idEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataEsito() As System.Nullable(Of Date)
            Get
                Return Me.dataEsitoField
            End Get
            Set
                Me.dataEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MessaggioEsito() As String
            Get
                Return Me.messaggioEsitoField
            End Get
            Set
                Me.messaggioEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdiEsito() As System.Nullable(Of Long)
            Get
                Return Me.idSdiEsitoField
            End Get
            Set
                Me.idSdiEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyS3Esito() As String
            Get
                Return Me.keyS3EsitoField
            End Get
            Set
                Me.keyS3EsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileEsito() As String
            Get
                Return Me.nomeFileEsitoField
            End Get
            Set
                Me.nomeFileEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoMessaggioEsito() As SdiTipoNotificaAR
            Get
                Return Me.tipoMessaggioEsitoField
            End Get
            Set
                Me.tipoMessaggioEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsSignedDraft() As System.Nullable(Of Boolean)
            Get
                Return Me.isSignedDraftField
            End Get
            Set
                Me.isSignedDraftField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Proforma() As Boolean
            Get
                Return Me.proformaField
            End Get
            Set
                Me.proformaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HashFattura() As String
            Get
                Return Me.hashFatturaField
            End Get
            Set
                Me.hashFatturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvioIdUtente() As String
            Get
                Return Me.invioIdUtenteField
            End Get
            Set
                Me.invioIdUtenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvioCodiceFiscale() As String
            Get
                Return Me.invioCodiceFiscaleField
            End Get
            Set
                Me.invioCodiceFiscaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvioApplicatione() As String
            Get
                Return Me.invioApplicationeField
            End Get
            Set
                Me.invioApplicationeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsImported() As Boolean
            Get
                Return Me.isImportedField
            End Get
            Set
                Me.isImportedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SendEmail() As System.Nullable(Of Integer)
            Get
                Return Me.sendEmailField
            End Get
            Set
                Me.sendEmailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EmailErrors() As System.Nullable(Of Integer)
            Get
                Return Me.emailErrorsField
            End Get
            Set
                Me.emailErrorsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ElectronicInvoiceState() As String
            Get
                Return Me.electronicInvoiceStateField
            End Get
            Set
                Me.electronicInvoiceStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StateDataProcessing() As String
            Get
                Return Me.stateDataProcessingField
            End Get
            Set
                Me.stateDataProcessingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MetaData() As MetaData()
            Get
                ' The getter hands out the stored array reference itself. Changing its elements
                ' changes this object's data, with no copy in between.
                Return Me.metaDataField
            End Get
            Set
                ' The setter stores the caller's array reference, so later changes the caller
                ' makes to that array are visible through MetaData.
                Me.metaDataField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceStateCountersAllData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DraftElectronicInvoiceStateCountersData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ActiveElectronicInvoiceStateCountersData))>  _
    Public Class ElectronicInvoiceStateCountersCommonData
        
        ''' <summary>
        ''' This class is the top of a four-level chain: Active derives from it, Draft from Active,
        ''' and AllData from Draft, so an AllData instance holds every counter in all four. The
        ''' XmlInclude list on this class names all three subclasses. A member typed as this class
        ''' can therefore carry any of them, written with an xsi:type naming the actual class.
        ''' </summary>
        Private codiceClienteField As String
        
        Private partitaIvaField As String
        
        Private codiceFiscaleField As String
        
        Private ragioneSocialeField As String
        
        ''' <summary>
        ''' Anno is a Short, so any year up to 32767 fits; 2024, for example, needs no wider type. A
        ''' negative or out-of-range XML value fails deserialization rather than being clamped.
        ''' </summary>
        Private annoField As Short
        
        ''' <summary>
        ''' Mese is text, so no numeric range is enforced. ElectronicInvoiceCountersData holds its
        ''' month as a Byte instead, so values moved between the two classes need explicit
        ''' conversion.
        ''' </summary>
        Private meseField As String
        
        ''' <summary>
        ''' All these counters are Long with no Specified companion. Each is always written, and an
        ''' element missing on input leaves the counter at 0.
        ''' </summary>
        Private ricevutaDiConsegnaField As Long
        
        Private notificaScartoField As Long
        
        Private notificaMancataConsegnaField As Long
        
        Private notificaEsitoCedenteField As Long
        
        ''' <summary>
        ''' Underscored names such as NotificaEsitoCedente_Accettazione become element names with
        ''' the underscore kept. The underscore is part of the wire contract and must not be dropped
        ''' on rename.
        ''' </summary>
        Private notificaEsitoCedente_AccettazioneField As Long
        
        Private notificaEsitoCedente_RifiutoField As Long
        
        Private notificaFileDeiMetadatiField As Long
        
        Private notificaEsitoCessionarioField As Long
        
        Private notificaEsitoCessionario_AccettazioneField As Long
        
        Private notificaCessionario_RifiutoField As Long
        
        Private notificaScartoCessionarioField As Long
        
        ''' <summary>
        ''' This is the last field of the common part. When an instance of any subclass is
        ''' serialized, these elements come before the subclass's own, because XmlSerializer writes
        ''' base-class members first.
        ''' </summary>
        Private notificaImpossibilitaRecapitoField As Long
        
        '''<remarks/>
        Public Property CodiceCliente() As String
            Get
                Return Me.codiceClienteField
            End Get
            Set
                Me.codiceClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PartitaIva() As String
            Get
                Return Me.partitaIvaField
            End Get
            Set
                Me.partitaIvaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodiceFiscale() As String
            Get
                Return Me.codiceFiscaleField
            End Get
            Set
                Me.codiceFiscaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RagioneSociale() As String
            Get
                Return Me.ragioneSocialeField
            End Get
            Set
                Me.ragioneSocialeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Anno() As Short
            Get
                Return Me.annoField
            End Get
            Set
                Me.annoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Mese() As String
            Get
                Return Me.meseField
            End Get
            Set
                Me.meseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RicevutaDiConsegna() As Long
            Get
                Return Me.ricevutaDiConsegnaField
            End Get
            Set
                Me.ricevutaDiConsegnaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaScarto() As Long
            Get
                Return Me.notificaScartoField
            End Get
            Set
                Me.notificaScartoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaMancataConsegna() As Long
            Get
                Return Me.notificaMancataConsegnaField
            End Get
            Set
                Me.notificaMancataConsegnaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaEsitoCedente() As Long
            Get
                Return Me.notificaEsitoCedenteField
            End Get
            Set
                Me.notificaEsitoCedenteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaEsitoCedente_Accettazione() As Long
            Get
                Return Me.notificaEsitoCedente_AccettazioneField
            End Get
            Set
                Me.notificaEsitoCedente_AccettazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaEsitoCedente_Rifiuto() As Long
            Get
                Return Me.notificaEsitoCedente_RifiutoField
            End Get
            Set
                Me.notificaEsitoCedente_RifiutoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaFileDeiMetadati() As Long
            Get
                Return Me.notificaFileDeiMetadatiField
            End Get
            Set
                Me.notificaFileDeiMetadatiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaEsitoCessionario() As Long
            Get
                Return Me.notificaEsitoCessionarioField
            End Get
            Set
                Me.notificaEsitoCessionarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaEsitoCessionario_Accettazione() As Long
            Get
                Return Me.notificaEsitoCessionario_AccettazioneField
            End Get
            Set
                Me.notificaEsitoCessionario_AccettazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaCessionario_Rifiuto() As Long
            Get
                Return Me.notificaCessionario_RifiutoField
            End Get
            Set
                Me.notificaCessionario_RifiutoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaScartoCessionario() As Long
            Get
                Return Me.notificaScartoCessionarioField
            End Get
            Set
                Me.notificaScartoCessionarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificaImpossibilitaRecapito() As Long
            Get
                Return Me.notificaImpossibilitaRecapitoField
            End Get
            Set
                Me.notificaImpossibilitaRecapitoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DraftElectronicInvoiceStateCountersData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceStateCountersAllData))>  _
    Public Class ActiveElectronicInvoiceStateCountersData
        Inherits ElectronicInvoiceStateCountersCommonData
        
        ''' <summary>
        ''' These fields extend the common counters. XmlInclude on Active names Draft and AllData,
        ''' so a reference typed as Active can also round-trip either deeper subclass.
        ''' </summary>
        Private clonateField As Long
        
        Private riemesseField As Long
        
        Private daControllareField As Long
        
        Private controllateField As Long
        
        Private pagateField As Long
        
        Private insoluteField As Long
        
        Private anticipataBancaField As Long
        
        Private recuperoCreditiField As Long
        
        Private attive_NotificaDecorrenzaTerminiField As Long
        
        Private attive_TotaleFattureField As Long
        
        ''' <summary>
        ''' The Attive_ prefix separates these totals from the Passive_ ones in AllData. The size
        ''' counter is Long, so it can exceed Integer's 2147483647 without overflow.
        ''' </summary>
        Private attive_TotaleSpazioOccupatoKBField As Long
        
        '''<remarks/>
        Public Property Clonate() As Long
            Get
                Return Me.clonateField
            End Get
            Set
                Me.clonateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Riemesse() As Long
            Get
                Return Me.riemesseField
            End Get
            Set
                Me.riemesseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DaControllare() As Long
            Get
                Return Me.daControllareField
            End Get
            Set
                Me.daControllareField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Controllate() As Long
            Get
                Return Me.controllateField
            End Get
            Set
                Me.controllateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pagate() As Long
            Get
                Return Me.pagateField
            End Get
            Set
                Me.pagateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insolute() As Long
            Get
                Return Me.insoluteField
            End Get
            Set
                Me.insoluteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnticipataBanca() As Long
            Get
                Return Me.anticipataBancaField
            End Get
            Set
                Me.anticipataBancaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecuperoCrediti() As Long
            Get
                Return Me.recuperoCreditiField
            End Get
            Set
                Me.recuperoCreditiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attive_NotificaDecorrenzaTermini() As Long
            Get
                Return Me.attive_NotificaDecorrenzaTerminiField
            End Get
            Set
                Me.attive_NotificaDecorrenzaTerminiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attive_TotaleFatture() As Long
            Get
                Return Me.attive_TotaleFattureField
            End Get
            Set
                Me.attive_TotaleFattureField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attive_TotaleSpazioOccupatoKB() As Long
            Get
                Return Me.attive_TotaleSpazioOccupatoKBField
            End Get
            Set
                Me.attive_TotaleSpazioOccupatoKBField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceStateCountersAllData))>  _
    Public Class DraftElectronicInvoiceStateCountersData
        Inherits ActiveElectronicInvoiceStateCountersData
        
        ''' <summary>
        ''' Draft adds three counters on top of everything from Active and the common class. Its
        ''' only XmlInclude names AllData, the one class that derives from it.
        ''' </summary>
        Private bozze_InseriteField As Long
        
        Private bozze_DaInviareField As Long
        
        Private bozze_AutorizzateField As Long
        
        '''<remarks/>
        Public Property Bozze_Inserite() As Long
            Get
                Return Me.bozze_InseriteField
            End Get
            Set
                Me.bozze_InseriteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Bozze_DaInviare() As Long
            Get
                Return Me.bozze_DaInviareField
            End Get
            Set
                Me.bozze_DaInviareField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Bozze_Autorizzate() As Long
            Get
                Return Me.bozze_AutorizzateField
            End Get
            Set
                Me.bozze_AutorizzateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceStateCountersAllData
        Inherits DraftElectronicInvoiceStateCountersData
        
        ''' <summary>
        ''' AllData ends the chain, so it has no XmlInclude. It adds the counters that sit beside
        ''' the Active ones. When serialized, its elements follow, in order, the common, Active and
        ''' Draft elements.
        ''' </summary>
        Private daScaricareField As Long
        
        Private scaricateField As Long
        
        Private passive_DaControllareField As Long
        
        Private passive_ControllateField As Long
        
        Private registrateField As Long
        
        Private pagamentoAutorizzatoField As Long
        
        Private sospeseField As Long
        
        ''' <summary>
        ''' The Passive_ prefix keeps this distinct from the Pagate counter inherited from Active.
        ''' Both are written as separate elements, and neither hides the other; the same holds for
        ''' the Insolute, DaControllare and Controllate pairs.
        ''' </summary>
        Private passive_PagateField As Long
        
        Private passive_InsoluteField As Long
        
        Private richiestaAssistenzaField As Long
        
        Private anomalieField As Long
        
        Private passive_NotificaDecorrenzaTerminiField As Long
        
        Private passive_TotaleFattureField As Long
        
        ''' <summary>
        ''' This mirrors Attive_TotaleSpazioOccupatoKB on the inherited side. Both are Long and both
        ''' are always written, even when zero.
        ''' </summary>
        Private passive_TotaleSpazioOccupatoKBField As Long
        
        '''<remarks/>
        Public Property DaScaricare() As Long
            Get
                Return Me.daScaricareField
            End Get
            Set
                Me.daScaricareField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Scaricate() As Long
            Get
                Return Me.scaricateField
            End Get
            Set
                Me.scaricateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_DaControllare() As Long
            Get
                Return Me.passive_DaControllareField
            End Get
            Set
                Me.passive_DaControllareField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_Controllate() As Long
            Get
                Return Me.passive_ControllateField
            End Get
            Set
                Me.passive_ControllateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Registrate() As Long
            Get
                Return Me.registrateField
            End Get
            Set
                Me.registrateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PagamentoAutorizzato() As Long
            Get
                Return Me.pagamentoAutorizzatoField
            End Get
            Set
                Me.pagamentoAutorizzatoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sospese() As Long
            Get
                Return Me.sospeseField
            End Get
            Set
                Me.sospeseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_Pagate() As Long
            Get
                Return Me.passive_PagateField
            End Get
            Set
                Me.passive_PagateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_Insolute() As Long
            Get
                Return Me.passive_InsoluteField
            End Get
            Set
                Me.passive_InsoluteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RichiestaAssistenza() As Long
            Get
                Return Me.richiestaAssistenzaField
            End Get
            Set
                Me.richiestaAssistenzaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Anomalie() As Long
            Get
                Return Me.anomalieField
            End Get
            Set
                Me.anomalieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_NotificaDecorrenzaTermini() As Long
            Get
                Return Me.passive_NotificaDecorrenzaTerminiField
            End Get
            Set
                Me.passive_NotificaDecorrenzaTerminiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_TotaleFatture() As Long
            Get
                Return Me.passive_TotaleFattureField
            End Get
            Set
                Me.passive_TotaleFattureField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Passive_TotaleSpazioOccupatoKB() As Long
            Get
                Return Me.passive_TotaleSpazioOccupatoKBField
            End Get
            Set
                Me.passive_TotaleSpazioOccupatoKBField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCounterAnomaliesData
        
        ''' <summary>
        ''' This standalone class is unrelated to the counter chain. It pairs a count and a size
        ''' with lists of identifiers and an optional date.
        ''' </summary>
        Private officeCodeField As String
        
        ''' <summary>
        ''' The invoice count is an Integer, but the size is a Long. Converting a size above
        ''' 2147483647 to the count's type with CInt would throw OverflowException.
        ''' </summary>
        Private passiveInvoiceCounterField As Integer
        
        Private passiveInvoiceKBSizeField As Long
        
        ''' <summary>
        ''' LastInvoiceDate and DontSignalUntil are nullable and written as nil when unset. An
        ''' absent element therefore means "no date", not the minimum date.
        ''' </summary>
        Private lastInvoiceDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Each String array is written as a wrapper element holding one string child per entry.
        ''' Nothing omits the wrapper, while an empty array writes it with no children.
        ''' </summary>
        Private customerIdsField() As String
        
        Private companyIdsField() As String
        
        Private dontSignalUntilField As System.Nullable(Of Date)
        
        '''<remarks/>
        Public Property OfficeCode() As String
            Get
                Return Me.officeCodeField
            End Get
            Set
                Me.officeCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PassiveInvoiceCounter() As Integer
            Get
                Return Me.passiveInvoiceCounterField
            End Get
            Set
                Me.passiveInvoiceCounterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PassiveInvoiceKBSize() As Long
            Get
                Return Me.passiveInvoiceKBSizeField
            End Get
            Set
                Me.passiveInvoiceKBSizeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastInvoiceDate() As System.Nullable(Of Date)
            Get
                Return Me.lastInvoiceDateField
            End Get
            Set
                Me.lastInvoiceDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerIds() As String()
            Get
                ' Like the MetaData getter, this returns the stored array itself. Callers who sort
                ' or overwrite entries change this instance's contents.
                Return Me.customerIdsField
            End Get
            Set
                Me.customerIdsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompanyIds() As String()
            Get
                Return Me.companyIdsField
            End Get
            Set
                Me.companyIdsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DontSignalUntil() As System.Nullable(Of Date)
            Get
                Return Me.dontSignalUntilField
            End Get
            Set
                Me.dontSignalUntilField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCountersData
        
        ''' <summary>
        ''' Year is a Short and Month a Byte. An XML Month of 256 fails deserialization, because a
        ''' Byte holds only 0 to 255. A Month of 13 is accepted, since the class does not check for
        ''' 1 to 12.
        ''' </summary>
        Private yearField As Short
        
        Private monthField As Byte
        
        ''' <summary>
        ''' Counts are Integer and sizes are Long, as in the anomalies class. Summing many KB sizes
        ''' in an Integer variable could overflow where the Long field itself would not.
        ''' </summary>
        Private activeInvoiceCounterField As Integer
        
        Private passiveInvoiceCounterField As Integer
        
        Private activeInvoiceKBSizeField As Long
        
        Private passiveInvoiceKBSizeField As Long
        
        '''<remarks/>
        Public Property Year() As Short
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Month() As Byte
            Get
                Return Me.monthField
            End Get
            Set
                Me.monthField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActiveInvoiceCounter() As Integer
            Get
                Return Me.activeInvoiceCounterField
            End Get
            Set
                Me.activeInvoiceCounterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PassiveInvoiceCounter() As Integer
            Get
                Return Me.passiveInvoiceCounterField
            End Get
            Set
                Me.passiveInvoiceCounterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActiveInvoiceKBSize() As Long
            Get
                Return Me.activeInvoiceKBSizeField
            End Get
            Set
                Me.activeInvoiceKBSizeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PassiveInvoiceKBSize() As Long
            Get
                Return Me.passiveInvoiceKBSizeField
            End Get
            Set
                Me.passiveInvoiceKBSizeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Message
        
        ''' <summary>
        ''' Message holds only strings, so every member is omitted when Nothing and written as an
        ''' empty element when an empty string.
        ''' </summary>
        Private descriptionField As String
        
        Private userField As String
        
        ''' <summary>
        ''' Unlike ElectronicInvoice.Date, this Date is text. It is never parsed, so any format the
        ''' sender uses arrives unchanged.
        ''' </summary>
        Private dateField As String
        
        ''' <summary>
        ''' Link is stored as given. It is not checked to be a well-formed URI before being
        ''' serialized or handed to callers.
        ''' </summary>
        Private linkField As String
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property User() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Link() As String
            Get
                Return Me.linkField
            End Get
            Set
                Me.linkField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TemplateViewer
        
        ''' <summary>
        ''' TemplateViewer groups header, popup and footer settings into a single serialized object.
        ''' HeaderColor is free text with no colour format enforced.
        ''' </summary>
        Private headerColorField As String
        
        ''' <summary>
        ''' Byte arrays here are written as base64Binary text. A 3-byte image becomes 4 characters,
        ''' and a 4-byte image becomes 8 characters including padding. Nothing omits the element.
        ''' </summary>
        Private headerImageField() As Byte
        
        Private headerImageNameField As String
        
        Private headerTextField As String
        
        Private headerUrlField As String
        
        ''' <summary>
        ''' HeaderMessages is written as a wrapper element with one Message child per entry. Each
        ''' child's members follow Message's own mapping.
        ''' </summary>
        Private headerMessagesField() As Message
        
        Private contentPopUpField As String
        
        Private urlContentPopUpField As String
        
        ''' <summary>
        ''' The popup width and height are nullable Integers written as nil when unset. Zero and
        ''' "not specified" remain distinct to the receiver.
        ''' </summary>
        Private widthPxPopUpField As System.Nullable(Of Integer)
        
        Private heightPxPopUpField As System.Nullable(Of Integer)
        
        Private footerImageField() As Byte
        
        Private footerImageNameField As String
        
        Private footerTextField As String
        
        Private footerUrlField As String
        
        ''' <summary>
        ''' ChatSupport is a plain Boolean. It is always written and reads as False when the element
        ''' is missing.
        ''' </summary>
        Private chatSupportField As Boolean
        
        '''<remarks/>
        Public Property HeaderColor() As String
            Get
                Return Me.headerColorField
            End Get
            Set
                Me.headerColorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property HeaderImage() As Byte()
            Get
                ' The getter returns the stored byte array without copying, so editing the
                ' returned bytes alters the image this object will later serialize.
                Return Me.headerImageField
            End Get
            Set
                Me.headerImageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeaderImageName() As String
            Get
                Return Me.headerImageNameField
            End Get
            Set
                Me.headerImageNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeaderText() As String
            Get
                Return Me.headerTextField
            End Get
            Set
                Me.headerTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeaderUrl() As String
            Get
                Return Me.headerUrlField
            End Get
            Set
                Me.headerUrlField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeaderMessages() As Message()
            Get
                Return Me.headerMessagesField
            End Get
            Set
                Me.headerMessagesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContentPopUp() As String
            Get
                Return Me.contentPopUpField
            End Get
            Set
                Me.contentPopUpField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UrlContentPopUp() As String
            Get
                Return Me.urlContentPopUpField
            End Get
            Set
                Me.urlContentPopUpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WidthPxPopUp() As System.Nullable(Of Integer)
            Get
                Return Me.widthPxPopUpField
            End Get
            Set
                Me.widthPxPopUpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HeightPxPopUp() As System.Nullable(Of Integer)
            Get
                Return Me.heightPxPopUpField
            End Get
            Set
                Me.heightPxPopUpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FooterImage() As Byte()
            Get
                ' FooterImage follows the same base64Binary rules as HeaderImage. The two arrays
                ' are independent, and neither falls back to the other when Nothing.
                Return Me.footerImageField
            End Get
            Set
                Me.footerImageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FooterImageName() As String
            Get
                Return Me.footerImageNameField
            End Get
            Set
                Me.footerImageNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FooterText() As String
            Get
                Return Me.footerTextField
            End Get
            Set
                Me.footerTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FooterUrl() As String
            Get
                Return Me.footerUrlField
            End Get
            Set
                Me.footerUrlField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ChatSupport() As Boolean
            Get
                Return Me.chatSupportField
            End Get
            Set
                Me.chatSupportField = value
            End Set
        End Property
    End Class
    
End Namespace
