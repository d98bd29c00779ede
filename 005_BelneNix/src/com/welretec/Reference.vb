' Declares the data types that XmlSerializer maps to and from XML elements in one fixed namespace:
' invoice records with their logs, outcomes and emails, service-consumption data, and a family of
' response envelopes. Each type keeps its state in private fields behind public read/write
' properties that do no checking, so whatever a caller or the incoming XML supplies is kept as
' given. Nullable value properties marked IsNullable travel as nil elements when empty. Plain
' value-type properties fall back to their defaults when an element is absent. StandardResponse
' holds the result code and message that every response subclass inherits, and its XmlInclude list
' is what lets the serializer recognise those subclasses behind a base-typed reference.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace com.welretec
    
    ''' <summary>
    ''' Serializable lets runtime formatters copy the private fields directly. XmlType places the
    ''' type in the service's XML namespace, and an incoming document must use that same namespace
    ''' for its elements to bind. DebuggerStepThrough makes the debugger step over these accessors
    ''' instead of into them. No property sets an element name, so each XML element takes the exact
    ''' property name. Renaming a property therefore changes the wire format.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceLog
        
        ''' <summary>
        ''' The key is text here, while CustomerServicesConsumption and ServiceInfo use Long keys.
        ''' No parsing or format check happens on either get or set.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' This is a non-nullable Integer, so an incoming document without an IdCustomer element
        ''' leaves it at 0 after deserialization. That 0 cannot be told apart from a customer id
        ''' that really is zero.
        ''' </summary>
        Private idCustomerField As Integer
        
        Private customerCodeField As String
        
        ''' <summary>
        ''' A missing IdSdi element deserializes to 0L. Unlike DateReceivedSdi, this field has no
        ''' way to record "not yet known" apart from that zero.
        ''' </summary>
        Private idSdiField As Long
        
        ''' <summary>
        ''' Nullable so that a log entry can exist before any receipt date is known. It pairs with
        ''' the IsNullable flag on its property, so the empty state survives a round trip as Nothing
        ''' rather than turning into a default date.
        ''' </summary>
        Private dateReceivedSdiField As System.Nullable(Of Date)
        
        Private serviceHubField As String
        
        Private uniqueFileNameField As String
        
        Private clientRequestField As String
        
        Private messageField As String
        
        ''' <summary>
        ''' A plain Date, so an entry deserialized without a Date element holds Date.MinValue
        ''' (midnight, 1 January of year 1) rather than an empty value.
        ''' </summary>
        Private dateField As Date
        
        ''' <summary>
        ''' The getter returns the stored reference and the setter assigns it unchecked, so Nothing
        ''' is accepted. A string property carries no IsNullable flag, so Nothing is left out of the
        ''' XML entirely rather than written as a nil element.
        ''' </summary>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property IdCustomer() As Integer
            Get
                Return Me.idCustomerField
            End Get
            Set
                Me.idCustomerField = value
            End Set
        End Property
        
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable set, an empty DateReceivedSdi is still written as an element marked
        ''' xsi:nil, and a nil element reads back as Nothing. The receiving side therefore always
        ''' finds the element, even when there is no date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateReceivedSdi() As System.Nullable(Of Date)
            Get
                Return Me.dateReceivedSdiField
            End Get
            Set
                Me.dateReceivedSdiField = value
            End Set
        End Property
        
        Public Property ServiceHub() As String
            Get
                Return Me.serviceHubField
            End Get
            Set
                Me.serviceHubField = value
            End Set
        End Property
        
        Public Property UniqueFileName() As String
            Get
                Return Me.uniqueFileNameField
            End Get
            Set
                Me.uniqueFileNameField = value
            End Set
        End Property
        
        Public Property ClientRequest() As String
            Get
                Return Me.clientRequestField
            End Get
            Set
                Me.clientRequestField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets are needed because Date is a Visual Basic keyword. The serialized element name
        ''' is still plain Date, matching the same-named property on ElectronicInvoice.
        ''' </summary>
        Public Property [Date]() As Date
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one email record for an invoice. Its only tie to ElectronicInvoice in these types is
    ''' the shared IdSdi value, and no object reference links the two classes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceEmail
        
        Private idField As String
        
        Private securityCodeField As String
        
        Private idSdiField As Long
        
        Private addressField As String
        
        ''' <summary>
        ''' StatusEmail is an enum, so XmlSerializer writes and reads the member's name, not its
        ''' number. When the element is absent, the field keeps the enum's zero value.
        ''' </summary>
        Private statusField As StatusEmail
        
        ''' <summary>
        ''' The array starts as Nothing, and in that state the Log element is omitted. An empty
        ''' array serializes as an empty wrapper element and reads back as an empty array, so
        ''' readers should handle both Nothing and zero length.
        ''' </summary>
        Private logField() As String
        
        ''' <summary>
        ''' Displays is a plain Integer while MaxDisplays is nullable. Nothing here keeps Displays
        ''' at or below MaxDisplays, and a missing Displays element deserializes to 0.
        ''' </summary>
        Private displaysField As Integer
        
        ''' <summary>
        ''' Nothing is distinct from 0 here. For example, MaxDisplays = Nothing serializes as a nil
        ''' element, while MaxDisplays = 0 serializes as an element holding 0, and each reads back
        ''' unchanged.
        ''' </summary>
        Private maxDisplaysField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The expiry date is optional and is not compared with DateCreate or DateDisplay anywhere
        ''' in this class.
        ''' </summary>
        Private dateExpiryField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' DateCreate is the one non-nullable timestamp in this class. A record deserialized
        ''' without it reads Date.MinValue, not Nothing.
        ''' </summary>
        Private dateCreateField As Date
        
        Private dateElabField As System.Nullable(Of Date)
        
        Private dateSendField As System.Nullable(Of Date)
        
        Private dateDisplayField As System.Nullable(Of Date)
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property SecurityCode() As String
            Get
                Return Me.securityCodeField
            End Get
            Set
                Me.securityCodeField = value
            End Set
        End Property
        
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property Status() As StatusEmail
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands out the stored array itself, not a copy. Assigning an element through
        ''' the returned array therefore changes this object's Log directly.
        ''' </summary>
        Public Property Log() As String()
            Get
                Return Me.logField
            End Get
            Set
                Me.logField = value
            End Set
        End Property
        
        Public Property Displays() As Integer
            Get
                Return Me.displaysField
            End Get
            Set
                Me.displaysField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Marked IsNullable, so an unset limit is written as a nil element rather than dropped. A
        ''' reader sees the element either way and must check HasValue before using Value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MaxDisplays() As System.Nullable(Of Integer)
            Get
                Return Me.maxDisplaysField
            End Get
            Set
                Me.maxDisplaysField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateExpiry() As System.Nullable(Of Date)
            Get
                Return Me.dateExpiryField
            End Get
            Set
                Me.dateExpiryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateCreate is not nullable. Comparing it with the nullable dates below means lifting it
        ''' or testing their HasValue first.
        ''' </summary>
        Public Property DateCreate() As Date
            Get
                Return Me.dateCreateField
            End Get
            Set
                Me.dateCreateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateElab, DateSend and DateDisplay are independent optional timestamps. The setters
        ''' enforce no order among them, so a record may, for example, hold a DateDisplay with no
        ''' DateSend.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateElab() As System.Nullable(Of Date)
            Get
                Return Me.dateElabField
            End Get
            Set
                Me.dateElabField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateSend() As System.Nullable(Of Date)
            Get
                Return Me.dateSendField
            End Get
            Set
                Me.dateSendField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateDisplay() As System.Nullable(Of Date)
            Get
                Return Me.dateDisplayField
            End Get
            Set
                Me.dateDisplayField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one outcome record. Several members have the same names as members of
    ''' ElectronicInvoice (IdPdV, IdRdV, DataRdV, DataPdA, StatoConservazione, KeyS3), so values can
    ''' be copied between the two property by property. Because XML element names follow property
    ''' names, the two serialize those values under the same element names.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceOutcome
        
        Private idField As String
        
        Private idTransazioneField As String
        
        ''' <summary>
        ''' The client id is an Integer named IdCliente here but IdCustomer in ElectronicInvoiceLog.
        ''' Code moving data between the two must map the names by hand, because the serializer
        ''' matches elements by name only.
        ''' </summary>
        Private idClienteField As Integer
        
        Private idSdiField As Long
        
        ''' <summary>
        ''' A plain Boolean, so an outcome read without an IsImported element reports False.
        ''' </summary>
        Private isImportedField As Boolean
        
        Private dataCreazioneField As Date
        
        ''' <summary>
        ''' This is a plain Long here, but ElectronicInvoice declares IdSdiEsito as Nullable(Of
        ''' Long). Copying from the invoice needs a HasValue test first, because reading Value on an
        ''' empty nullable throws InvalidOperationException.
        ''' </summary>
        Private idSdiEsitoField As Long
        
        ''' <summary>
        ''' Uses the same enum type as ElectronicInvoice.TipoMessaggioEsito, so values copy across
        ''' without conversion. It is serialized by member name.
        ''' </summary>
        Private tipoMessaggioField As SdiTipoNotificaAR
        
        Private descrizioneMessaggioField As String
        
        Private nomeFileField As String
        
        Private keyS3Field As String
        
        Private codiceField As String
        
        Private descrizioneField As String
        
        Private idPdVField As String
        
        ''' <summary>
        ''' DataPdV, DataRdV and DataPdA are nullable. Each can stay Nothing independently while
        ''' IdPdV or IdRdV already holds text.
        ''' </summary>
        Private dataPdVField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dataRdVField As System.Nullable(Of Date)
        
        Private dataPdAField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The enum field is non-nullable, so it is always serialized. When it was never set, it
        ''' holds the enum's zero value.
        ''' </summary>
        Private statoConservazioneField As StatoArchiviazione
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property IdTransazione() As String
            Get
                Return Me.idTransazioneField
            End Get
            Set
                Me.idTransazioneField = value
            End Set
        End Property
        
        Public Property IdCliente() As Integer
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        Public Property IsImported() As Boolean
            Get
                Return Me.isImportedField
            End Get
            Set
                Me.isImportedField = value
            End Set
        End Property
        
        Public Property DataCreazione() As Date
            Get
                Return Me.dataCreazioneField
            End Get
            Set
                Me.dataCreazioneField = value
            End Set
        End Property
        
        Public Property IdSdiEsito() As Long
            Get
                Return Me.idSdiEsitoField
            End Get
            Set
                Me.idSdiEsitoField = value
            End Set
        End Property
        
        Public Property TipoMessaggio() As SdiTipoNotificaAR
            Get
                Return Me.tipoMessaggioField
            End Get
            Set
                Me.tipoMessaggioField = value
            End Set
        End Property
        
        Public Property DescrizioneMessaggio() As String
            Get
                Return Me.descrizioneMessaggioField
            End Get
            Set
                Me.descrizioneMessaggioField = value
            End Set
        End Property
        
        Public Property NomeFile() As String
            Get
                Return Me.nomeFileField
            End Get
            Set
                Me.nomeFileField = value
            End Set
        End Property
        
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        Public Property Codice() As String
            Get
                Return Me.codiceField
            End Get
            Set
                Me.codiceField = value
            End Set
        End Property
        
        Public Property Descrizione() As String
            Get
                Return Me.descrizioneField
            End Get
            Set
                Me.descrizioneField = value
            End Set
        End Property
        
        Public Property IdPdV() As String
            Get
                Return Me.idPdVField
            End Get
            Set
                Me.idPdVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element here is DataPdV, while ElectronicInvoice calls the same-typed member
        ''' DatePdv. Because element names come from property names, copy code must map one to the
        ''' other explicitly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdV() As System.Nullable(Of Date)
            Get
                Return Me.dataPdVField
            End Get
            Set
                Me.dataPdVField = value
            End Set
        End Property
        
        Public Property IdRdV() As String
            Get
                Return Me.idRdVField
            End Get
            Set
                Me.idRdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRdV() As System.Nullable(Of Date)
            Get
                Return Me.dataRdVField
            End Get
            Set
                Me.dataRdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdA() As System.Nullable(Of Date)
            Get
                Return Me.dataPdAField
            End Get
            Set
                Me.dataPdAField = value
            End Set
        End Property
        
        Public Property StatoConservazione() As StatoArchiviazione
            Get
                Return Me.statoConservazioneField
            End Get
            Set
                Me.statoConservazioneField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one consumption or credit line for a client service. It has no logic, so any relation
    ''' between cost, credit, used credit and remaining credit is whatever the code that fills it
    ''' supplies.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CustomerServicesConsumption
        
        ''' <summary>
        ''' This key is a Long, unlike the String keys of the invoice-related classes above.
        ''' </summary>
        Private idField As Long
        
        Private idServizioField As Integer
        
        Private descrizioneField As String
        
        Private idClienteField As Integer
        
        ''' <summary>
        ''' Decimal keeps exact base-10 amounts. For example, 0.1D + 0.2D equals 0.3D exactly, which
        ''' a Double would not, so sums of Costo values do not drift.
        ''' </summary>
        Private costoField As Decimal
        
        Private creditoField As Decimal
        
        ''' <summary>
        ''' CreditoUsato and CreditoResiduo are nullable and are never computed from Credito. With
        ''' Credito = 100 and CreditoUsato = 30, CreditoResiduo stays Nothing unless someone assigns
        ''' 70.
        ''' </summary>
        Private creditoUsatoField As System.Nullable(Of Decimal)
        
        Private creditoResiduoField As System.Nullable(Of Decimal)
        
        Private dataCreditoField As Date
        
        ''' <summary>
        ''' A plain Boolean, so a record deserialized without Attivo reads False.
        ''' </summary>
        Private attivoField As Boolean
        
        Private noteField As String
        
        Private utenteField As String
        
        ''' <summary>
        ''' Both audit dates are non-nullable. A missing element yields Date.MinValue, and nothing
        ''' here updates DataModifica when another property changes.
        ''' </summary>
        Private dataCreazioneField As Date
        
        Private dataModificaField As Date
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property IdServizio() As Integer
            Get
                Return Me.idServizioField
            End Get
            Set
                Me.idServizioField = value
            End Set
        End Property
        
        Public Property Descrizione() As String
            Get
                Return Me.descrizioneField
            End Get
            Set
                Me.descrizioneField = value
            End Set
        End Property
        
        Public Property IdCliente() As Integer
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        Public Property Costo() As Decimal
            Get
                Return Me.costoField
            End Get
            Set
                Me.costoField = value
            End Set
        End Property
        
        Public Property Credito() As Decimal
            Get
                Return Me.creditoField
            End Get
            Set
                Me.creditoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditoUsato() As System.Nullable(Of Decimal)
            Get
                Return Me.creditoUsatoField
            End Get
            Set
                Me.creditoUsatoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CreditoResiduo() As System.Nullable(Of Decimal)
            Get
                Return Me.creditoResiduoField
            End Get
            Set
                Me.creditoResiduoField = value
            End Set
        End Property
        
        Public Property DataCredito() As Date
            Get
                Return Me.dataCreditoField
            End Get
            Set
                Me.dataCreditoField = value
            End Set
        End Property
        
        Public Property Attivo() As Boolean
            Get
                Return Me.attivoField
            End Get
            Set
                Me.attivoField = value
            End Set
        End Property
        
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        Public Property Utente() As String
            Get
                Return Me.utenteField
            End Get
            Set
                Me.utenteField = value
            End Set
        End Property
        
        Public Property DataCreazione() As Date
            Get
                Return Me.dataCreazioneField
            End Get
            Set
                Me.dataCreazioneField = value
            End Set
        End Property
        
        Public Property DataModifica() As Date
            Get
                Return Me.dataModificaField
            End Get
            Set
                Me.dataModificaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one service with a mode and an optional activation and expiry window. No check
    ''' ties ExpiryDate to ActivationDate, so an expiry earlier than the activation is stored as
    ''' given.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ServiceInfo
        
        Private idField As Long
        
        ''' <summary>
        ''' ServiceMode is an enum written by member name. An absent Mode element leaves the enum's
        ''' zero value.
        ''' </summary>
        Private modeField As ServiceMode
        
        Private activationDateField As System.Nullable(Of Date)
        
        Private expiryDateField As System.Nullable(Of Date)
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Mode() As ServiceMode
            Get
                Return Me.modeField
            End Get
            Set
                Me.modeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ActivationDate() As System.Nullable(Of Date)
            Get
                Return Me.activationDateField
            End Get
            Set
                Me.activationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExpiryDate() As System.Nullable(Of Date)
            Get
                Return Me.expiryDateField
            End Get
            Set
                Me.expiryDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups one ServiceInfo with the consumption lines that belong to it. This is the only class
    ''' in this group whose properties hold other classes from this namespace.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CustomerDataConsumption
        
        ''' <summary>
        ''' When Service is Nothing, the Service element is left out and reads back as Nothing, so
        ''' callers should test it before reading Id or Mode.
        ''' </summary>
        Private serviceField As ServiceInfo
        
        Private customerServicesConsumptionsField() As CustomerServicesConsumption
        
        Public Property Service() As ServiceInfo
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' By default the array is written as a CustomerServicesConsumptions wrapper element
        ''' holding one child element per item, each named after the item type. The getter returns
        ''' the live array, not a copy.
        ''' </summary>
        Public Property CustomerServicesConsumptions() As CustomerServicesConsumption()
            Get
                Return Me.customerServicesConsumptionsField
            End Get
            Set
                Me.customerServicesConsumptionsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The widest record in this group. It flattens identifiers, file names, party data, storage
    ''' fields, outcome fields and email counters into one object with no nested types, so every
    ''' value is a direct property and is serialized as a direct child element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoice
        
        Private idField As String
        
        Private idSdiField As Long
        
        Private dataRicezioneSdiField As System.Nullable(Of Date)
        
        Private idClienteField As Integer
        
        ''' <summary>
        ''' IdServizioCliente is a Long while IdServizio is an Integer. Assigning one to the other
        ''' needs an explicit conversion, and narrowing Long to Integer throws OverflowException
        ''' above Integer.MaxValue.
        ''' </summary>
        Private idServizioClienteField As Long
        
        Private idServizioField As Integer
        
        ''' <summary>
        ''' The package id is the one nullable Long among the identifiers above. An invoice outside
        ''' any package keeps Nothing, which is written as a nil element.
        ''' </summary>
        Private idPacchettoField As System.Nullable(Of Long)
        
        Private idTransactionField As String
        
        Private hashZipField As String
        
        Private percorsoLocaleField As String
        
        Private keyS3Field As String
        
        Private nomeFileOriginaleZipField As String
        
        Private nomeFileUIDZipField As String
        
        Private nomeFileOriginaleFatturaPAField As String
        
        Private nomeFileUIDFatturaPAField As String
        
        Private progressivoInvioField As String
        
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
        ''' DataFattura is text, not a Date. Whatever string is assigned is serialized verbatim,
        ''' with no parsing or format check, unlike the typed [Date] property that follows.
        ''' </summary>
        Private dataFatturaField As String
        
        Private dateField As Date
        
        Private idPdVField As String
        
        ''' <summary>
        ''' The field and its property are spelled DatePdv, while ElectronicInvoiceOutcome uses
        ''' DataPdV. The XML element names differ accordingly.
        ''' </summary>
        Private datePdvField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dataRdVField As System.Nullable(Of Date)
        
        Private dataPdAField As System.Nullable(Of Date)
        
        Private statoConservazioneField As StatoArchiviazione
        
        Private idEsitoField As String
        
        Private dataEsitoField As System.Nullable(Of Date)
        
        Private messaggioEsitoField As String
        
        ''' <summary>
        ''' Nullable here but a plain Long on ElectronicInvoiceOutcome. An invoice with no outcome
        ''' yet can therefore carry Nothing rather than 0.
        ''' </summary>
        Private idSdiEsitoField As System.Nullable(Of Long)
        
        Private keyS3EsitoField As String
        
        Private nomeFileEsitoField As String
        
        ''' <summary>
        ''' The outcome message type is not nullable, so it is always serialized, even while IdEsito
        ''' and DataEsito are still empty. An unset value is the enum's zero member.
        ''' </summary>
        Private tipoMessaggioEsitoField As SdiTipoNotificaAR
        
        Private tipoDocumentoField As String
        
        ''' <summary>
        ''' The three states True, False and Nothing each survive serialization. Nothing travels as
        ''' a nil element.
        ''' </summary>
        Private isSignedDraftField As System.Nullable(Of Boolean)
        
        Private proformaField As Boolean
        
        Private hashFatturaField As String
        
        Private invioIdUtenteField As String
        
        Private invioCodiceFiscaleField As String
        
        ''' <summary>
        ''' The field and property keep the spelling Applicatione. That spelling becomes the XML
        ''' element name, so correcting it would stop values from binding to the other side.
        ''' </summary>
        Private invioApplicationeField As String
        
        Private isImportedField As Boolean
        
        ''' <summary>
        ''' SendEmail and EmailErrors are nullable counts. Nothing, written as nil, is kept distinct
        ''' from 0.
        ''' </summary>
        Private sendEmailField As System.Nullable(Of Integer)
        
        Private emailErrorsField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Both state members are free text. No enum or check limits their values here.
        ''' </summary>
        Private electronicInvoiceStateField As String
        
        Private stateDataProcessingField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRicezioneSdi() As System.Nullable(Of Date)
            Get
                Return Me.dataRicezioneSdiField
            End Get
            Set
                Me.dataRicezioneSdiField = value
            End Set
        End Property
        
        Public Property IdCliente() As Integer
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        Public Property IdServizioCliente() As Long
            Get
                Return Me.idServizioClienteField
            End Get
            Set
                Me.idServizioClienteField = value
            End Set
        End Property
        
        Public Property IdServizio() As Integer
            Get
                Return Me.idServizioField
            End Get
            Set
                Me.idServizioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdPacchetto() As System.Nullable(Of Long)
            Get
                Return Me.idPacchettoField
            End Get
            Set
                Me.idPacchettoField = value
            End Set
        End Property
        
        Public Property IdTransaction() As String
            Get
                Return Me.idTransactionField
            End Get
            Set
                Me.idTransactionField = value
            End Set
        End Property
        
        Public Property HashZip() As String
            Get
                Return Me.hashZipField
            End Get
            Set
                Me.hashZipField = value
            End Set
        End Property
        
        Public Property PercorsoLocale() As String
            Get
                Return Me.percorsoLocaleField
            End Get
            Set
                Me.percorsoLocaleField = value
            End Set
        End Property
        
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        Public Property NomeFileOriginaleZip() As String
            Get
                Return Me.nomeFileOriginaleZipField
            End Get
            Set
                Me.nomeFileOriginaleZipField = value
            End Set
        End Property
        
        Public Property NomeFileUIDZip() As String
            Get
                Return Me.nomeFileUIDZipField
            End Get
            Set
                Me.nomeFileUIDZipField = value
            End Set
        End Property
        
        Public Property NomeFileOriginaleFatturaPA() As String
            Get
                Return Me.nomeFileOriginaleFatturaPAField
            End Get
            Set
                Me.nomeFileOriginaleFatturaPAField = value
            End Set
        End Property
        
        Public Property NomeFileUIDFatturaPA() As String
            Get
                Return Me.nomeFileUIDFatturaPAField
            End Get
            Set
                Me.nomeFileUIDFatturaPAField = value
            End Set
        End Property
        
        Public Property ProgressivoInvio() As String
            Get
                Return Me.progressivoInvioField
            End Get
            Set
                Me.progressivoInvioField = value
            End Set
        End Property
        
        Public Property FormatoTrasmissione() As String
            Get
                Return Me.formatoTrasmissioneField
            End Get
            Set
                Me.formatoTrasmissioneField = value
            End Set
        End Property
        
        Public Property CodiceTrasmittente() As String
            Get
                Return Me.codiceTrasmittenteField
            End Get
            Set
                Me.codiceTrasmittenteField = value
            End Set
        End Property
        
        Public Property CodicePaeseTrasmittente() As String
            Get
                Return Me.codicePaeseTrasmittenteField
            End Get
            Set
                Me.codicePaeseTrasmittenteField = value
            End Set
        End Property
        
        Public Property ContattiTrasmittente() As String
            Get
                Return Me.contattiTrasmittenteField
            End Get
            Set
                Me.contattiTrasmittenteField = value
            End Set
        End Property
        
        Public Property AnagraficaTrasmittente() As String
            Get
                Return Me.anagraficaTrasmittenteField
            End Get
            Set
                Me.anagraficaTrasmittenteField = value
            End Set
        End Property
        
        Public Property CodiceDestinatario() As String
            Get
                Return Me.codiceDestinatarioField
            End Get
            Set
                Me.codiceDestinatarioField = value
            End Set
        End Property
        
        Public Property AnagraficaDestinatario() As String
            Get
                Return Me.anagraficaDestinatarioField
            End Get
            Set
                Me.anagraficaDestinatarioField = value
            End Set
        End Property
        
        Public Property PartitaIvaDestinatario() As String
            Get
                Return Me.partitaIvaDestinatarioField
            End Get
            Set
                Me.partitaIvaDestinatarioField = value
            End Set
        End Property
        
        Public Property CodiceFiscaleDestinatario() As String
            Get
                Return Me.codiceFiscaleDestinatarioField
            End Get
            Set
                Me.codiceFiscaleDestinatarioField = value
            End Set
        End Property
        
        Public Property PartitaIvaPrestatore() As String
            Get
                Return Me.partitaIvaPrestatoreField
            End Get
            Set
                Me.partitaIvaPrestatoreField = value
            End Set
        End Property
        
        Public Property CodiceFiscalePrestatore() As String
            Get
                Return Me.codiceFiscalePrestatoreField
            End Get
            Set
                Me.codiceFiscalePrestatoreField = value
            End Set
        End Property
        
        Public Property DenominazionePrestatore() As String
            Get
                Return Me.denominazionePrestatoreField
            End Get
            Set
                Me.denominazionePrestatoreField = value
            End Set
        End Property
        
        Public Property NumeroFattura() As String
            Get
                Return Me.numeroFatturaField
            End Get
            Set
                Me.numeroFatturaField = value
            End Set
        End Property
        
        Public Property DataFattura() As String
            Get
                Return Me.dataFatturaField
            End Get
            Set
                Me.dataFatturaField = value
            End Set
        End Property
        
        Public Property [Date]() As Date
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property IdPdV() As String
            Get
                Return Me.idPdVField
            End Get
            Set
                Me.idPdVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Marked IsNullable like the other optional dates. An unset DatePdv appears as a nil
        ''' DatePdv element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatePdv() As System.Nullable(Of Date)
            Get
                Return Me.datePdvField
            End Get
            Set
                Me.datePdvField = value
            End Set
        End Property
        
        Public Property IdRdV() As String
            Get
                Return Me.idRdVField
            End Get
            Set
                Me.idRdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRdV() As System.Nullable(Of Date)
            Get
                Return Me.dataRdVField
            End Get
            Set
                Me.dataRdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdA() As System.Nullable(Of Date)
            Get
                Return Me.dataPdAField
            End Get
            Set
                Me.dataPdAField = value
            End Set
        End Property
        
        Public Property StatoConservazione() As StatoArchiviazione
            Get
                Return Me.statoConservazioneField
            End Get
            Set
                Me.statoConservazioneField = value
            End Set
        End Property
        
        Public Property IdEsito() As String
            Get
                Return Me.idEsitoField
            End Get
            Set
                Me.idEsitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataEsito() As System.Nullable(Of Date)
            Get
                Return Me.dataEsitoField
            End Get
            Set
                Me.dataEsitoField = value
            End Set
        End Property
        
        Public Property MessaggioEsito() As String
            Get
                Return Me.messaggioEsitoField
            End Get
            Set
                Me.messaggioEsitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable, an invoice that has no outcome id sends a nil IdSdiEsito element rather
        ''' than a 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdiEsito() As System.Nullable(Of Long)
            Get
                Return Me.idSdiEsitoField
            End Get
            Set
                Me.idSdiEsitoField = value
            End Set
        End Property
        
        Public Property KeyS3Esito() As String
            Get
                Return Me.keyS3EsitoField
            End Get
            Set
                Me.keyS3EsitoField = value
            End Set
        End Property
        
        Public Property NomeFileEsito() As String
            Get
                Return Me.nomeFileEsitoField
            End Get
            Set
                Me.nomeFileEsitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The type is shared with ElectronicInvoiceOutcome.TipoMessaggio, so the two members can
        ''' be assigned to each other directly.
        ''' </summary>
        Public Property TipoMessaggioEsito() As SdiTipoNotificaAR
            Get
                Return Me.tipoMessaggioEsitoField
            End Get
            Set
                Me.tipoMessaggioEsitoField = value
            End Set
        End Property
        
        Public Property TipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsSignedDraft is tri-state. In Visual Basic, If inv.IsSignedDraft Then takes the Else
        ''' branch for Nothing as well as for False, so code that must tell the two apart should
        ''' test HasValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsSignedDraft() As System.Nullable(Of Boolean)
            Get
                Return Me.isSignedDraftField
            End Get
            Set
                Me.isSignedDraftField = value
            End Set
        End Property
        
        Public Property Proforma() As Boolean
            Get
                Return Me.proformaField
            End Get
            Set
                Me.proformaField = value
            End Set
        End Property
        
        Public Property HashFattura() As String
            Get
                Return Me.hashFatturaField
            End Get
            Set
                Me.hashFatturaField = value
            End Set
        End Property
        
        Public Property InvioIdUtente() As String
            Get
                Return Me.invioIdUtenteField
            End Get
            Set
                Me.invioIdUtenteField = value
            End Set
        End Property
        
        Public Property InvioCodiceFiscale() As String
            Get
                Return Me.invioCodiceFiscaleField
            End Get
            Set
                Me.invioCodiceFiscaleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is the element name. Keep the Applicatione spelling unless the other
        ''' side of the exchange changes with it.
        ''' </summary>
        Public Property InvioApplicatione() As String
            Get
                Return Me.invioApplicationeField
            End Get
            Set
                Me.invioApplicationeField = value
            End Set
        End Property
        
        Public Property IsImported() As Boolean
            Get
                Return Me.isImportedField
            End Get
            Set
                Me.isImportedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SendEmail() As System.Nullable(Of Integer)
            Get
                Return Me.sendEmailField
            End Get
            Set
                Me.sendEmailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EmailErrors() As System.Nullable(Of Integer)
            Get
                Return Me.emailErrorsField
            End Get
            Set
                Me.emailErrorsField = value
            End Set
        End Property
        
        Public Property ElectronicInvoiceState() As String
            Get
                Return Me.electronicInvoiceStateField
            End Get
            Set
                Me.electronicInvoiceStateField = value
            End Set
        End Property
        
        Public Property StateDataProcessing() As String
            Get
                Return Me.stateDataProcessingField
            End Get
            Set
                Me.stateDataProcessingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each XmlInclude names a subclass that the serializer must know when a StandardResponse-typed
    ''' member or parameter holds a derived instance, which it marks with xsi:type. A new subclass
    ''' must be listed here too. Otherwise, serializing it through a base reference, or reading an
    ''' xsi:type that names it, fails with InvalidOperationException.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceLogResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceEmailResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceOutcomeResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceLegalStorageStatusResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TemplateResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoicesLegalStorageStatusResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FirmatarioResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FolderS3StorageReplicaResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CodiciUfficioResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RecipientCodeChecklistsResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FileResponseInvoiceEmail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TemplateViewerResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AuthorizationResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoicePdfResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceStateCountersResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceCountersResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceCounterAnomaliesResponse))>  _
    Public Class StandardResponse
        
        ''' <summary>
        ''' ResultCode is an enum written by member name. An absent element leaves its zero value,
        ''' which may not match what the other side meant.
        ''' </summary>
        Private resultCodeField As ResultCode
        
        Private resultMessageField As String
        
        ''' <summary>
        ''' The property has the same name as its enum type, which Visual Basic allows. Inside this
        ''' class, the name in the As clause still resolves to the enum type.
        ''' </summary>
        Public Property ResultCode() As ResultCode
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The message is free text and may be Nothing. In that case, having no IsNullable flag, it
        ''' is omitted from the XML.
        ''' </summary>
        Public Property ResultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The derived response adds one array to the inherited ResultCode and ResultMessage. The
    ''' serializer writes the inherited elements before Results.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceStateCountersResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Starts as Nothing. An absent Results element reads back as Nothing, and an empty wrapper
        ''' element reads back as a zero-length array, so callers should check for both before
        ''' iterating.
        ''' </summary>
        Private resultsField() As ElectronicInvoiceStateCountersAllData
        
        Public Property Results() As ElectronicInvoiceStateCountersAllData()
            Get
                Return Me.resultsField
            End Get
            Set
                Me.resultsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the anomaly list next to the inherited result fields. Like the other arrays here, it
    ''' is returned by reference, so editing an element changes this response.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCounterAnomaliesResponse
        Inherits StandardResponse
        
        Private electronicInvoiceCounterAnomaliesField() As ElectronicInvoiceCounterAnomaliesData
        
        Public Property ElectronicInvoiceCounterAnomalies() As ElectronicInvoiceCounterAnomaliesData()
            Get
                Return Me.electronicInvoiceCounterAnomaliesField
            End Get
            Set
                Me.electronicInvoiceCounterAnomaliesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the anomalies response but with ElectronicInvoiceCountersData items. The
    ''' wrapper element name is the property name, ElectronicInvoiceCounters.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCountersResponse
        Inherits StandardResponse
        
        Private electronicInvoiceCountersField() As ElectronicInvoiceCountersData
        
        Public Property ElectronicInvoiceCounters() As ElectronicInvoiceCountersData()
            Get
                Return Me.electronicInvoiceCountersField
            End Get
            Set
                Me.electronicInvoiceCountersField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the counter responses, this carries one nested TemplateViewer object rather than an
    ''' array. When that object is Nothing, its element is omitted.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TemplateViewerResponse
        Inherits StandardResponse
        
        Private templateViewerField As TemplateViewer
        
        Public Property TemplateViewer() As TemplateViewer
            Get
                Return Me.templateViewerField
            End Get
            Set
                Me.templateViewerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Authorization is a nullable Boolean with IsNullable, so a nil element reads back as Nothing.
    ''' In Visual Basic, If resp.Authorization Then skips the Then branch for Nothing just as for
    ''' False, so test HasValue where the two must differ.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AuthorizationResponse
        Inherits StandardResponse
        
        Private authorizationField As System.Nullable(Of Boolean)
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Authorization() As System.Nullable(Of Boolean)
            Get
                Return Me.authorizationField
            End Get
            Set
                Me.authorizationField = value
            End Set
        End Property
    End Class
End Namespace
