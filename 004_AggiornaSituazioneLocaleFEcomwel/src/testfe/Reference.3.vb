' Defines the classes that carry data in this service's XML messages. Each class is a set of
' private fields behind public get/set properties, and XmlSerializer reads and writes those
' properties by name under the namespace set on each type. No accessor checks or changes a value,
' so what a caller assigns is sent unchanged, and what is received is stored unchanged. Some
' classes nest others: InvoiceMode and TemplateFilter hold Invoice objects, and
' CustomerDataConsumption holds one ServiceInfo plus an array of CustomerServicesConsumption.
' Every Nullable property is marked IsNullable, while plain value-type properties are always
' written, even at their default; Option Strict Off allows implicit narrowing and late binding in
' this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    ''' <summary>
    ''' Because InvoiceMode inherits Invoice, its XML holds all of Invoice's elements first, then
    ''' Mode, ExtractionP7M and HistoricalInvoice. Any code that accepts an Invoice also accepts an
    ''' InvoiceMode.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class InvoiceMode
        Inherits Invoice
        
        Private modeField As ModeFile
        
        ''' <summary>
        ''' This Boolean has no Nullable wrapper. It is always written, and an object that was never
        ''' set sends False, the same as one set to False on purpose.
        ''' </summary>
        Private extractionP7MField As Boolean
        
        ''' <summary>
        ''' Invoice is a class, since InvoiceMode inherits from it, so this field holds a reference.
        ''' The setter keeps the caller's object, not a copy, and a Nothing value leaves the
        ''' HistoricalInvoice element out of the XML.
        ''' </summary>
        Private historicalInvoiceField As Invoice
        
        Public Property Mode() As ModeFile
            Get
                Return Me.modeField
            End Get
            Set
                Me.modeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The class does not link ExtractionP7M to Mode; any pair of values is accepted and
        ''' stored.
        ''' </summary>
        Public Property ExtractionP7M() As Boolean
            Get
                Return Me.extractionP7MField
            End Get
            Set
                Me.extractionP7MField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The nested invoice serializes as its own element inside this one. Setting it to the same
        ''' object as the outer instance would give the serializer a reference cycle.
        ''' </summary>
        Public Property HistoricalInvoice() As Invoice
            Get
                Return Me.historicalInvoiceField
            End Get
            Set
                Me.historicalInvoiceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a customer code with an Invoice. Both are reference values, so either can be left
    ''' Nothing, and its element is then left out of the XML, not sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class TemplateFilter
        
        ''' <summary>
        ''' A Nothing string drops the element, while an empty string writes an empty element. A
        ''' reader receives these as two different values.
        ''' </summary>
        Private customerCodeField As String
        
        Private invoiceField As Invoice
        
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as its type. Inside this class, As Invoice still binds to
        ''' the type, and the element in the XML is also named Invoice.
        ''' </summary>
        Public Property Invoice() As Invoice
            Get
                Return Me.invoiceField
            End Get
            Set
                Me.invoiceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a username and a password stored as raw bytes, not text. Changing either one does not
    ''' affect the other, and the class checks neither.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class AuthUser
        
        Private usernameField As String
        
        ''' <summary>
        ''' Arrays are reference types, so the field stores the caller's array itself. Later changes
        ''' the caller makes to that array show through Password.
        ''' </summary>
        Private passwordField() As Byte
        
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' base64Binary tells XmlSerializer to write the bytes as base64 text. For example, the
        ''' three bytes 1, 2 and 3 become the text AQID. A Nothing array leaves the element out,
        ''' while an empty array writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Password() As Byte()
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one attachment, along with its PdV, RdV and PdA steps. Most identifiers and dates
    ''' here are Nullable. StatusLegalStorage and AttachmentKbSize are plain numbers, so they are
    ''' always present and read 0 when the message had no value for them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class AttachmentsResponse
        
        ''' <summary>
        ''' Nullable(Of TipoFattura) compiles only if TipoFattura is a value type. Nothing here
        ''' means the message held a nil element or no element at all.
        ''' </summary>
        Private invoiceTypeField As System.Nullable(Of TipoFattura)
        
        Private idSdiField As System.Nullable(Of Long)
        
        Private bodyNumberField As System.Nullable(Of Integer)
        
        Private keyS3Field As String
        
        Private fileNameField As String
        
        Private fileDescriptionField As String
        
        Private uploadDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Unlike the StatoConservazione members of the status and outcome classes, this status is
        ''' a raw Integer. Moving data between these classes needs an explicit conversion.
        ''' </summary>
        Private statusLegalStorageField As Integer
        
        Private idDocumentField As String
        
        Private idPdVField As String
        
        Private datePdVField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dateRdVField As System.Nullable(Of Date)
        
        Private datePdAField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The value is a Long kept as given. No byte-to-kilobyte conversion or rounding happens in
        ''' this class.
        ''' </summary>
        Private attachmentKbSizeField As Long
        
        ''' <summary>
        ''' With IsNullable true, a Nothing value is written as an element flagged xsi:nil="true"
        ''' and is not left out. A reader can therefore tell "known to be empty" from "never sent".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InvoiceType() As System.Nullable(Of TipoFattura)
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long holds identifiers up to 9,223,372,036,854,775,807. Assigning a larger Decimal or
        ''' Double is allowed under Option Strict Off, but fails with an overflow at run time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdi() As System.Nullable(Of Long)
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing is not the same as 0 here. A zero body number serializes as 0, while Nothing
        ''' serializes as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BodyNumber() As System.Nullable(Of Integer)
            Get
                Return Me.bodyNumberField
            End Get
            Set
                Me.bodyNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This plain string is stored as given. The class does not check its format against
        ''' FileName or IdDocument.
        ''' </summary>
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        Public Property FileDescription() As String
            Get
                Return Me.fileDescriptionField
            End Get
            Set
                Me.fileDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date values are written as xs:dateTime text. Whether a time zone suffix is added depends
        ''' on the Date's Kind, so the same clock time can serialize differently depending on how it
        ''' was created.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UploadDate() As System.Nullable(Of Date)
            Get
                Return Me.uploadDateField
            End Get
            Set
                Me.uploadDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This Integer is always serialized. An instance whose status was never set sends 0.
        ''' </summary>
        Public Property StatusLegalStorage() As Integer
            Get
                Return Me.statusLegalStorageField
            End Get
            Set
                Me.statusLegalStorageField = value
            End Set
        End Property
        
        Public Property IdDocument() As String
            Get
                Return Me.idDocumentField
            End Get
            Set
                Me.idDocumentField = value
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
        ''' PdV and RdV each have an id string next to their date, while PdA has only a date. The
        ''' class keeps no order among the three dates.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatePdV() As System.Nullable(Of Date)
            Get
                Return Me.datePdVField
            End Get
            Set
                Me.datePdVField = value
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
        Public Property DateRdV() As System.Nullable(Of Date)
            Get
                Return Me.dateRdVField
            End Get
            Set
                Me.dateRdVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with DatePdV and DateRdV, Nothing is sent as nil. Nothing here requires a later
        ''' step's date to be set only after an earlier one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatePdA() As System.Nullable(Of Date)
            Get
                Return Me.datePdAField
            End Get
            Set
                Me.datePdAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This Long is always written, with 0 when unset. It is independent of any byte content,
        ''' since this class carries no file bytes.
        ''' </summary>
        Public Property AttachmentKbSize() As Long
            Get
                Return Me.attachmentKbSizeField
            End Get
            Set
                Me.attachmentKbSizeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds an input code next to the code it maps to. The class does no mapping itself; it only
    ''' carries both strings so the receiver can compare them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class RecipientCodeConversion
        
        Private originalRecipientCodeField As String
        
        Private normalizedOfficeCodeField As String
        
        ''' <summary>
        ''' The value is kept exactly as assigned, including case and surrounding spaces. Any
        ''' comparison with NormalizedOfficeCode therefore sees the raw value.
        ''' </summary>
        Public Property OriginalRecipientCode() As String
            Get
                Return Me.originalRecipientCodeField
            End Get
            Set
                Me.originalRecipientCodeField = value
            End Set
        End Property
        
        Public Property NormalizedOfficeCode() As String
            Get
                Return Me.normalizedOfficeCodeField
            End Get
            Set
                Me.normalizedOfficeCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a code, a text and a Boolean. Riservato is always written, so False cannot be told
    ''' apart from a flag the sender never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CodiceUfficio
        
        Private codiceField As String
        
        Private descrizioneField As String
        
        Private riservatoField As Boolean
        
        ''' <summary>
        ''' As a reference-typed string, a Nothing Codice leaves its element out of the XML, while
        ''' Riservato is still written.
        ''' </summary>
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
        
        Public Property Riservato() As Boolean
            Get
                Return Me.riservatoField
            End Get
            Set
                Me.riservatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a file's type, name, description and bytes in one object. Content travels inline as
    ''' base64, so it takes about four characters for every three bytes. For example, 3,000 bytes
    ''' become 4,000 characters of XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ElectronicInvoiceResponseFile
        
        ''' <summary>
        ''' Type is stored as given; no check ties it to the extension in Filename.
        ''' </summary>
        Private typeField As TipoFile
        
        Private filenameField As String
        
        ''' <summary>
        ''' The setter stores the caller's array by reference. Changing the array after assigning it
        ''' changes what gets serialized.
        ''' </summary>
        Private contentField() As Byte
        
        Private descriptionField As String
        
        Public Property Type() As TipoFile
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like AuthUser.Password, this is marked base64Binary, so a Nothing array drops the
        ''' Content element and a zero-length array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Content() As Byte()
            Get
                Return Me.contentField
            End Get
            Set
                Me.contentField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one document in storage. IdSdi and DataSdi are plain value types and always
    ''' written, while IdSdiEsito is Nullable. A status can therefore lack an outcome id but always
    ''' sends an IdSdi, which is 0 if unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ElectronicInvoiceLegalStorageStatus
        
        Private idField As String
        
        Private tipoDocumentoField As TipoDocumento
        
        ''' <summary>
        ''' A non-nullable Long. Deserializing a message without this element leaves it at 0, and no
        ''' error is raised.
        ''' </summary>
        Private idSdiField As Long
        
        Private idSdiEsitoField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' A non-nullable Date. Left unset, it holds Date.MinValue and is sent as
        ''' 0001-01-01T00:00:00, which a receiver may not treat as "no date".
        ''' </summary>
        Private dataSdiField As Date
        
        Private nomeFileField As String
        
        Private descrizioneField As String
        
        Private idPdVField As String
        
        Private dataPdVField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dataRdVField As System.Nullable(Of Date)
        
        Private dataPdAField As System.Nullable(Of Date)
        
        Private statoConservazioneField As StatoArchiviazione
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property TipoDocumento() As TipoDocumento
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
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
        ''' This is Nullable here, but ElectronicInvoiceOutcome declares IdSdiEsito as a plain Long.
        ''' Copying from this class to that one needs a rule for the Nothing case.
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
        
        Public Property DataSdi() As Date
            Get
                Return Me.dataSdiField
            End Get
            Set
                Me.dataSdiField = value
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
        ''' This date matches DatePdV in AttachmentsResponse and DataPdV in ElectronicInvoiceOutcome
        ''' by its position in the member list, but the XML element names differ.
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
        
        ''' <summary>
        ''' This property has the same type and name as in ElectronicInvoiceOutcome, so values can
        ''' be copied directly between the two classes.
        ''' </summary>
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
    ''' One log entry: who it concerns (IdCustomer, CustomerCode), which document (IdSdi,
    ''' UniqueFileName), the request and message text, and when. Only DateReceivedSdi is Nullable;
    ''' Date is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ElectronicInvoiceLog
        
        Private idField As String
        
        ''' <summary>
        ''' The integer customer id and the CustomerCode string are separate fields. The class does
        ''' not keep them consistent with each other.
        ''' </summary>
        Private idCustomerField As Integer
        
        Private customerCodeField As String
        
        Private idSdiField As Long
        
        Private dateReceivedSdiField As System.Nullable(Of Date)
        
        Private serviceHubField As String
        
        Private uniqueFileNameField As String
        
        ''' <summary>
        ''' The text is stored raw. XmlSerializer escapes characters such as less-than and ampersand
        ''' when writing, so request text that contains XML survives the round trip.
        ''' </summary>
        Private clientRequestField As String
        
        Private messageField As String
        
        Private dateField As Date
        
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
        ''' A nil value here means no receive time was recorded. Date, by contrast, always holds a
        ''' value, which is Date.MinValue if unset.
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
        ''' The brackets escape the VB keyword Date. Both the property and its XML element are named
        ''' Date.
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
    ''' Tracks one email: address, security code, status, a log, a display counter with an optional
    ''' cap, and creation, processing, send, display and expiry times. Only DateCreate among those
    ''' times is non-nullable. The class does not compare Displays with MaxDisplays or DateExpiry
    ''' with any clock, so a count above the cap is accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ElectronicInvoiceEmail
        
        Private idField As String
        
        Private securityCodeField As String
        
        Private idSdiField As Long
        
        Private addressField As String
        
        Private statusField As StatusEmail
        
        ''' <summary>
        ''' A string array is written as a Log element with one child element named string per
        ''' entry, so two entries give two string children. Nothing leaves Log out, and an empty
        ''' array writes an empty Log element.
        ''' </summary>
        Private logField() As String
        
        ''' <summary>
        ''' This plain Integer starts at 0. The class has no increment method; callers set the new
        ''' count directly.
        ''' </summary>
        Private displaysField As Integer
        
        Private maxDisplaysField As System.Nullable(Of Integer)
        
        Private dateExpiryField As System.Nullable(Of Date)
        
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
        ''' Nothing means no cap was given, and 0 is a separate value that is sent as 0. This class
        ''' does not decide which of the two means "unlimited".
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
        ''' As the only non-nullable timestamp here, it is always written, as Date.MinValue if the
        ''' creator never set it.
        ''' </summary>
        Public Property DateCreate() As Date
            Get
                Return Me.dateCreateField
            End Get
            Set
                Me.dateCreateField = value
            End Set
        End Property
        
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
    ''' One outcome notification for a document. Its storage members match those of
    ''' ElectronicInvoiceLegalStorageStatus, but here IdSdiEsito is a plain Long, so an outcome
    ''' always carries a number (0 when unset), not nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ElectronicInvoiceOutcome
        
        Private idField As String
        
        Private idTransazioneField As String
        
        ''' <summary>
        ''' IdCliente is a plain Integer, while ElectronicInvoiceLog uses IdCustomer for what its
        ''' name suggests is the same role. Mapping between the two classes must pair these members
        ''' by hand.
        ''' </summary>
        Private idClienteField As Integer
        
        Private idSdiField As Long
        
        ''' <summary>
        ''' This Boolean is always serialized. The class itself never sets it, so it changes only
        ''' when a caller or incoming XML assigns it.
        ''' </summary>
        Private isImportedField As Boolean
        
        Private dataCreazioneField As Date
        
        ''' <summary>
        ''' A plain Long that reads 0 when the incoming element is missing. Nothing here separates a
        ''' real 0 from an absent value.
        ''' </summary>
        Private idSdiEsitoField As Long
        
        Private tipoMessaggioField As SdiTipoNotificaAR
        
        Private descrizioneMessaggioField As String
        
        Private nomeFileField As String
        
        ''' <summary>
        ''' This string has the same name and type as KeyS3 in AttachmentsResponse, so values copy
        ''' between the two classes without conversion.
        ''' </summary>
        Private keyS3Field As String
        
        Private codiceField As String
        
        Private descrizioneField As String
        
        Private idPdVField As String
        
        Private dataPdVField As System.Nullable(Of Date)
        
        Private idRdVField As String
        
        Private dataRdVField As System.Nullable(Of Date)
        
        Private dataPdAField As System.Nullable(Of Date)
        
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
        
        ''' <summary>
        ''' Nullable like the other two storage dates. No member of this class keeps DataPdA at or
        ''' after DataPdV or DataRdV.
        ''' </summary>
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
    ''' One service charge and credit record for a customer. Costo and Credito are Decimal, which
    ''' XmlSerializer writes in invariant form with a dot separator and trailing zeros kept, so
    ''' 12.50 is written as 12.50 on any machine locale.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CustomerServicesConsumption
        
        Private idField As Long
        
        Private idServizioField As Integer
        
        Private descrizioneField As String
        
        Private idClienteField As Integer
        
        Private costoField As Decimal
        
        Private creditoField As Decimal
        
        ''' <summary>
        ''' CreditoUsato and CreditoResiduo are stored separately from Credito, and no property
        ''' computes one from the others. For example, Credito 100 with CreditoUsato 30 and
        ''' CreditoResiduo 80 is stored unchanged, even though 100 minus 30 is 70.
        ''' </summary>
        Private creditoUsatoField As System.Nullable(Of Decimal)
        
        Private creditoResiduoField As System.Nullable(Of Decimal)
        
        Private dataCreditoField As Date
        
        ''' <summary>
        ''' This Boolean is always written, so an inactive record and one never marked either way
        ''' both send False.
        ''' </summary>
        Private attivoField As Boolean
        
        Private noteField As String
        
        Private utenteField As String
        
        ''' <summary>
        ''' Both timestamps are non-nullable and default to Date.MinValue. Nothing here keeps
        ''' DataModifica at or after DataCreazione.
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
    ''' An id, a mode, and an optional activation/expiry window. Either end of the window can be
    ''' Nothing, and the class accepts an ExpiryDate earlier than ActivationDate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ServiceInfo
        
        Private idField As Long
        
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
        
        ''' <summary>
        ''' With IsNullable, an open-ended service sends a nil ExpiryDate rather than leaving out
        ''' the element.
        ''' </summary>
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
    ''' Groups one ServiceInfo with an array of consumption records. The class does not require each
    ''' record's IdServizio to match Service.Id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CustomerDataConsumption
        
        Private serviceField As ServiceInfo
        
        ''' <summary>
        ''' The array is written as a CustomerServicesConsumptions element, with one
        ''' CustomerServicesConsumption child per entry in array order. Nothing leaves the element
        ''' out, and an empty array writes it empty.
        ''' </summary>
        Private customerServicesConsumptionsField() As CustomerServicesConsumption
        
        Public Property Service() As ServiceInfo
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
        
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
    ''' A name/value pair with an Index. Nothing here makes Index unique or sequential across a list
    ''' of MetaData items, so order and duplicates depend on whoever builds the list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class MetaData
        
        ''' <summary>
        ''' This plain Integer is always written. Items whose Index was never set all carry 0, so
        ''' several items can share it.
        ''' </summary>
        Private indexField As Integer
        
        Private metaDataNameField As String
        
        Private metaDataValueField As String
        
        Public Property Index() As Integer
            Get
                Return Me.indexField
            End Get
            Set
                Me.indexField = value
            End Set
        End Property
        
        Public Property MetaDataName() As String
            Get
                Return Me.metaDataNameField
            End Get
            Set
                Me.metaDataNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is a string whatever kind of data it holds. Numbers or dates put here are
        ''' text, and parsing them is left to the reader.
        ''' </summary>
        Public Property MetaDataValue() As String
            Get
                Return Me.metaDataValueField
            End Get
            Set
                Me.metaDataValueField = value
            End Set
        End Property
    End Class
    
End Namespace
