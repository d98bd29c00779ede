' Defines the data shapes for an invoice web service: three XML-serializable records and a family
' of event-argument classes for finished asynchronous calls. Each record keeps its data in private
' fields behind plain get/set properties. Value-type members are paired with a Boolean "Specified"
' property that XmlSerializer reads to decide whether the element is written at all. Each
' completion class keeps the raw object array returned by the call. Before casting an entry of
' that array, it checks through its base class whether the call failed or was cancelled.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfppa
    
    ''' <summary>
    ''' Serializable plus XmlType places every element of this record in the type namespace given
    ''' here. DebuggerStepThrough makes the debugger step over all of its accessors, so breakpoints
    ''' inside them are not hit during stepping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class CorpoFattura
        Inherits Object
        
        ''' <summary>
        ''' Being a plain Date, this field starts at Date.MinValue (1 January of year 1). A missing
        ''' date and that value look the same here, so presence is carried only by the flag below.
        ''' </summary>
        Private dataFatturaField As Date
        
        ''' <summary>
        ''' XmlSerializer matches this flag to DataFattura by the "Specified" name suffix. When it
        ''' is False the DataFattura element is left out of the XML, whatever date the field holds.
        ''' </summary>
        Private dataFatturaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nullable date plus a flag gives three wire states: flag False means no element, flag
        ''' True with Nothing means a nil element, and flag True with a date means a normal element.
        ''' </summary>
        Private dataProtocolloField As Nullable(Of Date)
        
        ''' <summary>
        ''' On deserialization XmlSerializer sets this to True when a DataProtocollo element is
        ''' present, including a nil one.
        ''' </summary>
        Private dataProtocolloFieldSpecified As Boolean
        
        ''' <summary>
        ''' Works like the protocol date above: three possible states, decided by this field
        ''' together with the flag that follows.
        ''' </summary>
        Private dataRegistrazioneField As Nullable(Of Date)
        
        Private dataRegistrazioneFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal defaults to 0. With ImportoPagamentoSpecified False nothing is written. With it
        ''' True an amount of 0 is written as an explicit 0, so a zero total stays distinct from an
        ''' absent one.
        ''' </summary>
        Private importoPagamentoField As Decimal
        
        ''' <summary>
        ''' Controls whether the payment amount is written, just as the date flags do for their
        ''' dates.
        ''' </summary>
        Private importoPagamentoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference-type array with no Specified partner. Leaving it as Nothing still produces a
        ''' nil wrapper element because of the IsNullable setting on its property.
        ''' </summary>
        Private metaDataField() As InvoiceMetaData
        
        ''' <summary>
        ''' String members carry no flag. Nothing is written as a nil element because of IsNullable
        ''' on the property, while an empty string gives an empty element.
        ''' </summary>
        Private numeroFatturaField As String
        
        Private numeroProtocolloField As String
        
        Private numeroRegistrazioneField As String
        
        Private sezionaleField As String
        
        ''' <summary>
        ''' Starts at the zero value of StatoEsitiEnum. That value goes onto the wire only if
        ''' StatoEsitiSpecified is set True.
        ''' </summary>
        Private statoEsitiField As StatoEsitiEnum
        
        ''' <summary>
        ''' Presence flag for the enum. Without it the serializer could not leave out a state that
        ''' was never assigned.
        ''' </summary>
        Private statoEsitiFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like the other strings, this field has no presence flag. Nothing or text decides nil
        ''' versus content.
        ''' </summary>
        Private tipoDocumentoField As String
        
        '''<remarks/>
        Public Property DataFattura() As Date
            Get
                ' Returns the stored date without checking it, so Date.MinValue comes back when
                ' nothing was assigned.
                Return Me.dataFatturaField
            End Get
            Set
                ' Assigning a date does not touch DataFatturaSpecified. A caller who sets
                ' DataFattura = some date but leaves the flag False still sends an invoice with no
                ' DataFattura element.
                Me.dataFatturaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataFatturaSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag itself off the wire; it only steers whether
                ' DataFattura is emitted.
                Return Me.dataFatturaFieldSpecified
            End Get
            Set
                ' Setting this True while DataFattura still holds its default sends Date.MinValue
                ' as the invoice date.
                Me.dataFatturaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataProtocollo() As Nullable(Of Date)
            Get
                ' Yields Nothing when no protocol date was received or assigned; callers must test
                ' HasValue before reading Value.
                Return Me.dataProtocolloField
            End Get
            Set
                ' Storing Nothing here while DataProtocolloSpecified is True produces a nil
                ' element, not an absent one.
                Me.dataProtocolloField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataProtocolloSpecified() As Boolean
            Get
                ' Read by XmlSerializer during writing, and set by it during reading when the
                ' element appears.
                Return Me.dataProtocolloFieldSpecified
            End Get
            Set
                ' Must be set alongside DataProtocollo, because the setter above does not update
                ' it.
                Me.dataProtocolloFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRegistrazione() As Nullable(Of Date)
            Get
                ' Same contract as DataProtocollo: Nothing means no registration date, and nothing
                ' is validated.
                Return Me.dataRegistrazioneField
            End Get
            Set
                ' Stored as given. Pair it with DataRegistrazioneSpecified to get the element onto
                ' the wire.
                Me.dataRegistrazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataRegistrazioneSpecified() As Boolean
            Get
                ' Reports whether the registration date takes part in serialization.
                Return Me.dataRegistrazioneFieldSpecified
            End Get
            Set
                ' False drops the element entirely; True emits it, as nil if the date is Nothing.
                Me.dataRegistrazioneFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImportoPagamento() As Decimal
            Get
                ' Returns 0 both for a real zero amount and for one never set;
                ' ImportoPagamentoSpecified tells them apart.
                Return Me.importoPagamentoField
            End Get
            Set
                ' No range check, so negative amounts are stored and serialized as given.
                Me.importoPagamentoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportoPagamentoSpecified() As Boolean
            Get
                ' Kept out of the XML by XmlIgnore; decides only whether ImportoPagamento is
                ' written.
                Return Me.importoPagamentoFieldSpecified
            End Get
            Set
                ' Example: ImportoPagamento = 150.25 with this set True writes 150.25; left False,
                ' the amount is silently dropped.
                Me.importoPagamentoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArray(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
        Public Property MetaData() As InvoiceMetaData()
            Get
                ' Hands back the stored array itself, so changing its items changes this record's
                ' metadata.
                Return Me.metaDataField
            End Get
            Set
                ' Keeps the caller's array reference without copying. The items are written in the
                ' namespace named by XmlArrayItem, which differs from the record's own type
                ' namespace.
                Me.metaDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroFattura() As String
            Get
                ' Returns Nothing when the invoice number was sent as nil or never set.
                Return Me.numeroFatturaField
            End Get
            Set
                ' Any string is accepted, including empty, and no format is enforced here.
                Me.numeroFatturaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroProtocollo() As String
            Get
                ' Plain accessor for the protocol number; nil on the wire maps to Nothing here.
                Return Me.numeroProtocolloField
            End Get
            Set
                ' Stored as given. With no presence flag, the element is written whether it holds
                ' Nothing or text.
                Me.numeroProtocolloField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroRegistrazione() As String
            Get
                ' Registration number accessor, behaving like the other nullable strings of this
                ' record.
                Return Me.numeroRegistrazioneField
            End Get
            Set
                ' Assignment has no side effects on any other member.
                Me.numeroRegistrazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Sezionale() As String
            Get
                ' Returns Nothing or the text that was received.
                Return Me.sezionaleField
            End Get
            Set
                ' Sezionale is a plain string with no rules applied in this class.
                Me.sezionaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatoEsiti() As StatoEsitiEnum
            Get
                ' Returns the enum's zero value until something is assigned or deserialized.
                Return Me.statoEsitiField
            End Get
            Set
                ' Setting the state does not mark it present; StatoEsitiSpecified must also be
                ' True.
                Me.statoEsitiField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoEsitiSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag off the wire; XmlSerializer uses it only to decide
                ' whether StatoEsiti is written.
                Return Me.statoEsitiFieldSpecified
            End Get
            Set
                ' When deserializing, XmlSerializer sets this True if a StatoEsiti element was
                ' read.
                Me.statoEsitiFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoDocumento() As String
            Get
                ' Document type as plain text, with no check against any list of allowed values
                ' here.
                Return Me.tipoDocumentoField
            End Get
            Set
                ' Stored unchanged; Nothing serializes as a nil element.
                Me.tipoDocumentoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class EsitoFattura
        Inherits Object
        
        ''' <summary>
        ''' Nullable date with a presence flag, so it can be absent, nil or set, in the same way as
        ''' the dates of CorpoFattura.
        ''' </summary>
        Private accettazioneField As Nullable(Of Date)
        
        Private accettazioneFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second nullable date of this record, using the same three-state scheme as Accettazione.
        ''' </summary>
        Private consegnaField As Nullable(Of Date)
        
        Private consegnaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Content as a string with no presence flag. Nothing is written as nil, because of
        ''' IsNullable on the property.
        ''' </summary>
        Private contenutoEsitoField As String
        
        ''' <summary>
        ''' Non-nullable Date defaulting to Date.MinValue, so DataEsitoSpecified alone tells whether
        ''' it is meaningful.
        ''' </summary>
        Private dataEsitoField As Date
        
        Private dataEsitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The next three dates are each Nullable plus a flag, and each is written only when its
        ''' flag is True.
        ''' </summary>
        Private dataPdAField As Nullable(Of Date)
        
        Private dataPdAFieldSpecified As Boolean
        
        Private dataPdvField As Nullable(Of Date)
        
        Private dataPdvFieldSpecified As Boolean
        
        Private dataRdVField As Nullable(Of Date)
        
        Private dataRdVFieldSpecified As Boolean
        
        ''' <summary>
        ''' The identifier strings that follow have no presence flags; Nothing becomes a nil element
        ''' on the wire.
        ''' </summary>
        Private idDocumentoField As String
        
        Private idEsitoField As String
        
        Private idPdvField As String
        
        Private idRdVField As String
        
        Private nomeFileField As String
        
        Private numeroFatturaRiferimentoField As String
        
        ''' <summary>
        ''' Enum fields start at their zero value and are written only when their matching Specified
        ''' flag is True.
        ''' </summary>
        Private statoArchiviazioneField As StatoArchiviazioneEnum
        
        Private statoArchiviazioneFieldSpecified As Boolean
        
        ''' <summary>
        ''' TipoEsitoFatturaEnum value, paired with tipoEsitoFieldSpecified for the same reason as
        ''' the archive state above.
        ''' </summary>
        Private tipoEsitoField As TipoEsitoFatturaEnum
        
        Private tipoEsitoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Accettazione() As Nullable(Of Date)
            Get
                ' Returns Nothing until a date is set or read from XML.
                Return Me.accettazioneField
            End Get
            Set
                ' Does not set AccettazioneSpecified; both must be assigned for the date to be
                ' sent.
                Me.accettazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AccettazioneSpecified() As Boolean
            Get
                ' Kept out of the XML by XmlIgnore; tells XmlSerializer whether Accettazione
                ' appears.
                Return Me.accettazioneFieldSpecified
            End Get
            Set
                ' Set True with Accettazione left as Nothing to send an explicit nil.
                Me.accettazioneFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Consegna() As Nullable(Of Date)
            Get
                ' Same behaviour as Accettazione, for this second date.
                Return Me.consegnaField
            End Get
            Set
                ' Stored unchanged, with no ordering check against the other dates.
                Me.consegnaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ConsegnaSpecified() As Boolean
            Get
                ' Set by XmlSerializer when a Consegna element, nil or not, is present in the
                ' input.
                Return Me.consegnaFieldSpecified
            End Get
            Set
                ' Controls emission of Consegna in the same way as the other flags.
                Me.consegnaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ContenutoEsito() As String
            Get
                ' Returns the stored content text, which may be Nothing.
                Return Me.contenutoEsitoField
            End Get
            Set
                ' The whole value is kept as one string, with no size limit applied here.
                Me.contenutoEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataEsito() As Date
            Get
                ' Returns Date.MinValue when no date was set; check DataEsitoSpecified first.
                Return Me.dataEsitoField
            End Get
            Set
                ' Because Date cannot be Nothing, clearing this date means setting
                ' DataEsitoSpecified False, not assigning a value.
                Me.dataEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataEsitoSpecified() As Boolean
            Get
                ' Presence flag for DataEsito, kept out of the XML by XmlIgnore.
                Return Me.dataEsitoFieldSpecified
            End Get
            Set
                ' Example: DataEsito set and this flag False means the outcome date is not
                ' serialized.
                Me.dataEsitoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdA() As Nullable(Of Date)
            Get
                ' Nullable accessor for DataPdA; Nothing means no value.
                Return Me.dataPdAField
            End Get
            Set
                ' Needs DataPdASpecified True to be written.
                Me.dataPdAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataPdASpecified() As Boolean
            Get
                ' Decides whether DataPdA appears in the XML.
                Return Me.dataPdAFieldSpecified
            End Get
            Set
                ' Plain flag store, with no link checked against the value.
                Me.dataPdAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdv() As Nullable(Of Date)
            Get
                ' Nullable accessor for DataPdv.
                Return Me.dataPdvField
            End Get
            Set
                ' Stored as given; pair it with DataPdvSpecified.
                Me.dataPdvField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataPdvSpecified() As Boolean
            Get
                ' Presence flag for DataPdv, set by the deserializer when the element is read.
                Return Me.dataPdvFieldSpecified
            End Get
            Set
                ' False keeps DataPdv out of the XML even if it holds a date.
                Me.dataPdvFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRdV() As Nullable(Of Date)
            Get
                ' Nullable accessor for DataRdV.
                Return Me.dataRdVField
            End Get
            Set
                ' Assignment leaves DataRdVSpecified untouched.
                Me.dataRdVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataRdVSpecified() As Boolean
            Get
                ' XmlIgnore keeps this off the wire; it only decides whether DataRdV is written.
                Return Me.dataRdVFieldSpecified
            End Get
            Set
                ' True with a Nothing date gives a nil DataRdV element.
                Me.dataRdVFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdDocumento() As String
            Get
                ' Identifier string; Nothing maps to a nil element.
                Return Me.idDocumentoField
            End Get
            Set
                ' No format or uniqueness rule is enforced here.
                Me.idDocumentoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdEsito() As String
            Get
                ' Outcome identifier returned exactly as stored.
                Return Me.idEsitoField
            End Get
            Set
                ' Stored unchanged, like the other identifiers.
                Me.idEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdPdv() As String
            Get
                ' IdPdv string accessor, with the same nil handling as IdDocumento.
                Return Me.idPdvField
            End Get
            Set
                ' Stored as given.
                Me.idPdvField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdRdV() As String
            Get
                ' IdRdV string accessor.
                Return Me.idRdVField
            End Get
            Set
                ' Stored as given, with no link to DataRdV or its flag.
                Me.idRdVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NomeFile() As String
            Get
                ' File name as received; no path checks are made in this class.
                Return Me.nomeFileField
            End Get
            Set
                ' Accepts any string, including Nothing.
                Me.nomeFileField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroFatturaRiferimento() As String
            Get
                ' Referenced invoice number as plain text.
                Return Me.numeroFatturaRiferimentoField
            End Get
            Set
                ' No cross-check against any CorpoFattura number takes place here.
                Me.numeroFatturaRiferimentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatoArchiviazione() As StatoArchiviazioneEnum
            Get
                ' Returns the enum's zero value until set.
                Return Me.statoArchiviazioneField
            End Get
            Set
                ' Must be paired with StatoArchiviazioneSpecified True to be serialized.
                Me.statoArchiviazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoArchiviazioneSpecified() As Boolean
            Get
                ' Presence flag for the archive state.
                Return Me.statoArchiviazioneFieldSpecified
            End Get
            Set
                ' Set by XmlSerializer on reading when the element exists.
                Me.statoArchiviazioneFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoEsito() As TipoEsitoFatturaEnum
            Get
                ' Outcome type, defaulting to the enum's zero value.
                Return Me.tipoEsitoField
            End Get
            Set
                ' Setting the type alone does not send it; TipoEsitoSpecified must also be True.
                Me.tipoEsitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoEsitoSpecified() As Boolean
            Get
                ' Kept out of the XML by XmlIgnore; decides whether TipoEsito is written.
                Return Me.tipoEsitoFieldSpecified
            End Get
            Set
                ' False omits TipoEsito from the XML whatever it holds.
                Me.tipoEsitoFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class LogFattura
        Inherits Object
        
        ''' <summary>
        ''' Log content as a string; Nothing is written as nil.
        ''' </summary>
        Private contenutoField As String
        
        ''' <summary>
        ''' Non-nullable log date, defaulting to Date.MinValue.
        ''' </summary>
        Private dataField As Date
        
        ''' <summary>
        ''' Presence flag that lets the log date be left out of the XML.
        ''' </summary>
        Private dataFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain string key kept exactly as given by the caller.
        ''' </summary>
        Private keyS3Field As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contenuto() As String
            Get
                ' Returns the log text or Nothing.
                Return Me.contenutoField
            End Get
            Set
                ' Stored without trimming or a length check.
                Me.contenutoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Data() As Date
            Get
                ' Returns Date.MinValue unless a date was set or deserialized.
                Return Me.dataField
            End Get
            Set
                ' Assigning does not set DataSpecified.
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself off the wire.
                Return Me.dataFieldSpecified
            End Get
            Set
                ' Must be True for Data to appear in the XML.
                Me.dataFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property KeyS3() As String
            Get
                ' Returns the key as stored.
                Return Me.keyS3Field
            End Get
            Set
                ' Stored unchanged; Nothing becomes a nil element.
                Me.keyS3Field = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ContattoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call. Index 0 holds the Boolean result, and index 1 holds its
        ''' Specified flag.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly builds these arguments;
        ''' handlers just receive them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancellation flag and the caller's state token
            ' that RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference as passed, without copying it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property ContattoResult() As Boolean
            Get
                ' If the call failed, this throws a TargetInvocationException wrapping the error.
                ' If it was cancelled, it throws an InvalidOperationException. The array is read
                ' only after both checks pass.
                Me.RaiseExceptionIfNecessary
                ' Converts the boxed result with VB conversion rules; a Nothing entry reads as
                ' False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ContattoResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads the second slot, which says whether the service actually sent the Boolean
                ' in slot 0.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds a single useful entry, the version string at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base call records the error, cancellation and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when the call errored or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The cast to String lets a Nothing entry pass through as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAutorizzazioniCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 carries an Autorizzazione object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction pattern as the other completion argument classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Autorizzazione
            Get
                ' Checks for error or cancellation before the cast.
                Me.RaiseExceptionIfNecessary
                ' Throws InvalidCastException if slot 0 holds anything other than an
                ' Autorizzazione or Nothing.
                Return CType(Me.results(0),Autorizzazione)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFattureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 carries an array of DatiFattura.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array together with the base completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DatiFattura()
            Get
                ' Checks error and cancellation before reading.
                Me.RaiseExceptionIfNecessary
                ' Returns the array from slot 0 as is; it may be Nothing or empty.
                Return CType(Me.results(0),DatiFattura())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFattureParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same shape as GetFattureCompletedEventArgs: a DatiFattura array in slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the base completion state and keeps the results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DatiFattura()
            Get
                ' Surfaces a failed or cancelled call as an exception.
                Me.RaiseExceptionIfNecessary
                ' The array is returned by reference, not copied.
                Return CType(Me.results(0),DatiFattura())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFattureFilterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the filtered DatiFattura array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructor in the same pattern as the other classes here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DatiFattura()
            Get
                ' Guard that runs before any access to results.
                Me.RaiseExceptionIfNecessary
                ' Cast of slot 0 to a DatiFattura array.
                Return CType(Me.results(0),DatiFattura())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFatturaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one Fattura.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results together with error, cancellation and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Fattura
            Get
                ' Throws if the call did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' Returns the Fattura, or Nothing if the slot is empty.
                Return CType(Me.results(0),Fattura)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFatturaDisinbustataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one Fattura, with the same shape as GetFatturaCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion data the same way.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Fattura
            Get
                ' Error and cancellation check before reading.
                Me.RaiseExceptionIfNecessary
                ' Cast of slot 0 to Fattura.
                Return CType(Me.results(0),Fattura)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEsitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a raw byte array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array and the base completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws for failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Returns the bytes unchanged; this class does not decode them.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStatePassiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean result at index 0 and its Specified flag at index 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as ContattoCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property SetStatePassiveElectronicInvoiceResult() As Boolean
            Get
                ' Error and cancellation check first.
                Me.RaiseExceptionIfNecessary
                ' A Nothing entry converts to False, so read the Specified property to tell
                ' "false" from "not sent".
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SetStatePassiveElectronicInvoiceResultSpecified() As Boolean
            Get
                ' Flag saying whether the Boolean result was present in the response.
                Me.RaiseExceptionIfNecessary
                ' Reads index 1; the array must therefore have at least two entries.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesPassiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an ElectronicInvoiceState array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceState()
            Get
                ' Throws instead of returning on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' The array is returned by reference.
                Return CType(Me.results(0),ElectronicInvoiceState())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetUploadImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one PassiveInvoiceUploadResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor recording the completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PassiveInvoiceUploadResponse
            Get
                ' Checks the base state before the cast.
                Me.RaiseExceptionIfNecessary
                ' Cast to PassiveInvoiceUploadResponse; Nothing passes through.
                Return CType(Me.results(0),PassiveInvoiceUploadResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStateImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of upload responses, unlike SetUploadImport's single response.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PassiveInvoiceUploadResponse()
            Get
                ' Error and cancellation check.
                Me.RaiseExceptionIfNecessary
                ' Returns the array from slot 0 unchanged.
                Return CType(Me.results(0),PassiveInvoiceUploadResponse())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUploadLimitsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a PassiveInvoiceUploadLimit object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results and the base state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PassiveInvoiceUploadLimit
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Cast of slot 0 to the limit type.
                Return CType(Me.results(0),PassiveInvoiceUploadLimit)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceToPdfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an ElectronicInvoicePdfResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as the others.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoicePdfResponse
            Get
                ' Guard before reading results.
                Me.RaiseExceptionIfNecessary
                ' Returns the response object, or Nothing.
                Return CType(Me.results(0),ElectronicInvoicePdfResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a DatiFattura array, the same result type as the GetFatture variants.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results and the completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DatiFattura()
            Get
                ' Throws when the call errored or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Array returned as stored.
                Return CType(Me.results(0),DatiFattura())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an ElectronicInvoiceStateDataProcessing array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceStateDataProcessing()
            Get
                ' Error and cancellation check.
                Me.RaiseExceptionIfNecessary
                ' Cast to the data-processing state array.
                Return CType(Me.results(0),ElectronicInvoiceStateDataProcessing())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean result plus its Specified flag, in slots 0 and 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, as in the other classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property SetStatesDataProcessingPassiveElectronicInvoiceResult() As Boolean
            Get
                ' Check before reading slot 0.
                Me.RaiseExceptionIfNecessary
                ' Nothing converts to False here.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SetStatesDataProcessingPassiveElectronicInvoiceResultSpecified() As Boolean
            Get
                ' Check before reading slot 1.
                Me.RaiseExceptionIfNecessary
                ' True only when the service actually returned the Boolean.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRapportoVersamentoUACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a byte array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Bytes returned without interpretation.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPacchettoDistribuzioneUACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a byte array, as in GetRapportoVersamentoUA.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Guard before reading.
                Me.RaiseExceptionIfNecessary
                ' Returns the raw bytes.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthorizationAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean result and presence flag in slots 0 and 1.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor recording the base state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property GetAuthorizationAccountingNotesResult() As Boolean
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 reads as False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property GetAuthorizationAccountingNotesResultSpecified() As Boolean
            Get
                ' Check before reading slot 1.
                Me.RaiseExceptionIfNecessary
                ' Tells whether the Boolean in slot 0 was really sent.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetConfigurationAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a ConfigurationAccountingNotes object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConfigurationAccountingNotes
            Get
                ' Error and cancellation check.
                Me.RaiseExceptionIfNecessary
                ' Cast of slot 0 to the configuration type.
                Return CType(Me.results(0),ConfigurationAccountingNotes)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetListAttachmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an AttachmentsResponse array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results with the completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AttachmentsResponse()
            Get
                ' Throws instead of returning for bad completions.
                Me.RaiseExceptionIfNecessary
                ' Array returned by reference; it may be Nothing.
                Return CType(Me.results(0),AttachmentsResponse())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one ElectronicInvoiceResponseFile.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor in the same pattern as the rest.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponseFile
            Get
                ' Checks error and cancellation before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns the file response, or Nothing if slot 0 is empty.
                Return CType(Me.results(0),ElectronicInvoiceResponseFile)
            End Get
        End Property
    End Class
End Namespace
