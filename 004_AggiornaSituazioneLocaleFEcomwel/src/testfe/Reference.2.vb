' Defines the data types that XmlSerializer maps to and from XML in one namespace: request and
' result shapes for sending and importing files, uploading electronic invoices, attachments,
' accounting-note metadata, coworker assignment, storage filters and conservation parameters. Each
' public property reads and writes one private backing field, with no validation, defaults or side
' effects, so whatever a caller assigns is exactly what gets serialized. Attributes set the wire
' shape: IsNullable makes an empty Nullable member go out as an xsi:nil element, base64Binary
' encodes byte arrays as text, and XmlElement names can differ from member names. Types nest by
' reference: both file request types carry an InformazioniInvio, upload requests and responses
' hold arrays of per-file items, and the conservation parameters hold two nested parameter
' objects. Option Strict Off allows implicit narrowing conversions and late binding throughout the
' file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResultInvio
        
        ''' <summary>
        ''' Backing store for IdentificativoSdI; Nothing means no identifier, and because the
        ''' property is marked IsNullable, XmlSerializer then writes an element flagged xsi:nil
        ''' instead of leaving the element out.
        ''' </summary>
        Private identificativoSdIField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Nullable timestamp; when set it is written as xs:dateTime, and the DateTimeKind of the
        ''' value decides whether an offset, a Z suffix or no zone appears, so the same clock time
        ''' as Local and as Utc yields different text.
        ''' </summary>
        Private dataOraRicezioneField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Plain Boolean, so it is always written: an instance that never sets it still sends
        ''' False, and XML that lacks the element leaves it False after reading.
        ''' </summary>
        Private erroreSpecified1Field As Boolean
        
        ''' <summary>
        ''' Nothing by default; XmlSerializer omits the element when Nothing, writes an empty
        ''' wrapper for a zero-length array, and otherwise one child element per string, so readers
        ''' must handle all three cases.
        ''' </summary>
        Private erroriField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificativoSdI() As System.Nullable(Of Long)
            Get
                Return Me.identificativoSdIField
            End Get
            Set
                ' No range or null check: Nothing clears the identifier and any Long, including
                ' zero or a negative number, is stored as given.
                Me.identificativoSdIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataOraRicezione() As System.Nullable(Of Date)
            Get
                Return Me.dataOraRicezioneField
            End Get
            Set
                Me.dataOraRicezioneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ErroreSpecified")>  _
        Public Property ErroreSpecified1() As Boolean
            Get
                ' The element name in the XML is ErroreSpecified, set by the attribute above;
                ' renaming this property keeps the XML unchanged only as long as that attribute
                ' stays on it.
                Return Me.erroreSpecified1Field
            End Get
            Set
                Me.erroreSpecified1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Errori() As String()
            Get
                Return Me.erroriField
            End Get
            Set
                ' The array reference itself is stored, not a copy, so later changes to the
                ' caller's array show up here and in anything serialized afterwards.
                Me.erroriField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ParametriInvio
        
        ''' <summary>
        ''' Plain string with no attribute, so Nothing drops the element while an empty string
        ''' writes an empty one; no path or name check happens here.
        ''' </summary>
        Private nomeFileField As String
        
        ''' <summary>
        ''' Non-nullable, so False is always sent when unset; this request cannot express a flag
        ''' that was never stated.
        ''' </summary>
        Private firmaTerzoIntermediarioField As Boolean
        
        ''' <summary>
        ''' Nested identity block of the same type as ParametriImporta.Info; Nothing omits the whole
        ''' block, so none of its three strings reach the XML.
        ''' </summary>
        Private infoField As InformazioniInvio
        
        '''<remarks/>
        Public Property NomeFile() As String
            Get
                Return Me.nomeFileField
            End Get
            Set
                Me.nomeFileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirmaTerzoIntermediario() As Boolean
            Get
                Return Me.firmaTerzoIntermediarioField
            End Get
            Set
                Me.firmaTerzoIntermediarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Info() As InformazioniInvio
            Get
                Return Me.infoField
            End Get
            Set
                ' Stores the reference: assigning one InformazioniInvio to both a ParametriInvio
                ' and a ParametriImporta shares it, and an edit through either is seen by both.
                Me.infoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InformazioniInvio
        
        ''' <summary>
        ''' Nothing omits IdUtente; the three fields of this class are independent and nothing here
        ''' requires any of them to be set.
        ''' </summary>
        Private idUtenteField As String
        
        ''' <summary>
        ''' Stored verbatim: this class does no length, case or checksum validation, so a malformed
        ''' value travels unchanged to whoever reads the XML.
        ''' </summary>
        Private codiceFiscaleField As String
        
        ''' <summary>
        ''' Free-text string written as-is; Nothing omits it.
        ''' </summary>
        Private applicazioneField As String
        
        '''<remarks/>
        Public Property IdUtente() As String
            Get
                Return Me.idUtenteField
            End Get
            Set
                Me.idUtenteField = value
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
        Public Property Applicazione() As String
            Get
                Return Me.applicazioneField
            End Get
            Set
                Me.applicazioneField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ResultImporta
        
        ''' <summary>
        ''' Unlike ParametriImporta.NomeFile this is an array, so one result can carry several
        ''' names; each becomes a child element of NomeFile, and Nothing drops the element
        ''' altogether.
        ''' </summary>
        Private nomeFileField() As String
        
        ''' <summary>
        ''' Same ErroreSpecified element name as in ResultInvio; stays False when the XML being read
        ''' lacks it.
        ''' </summary>
        Private erroreSpecified1Field As Boolean
        
        ''' <summary>
        ''' Reading code should treat Nothing and a zero-length array alike, since XmlSerializer
        ''' leaves Nothing when the element is absent and an empty array when it is present but
        ''' empty.
        ''' </summary>
        Private erroriField() As String
        
        '''<remarks/>
        Public Property NomeFile() As String()
            Get
                Return Me.nomeFileField
            End Get
            Set
                Me.nomeFileField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ErroreSpecified")>  _
        Public Property ErroreSpecified1() As Boolean
            Get
                Return Me.erroreSpecified1Field
            End Get
            Set
                Me.erroreSpecified1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Errori() As String()
            Get
                Return Me.erroriField
            End Get
            Set
                Me.erroriField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ParametriImporta
        
        ''' <summary>
        ''' Single file name, in contrast to the array of names in ResultImporta.
        ''' </summary>
        Private nomeFileField As String
        
        ''' <summary>
        ''' Independent of NomeFile: either may be Nothing, and each is omitted from the XML on its
        ''' own.
        ''' </summary>
        Private nomeFileRiepilogoField As String
        
        ''' <summary>
        ''' Same InformazioniInvio type as ParametriInvio.Info, so one identity block can be built
        ''' once and attached to both request types.
        ''' </summary>
        Private infoField As InformazioniInvio
        
        '''<remarks/>
        Public Property NomeFile() As String
            Get
                Return Me.nomeFileField
            End Get
            Set
                Me.nomeFileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFileRiepilogo() As String
            Get
                Return Me.nomeFileRiepilogoField
            End Get
            Set
                Me.nomeFileRiepilogoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Info() As InformazioniInvio
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceDraftFilter
        
        ''' <summary>
        ''' DateFrom and DateTo are independent nullable bounds; nothing here checks their order, so
        ''' a range from 10 March to 1 March is sent unchanged.
        ''' </summary>
        Private dateFromField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Nothing is written as an xsi:nil element because of IsNullable, which a reader can tell
        ''' apart from a missing element.
        ''' </summary>
        Private dateToField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Three-state flag: Nothing (sent as nil), True or False, unlike the plain Boolean
        ''' ProformaInvoice on UploadElectronicInvoiceFileRequest, which can only be True or False.
        ''' </summary>
        Private proformaInvoiceField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' String rather than an enum, so any text is accepted; ElectronicInvoiceState.Value is
        ''' also a string and can be assigned here directly.
        ''' </summary>
        Private stateInvoiceField As String
        
        ''' <summary>
        ''' Fiscal code and VAT number are separate optional strings; setting both, one or neither
        ''' is allowed by this class.
        ''' </summary>
        Private fiscalCodeField As String
        
        ''' <summary>
        ''' Nothing omits the element; an empty string sends an empty one.
        ''' </summary>
        Private vatNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateFrom() As System.Nullable(Of Date)
            Get
                Return Me.dateFromField
            End Get
            Set
                Me.dateFromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTo() As System.Nullable(Of Date)
            Get
                Return Me.dateToField
            End Get
            Set
                Me.dateToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProformaInvoice() As System.Nullable(Of Boolean)
            Get
                Return Me.proformaInvoiceField
            End Get
            Set
                Me.proformaInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StateInvoice() As String
            Get
                Return Me.stateInvoiceField
            End Get
            Set
                Me.stateInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FiscalCode() As String
            Get
                Return Me.fiscalCodeField
            End Get
            Set
                Me.fiscalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadElectronicInvoiceFileResponse
        
        ''' <summary>
        ''' The same two string fields, FileName and TransactionId, appear on
        ''' UploadElectronicInvoiceFileRequest; any pairing of response items with request items by
        ''' these values is left to the caller.
        ''' </summary>
        Private fileNameField As String
        
        ''' <summary>
        ''' Kept as a string; no format is enforced here.
        ''' </summary>
        Private transactionIdField As String
        
        '''<remarks/>
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadElectronicInvoiceResponse
        
        ''' <summary>
        ''' Enum-typed, so XmlSerializer writes the member name as text; non-nullable, so a reply
        ''' without this element leaves the enum's zero value.
        ''' </summary>
        Private resultCodeField As ResultCode
        
        ''' <summary>
        ''' Free text; nothing in this class ties it to ResultCode, so reading code should not infer
        ''' success or failure from whether it is set.
        ''' </summary>
        Private errorMessageField As String
        
        ''' <summary>
        ''' One item per uploaded file; each array element becomes a child element named after
        ''' UploadElectronicInvoiceFileResponse, and the array is Nothing when the reply lacks the
        ''' element, so guard before using Length or For Each.
        ''' </summary>
        Private uploadedFilesField() As UploadElectronicInvoiceFileResponse
        
        '''<remarks/>
        Public Property ResultCode() As ResultCode
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UploadedFiles() As UploadElectronicInvoiceFileResponse()
            Get
                Return Me.uploadedFilesField
            End Get
            Set
                Me.uploadedFilesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadElectronicInvoiceFileRequest
        
        ''' <summary>
        ''' Transaction identifier carried as text with no format check.
        ''' </summary>
        Private transactionIdField As String
        
        ''' <summary>
        ''' File name string; nothing here compares it with PathFileInvoice.
        ''' </summary>
        Private fileNameField As String
        
        ''' <summary>
        ''' Raw file bytes, sent as base64 text because of the DataType on Content; base64 grows the
        ''' payload by a third, so 3,000 bytes become 4,000 characters.
        ''' </summary>
        Private contentField() As Byte
        
        ''' <summary>
        ''' Free-text state, the same string shape as ElectronicInvoiceDraftFilter.StateInvoice.
        ''' </summary>
        Private stateInvoiceField As String
        
        ''' <summary>
        ''' Non-nullable, so an unset request still sends False.
        ''' </summary>
        Private proformaInvoiceField As Boolean
        
        ''' <summary>
        ''' Nothing here ties this string to Content, so a request may carry a path and bytes
        ''' together, or neither.
        ''' </summary>
        Private pathFileInvoiceField As String
        
        '''<remarks/>
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Content() As Byte()
            Get
                Return Me.contentField
            End Get
            Set
                ' Holds the caller's array itself; filling or reusing that buffer after assignment
                ' changes what is serialized.
                Me.contentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StateInvoice() As String
            Get
                Return Me.stateInvoiceField
            End Get
            Set
                Me.stateInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProformaInvoice() As Boolean
            Get
                Return Me.proformaInvoiceField
            End Get
            Set
                Me.proformaInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PathFileInvoice() As String
            Get
                Return Me.pathFileInvoiceField
            End Get
            Set
                Me.pathFileInvoiceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadElectronicInvoiceRequest
        
        ''' <summary>
        ''' Batch holder: each UploadElectronicInvoiceFileRequest becomes one child element; Nothing
        ''' omits the list and an empty array sends an empty wrapper, so a request with zero files
        ''' can be built.
        ''' </summary>
        Private uploadingFilesField() As UploadElectronicInvoiceFileRequest
        
        '''<remarks/>
        Public Property UploadingFiles() As UploadElectronicInvoiceFileRequest()
            Get
                Return Me.uploadingFilesField
            End Get
            Set
                Me.uploadingFilesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceState
        
        ''' <summary>
        ''' Value is a string, so it can be placed directly into the StateInvoice fields of the
        ''' filter and upload request types.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' Human-readable text paired with Value; nothing here keeps the two consistent.
        ''' </summary>
        Private descriptionField As String
        
        '''<remarks/>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AttachmentsRequest
        
        ''' <summary>
        ''' Every value-type member of this class is Nullable with IsNullable, so each unset one is
        ''' sent as nil rather than zero; compare AttachmentRequest, whose plain Long and Integer
        ''' always send 0 when unset.
        ''' </summary>
        Private idSdiField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Nullable enum: Nothing sends nil, otherwise the TipoFattura member name is written.
        ''' </summary>
        Private invoiceTypeField As System.Nullable(Of TipoFattura)
        
        ''' <summary>
        ''' Nothing and 0 differ on the wire: the first is a nil element, the second the text 0.
        ''' </summary>
        Private bodyNumberField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The only string in this class, so Nothing omits the element instead of sending nil.
        ''' </summary>
        Private keyS3Field As String
        
        ''' <summary>
        ''' FromDate and ToDate are not checked against each other, as in
        ''' ElectronicInvoiceDraftFilter.
        ''' </summary>
        Private fromDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Sent as nil when Nothing because of IsNullable.
        ''' </summary>
        Private toDateField As System.Nullable(Of Date)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdi() As System.Nullable(Of Long)
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InvoiceType() As System.Nullable(Of TipoFattura)
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BodyNumber() As System.Nullable(Of Integer)
            Get
                Return Me.bodyNumberField
            End Get
            Set
                Me.bodyNumberField = value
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
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FromDate() As System.Nullable(Of Date)
            Get
                Return Me.fromDateField
            End Get
            Set
                Me.fromDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ToDate() As System.Nullable(Of Date)
            Get
                Return Me.toDateField
            End Get
            Set
                Me.toDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AttachmentDescriptionRequest))>  _
    Public Class AttachmentIdentifier
        
        ''' <summary>
        ''' Plain Long, so an unset IdSdi is sent as 0; the XmlInclude on this class lets an
        ''' AttachmentDescriptionRequest be written where an AttachmentIdentifier is declared,
        ''' tagged with xsi:type so a reader can rebuild the derived type.
        ''' </summary>
        Private idSdiField As Long
        
        ''' <summary>
        ''' Paired with IdSdi to name an attachment; nothing here requires either to be set.
        ''' </summary>
        Private keyS3Field As String
        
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
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AttachmentDescriptionRequest
        Inherits AttachmentIdentifier
        
        ''' <summary>
        ''' Adds one string to the inherited IdSdi and KeyS3; XmlSerializer writes the base members
        ''' before this one.
        ''' </summary>
        Private newDescriptionField As String
        
        '''<remarks/>
        Public Property NewDescription() As String
            Get
                Return Me.newDescriptionField
            End Get
            Set
                Me.newDescriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AttachmentRequest
        
        ''' <summary>
        ''' Non-nullable counterparts of AttachmentsRequest's fields: IdSdi, InvoiceType and
        ''' BodyNumber are always written, defaulting to 0 and the enum's zero value.
        ''' </summary>
        Private idSdiField As Long
        
        Private invoiceTypeField As TipoFattura
        
        ''' <summary>
        ''' No range check; a zero or negative body number is sent as given.
        ''' </summary>
        Private bodyNumberField As Integer
        
        ''' <summary>
        ''' Description text; Nothing omits it.
        ''' </summary>
        Private fileDescriptionField As String
        
        ''' <summary>
        ''' File name string, independent of FileContent.
        ''' </summary>
        Private fileNameField As String
        
        ''' <summary>
        ''' Attachment bytes sent as base64; Nothing omits the element, while a zero-length array
        ''' writes an empty one.
        ''' </summary>
        Private fileContentField() As Byte
        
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
        Public Property InvoiceType() As TipoFattura
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BodyNumber() As Integer
            Get
                Return Me.bodyNumberField
            End Get
            Set
                Me.bodyNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileDescription() As String
            Get
                Return Me.fileDescriptionField
            End Get
            Set
                Me.fileDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FileContent() As Byte()
            Get
                Return Me.fileContentField
            End Get
            Set
                Me.fileContentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InvoiceMetaData
        
        ''' <summary>
        ''' Label half of a label/value pair; nothing here keeps labels unique.
        ''' </summary>
        Private labelMetaDataField As String
        
        ''' <summary>
        ''' The member name ValueMetada is also its XML element name, so renaming it would change
        ''' the element unless an XmlElement attribute pins the current name.
        ''' </summary>
        Private valueMetadaField As String
        
        '''<remarks/>
        Public Property LabelMetaData() As String
            Get
                Return Me.labelMetaDataField
            End Get
            Set
                Me.labelMetaDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValueMetada() As String
            Get
                Return Me.valueMetadaField
            End Get
            Set
                Me.valueMetadaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ActiveInvoiceAccountingNotesRequest
        
        ''' <summary>
        ''' Transaction identifier string, the same field name used by the upload request and
        ''' response item types.
        ''' </summary>
        Private transactionIdField As String
        
        ''' <summary>
        ''' Label/value pairs written in array order; duplicate labels are not prevented, and
        ''' Nothing omits the element.
        ''' </summary>
        Private invoiceMetaDataField() As InvoiceMetaData
        
        ''' <summary>
        ''' Plain Boolean, always sent, False by default.
        ''' </summary>
        Private setStateField As Boolean
        
        '''<remarks/>
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvoiceMetaData() As InvoiceMetaData()
            Get
                Return Me.invoiceMetaDataField
            End Get
            Set
                Me.invoiceMetaDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SetState() As Boolean
            Get
                Return Me.setStateField
            End Get
            Set
                Me.setStateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConfigurationAccountingNotesRequest
        
        ''' <summary>
        ''' Non-nullable enum, so the zero value is sent when unset.
        ''' </summary>
        Private invoiceTypeField As TipoFattura
        
        ''' <summary>
        ''' Two independent state strings; neither is checked against the other.
        ''' </summary>
        Private defaultInvoiceStateField As String
        
        ''' <summary>
        ''' Nothing omits the element, an empty string sends an empty one.
        ''' </summary>
        Private metadataInvoiceStateField As String
        
        ''' <summary>
        ''' Per-entry settings, each an InvoiceAccountingNotesData with its own Index; nothing here
        ''' ensures indexes are unique or match array position.
        ''' </summary>
        Private metadataDescriptionAndVisibilityField() As InvoiceAccountingNotesData
        
        '''<remarks/>
        Public Property InvoiceType() As TipoFattura
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DefaultInvoiceState() As String
            Get
                Return Me.defaultInvoiceStateField
            End Get
            Set
                Me.defaultInvoiceStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MetadataInvoiceState() As String
            Get
                Return Me.metadataInvoiceStateField
            End Get
            Set
                Me.metadataInvoiceStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MetadataDescriptionAndVisibility() As InvoiceAccountingNotesData()
            Get
                Return Me.metadataDescriptionAndVisibilityField
            End Get
            Set
                Me.metadataDescriptionAndVisibilityField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InvoiceAccountingNotesData
        
        ''' <summary>
        ''' Carried explicitly, so array position and Index can differ: element 0 of the array may
        ''' hold Index 3.
        ''' </summary>
        Private indexField As Integer
        
        ''' <summary>
        ''' Visible and Required are independent flags, so an entry that is required but not visible
        ''' can be expressed.
        ''' </summary>
        Private visibleField As Boolean
        
        ''' <summary>
        ''' Always sent, False by default.
        ''' </summary>
        Private requiredField As Boolean
        
        ''' <summary>
        ''' Free-text label for the entry.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Allowed values as a string list; Nothing omits it, and a reader then sees Nothing, not
        ''' an empty array.
        ''' </summary>
        Private valuesField() As String
        
        '''<remarks/>
        Public Property Index() As Integer
            Get
                Return Me.indexField
            End Get
            Set
                Me.indexField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Visible() As Boolean
            Get
                Return Me.visibleField
            End Get
            Set
                Me.visibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Required() As Boolean
            Get
                Return Me.requiredField
            End Get
            Set
                Me.requiredField = value
            End Set
        End Property
        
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
        Public Property Values() As String()
            Get
                Return Me.valuesField
            End Get
            Set
                Me.valuesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SetCoworkerIdForInvoiceParam
        
        ''' <summary>
        ''' InvoiceId is a string while CustomerId is an Integer, so the two ids are not
        ''' interchangeable.
        ''' </summary>
        Private invoiceIdField As String
        
        ''' <summary>
        ''' Always sent; 0 when unset.
        ''' </summary>
        Private customerIdField As Integer
        
        ''' <summary>
        ''' Nullable with IsNullable: Nothing is sent as nil, which keeps it distinct from a
        ''' coworker id of 0.
        ''' </summary>
        Private coworkerIdField As System.Nullable(Of Integer)
        
        '''<remarks/>
        Public Property InvoiceId() As String
            Get
                Return Me.invoiceIdField
            End Get
            Set
                Me.invoiceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerId() As Integer
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CoworkerId() As System.Nullable(Of Integer)
            Get
                Return Me.coworkerIdField
            End Get
            Set
                Me.coworkerIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AwsS3StorageReplicaFilter
        
        ''' <summary>
        ''' Sent as nil when Nothing; the two code strings beside it are optional and independent.
        ''' </summary>
        Private idCustomerField As System.Nullable(Of Integer)
        
        Private fiscalCodeField As String
        
        ''' <summary>
        ''' Nothing omits the element.
        ''' </summary>
        Private vatCodeField As String
        
        ''' <summary>
        ''' Non-nullable enum, always sent; the zero value goes out when unset.
        ''' </summary>
        Private serviceField As ServiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdCustomer() As System.Nullable(Of Integer)
            Get
                Return Me.idCustomerField
            End Get
            Set
                Me.idCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FiscalCode() As String
            Get
                Return Me.fiscalCodeField
            End Get
            Set
                Me.fiscalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VatCode() As String
            Get
                Return Me.vatCodeField
            End Get
            Set
                Me.vatCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Service() As ServiceType
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ParametriServizioConservazione
        
        ''' <summary>
        ''' Sent as nil when Nothing.
        ''' </summary>
        Private idFirmatarioField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' ParametriSdC and ParametriCustomSdC are separate nested objects; each is omitted
        ''' entirely when Nothing and may appear alone or together.
        ''' </summary>
        Private parametriSdCField As ParametriSdC
        
        ''' <summary>
        ''' Holds the reference; edits to the assigned object after assignment are serialized.
        ''' </summary>
        Private parametriCustomSdCField As ParametriCustomSdC
        
        ''' <summary>
        ''' Plain string carried with the parameters; nothing in this file sets it.
        ''' </summary>
        Private warningField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdFirmatario() As System.Nullable(Of Integer)
            Get
                Return Me.idFirmatarioField
            End Get
            Set
                Me.idFirmatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ParametriSdC() As ParametriSdC
            Get
                Return Me.parametriSdCField
            End Get
            Set
                Me.parametriSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ParametriCustomSdC() As ParametriCustomSdC
            Get
                Return Me.parametriCustomSdCField
            End Get
            Set
                Me.parametriCustomSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Warning() As String
            Get
                Return Me.warningField
            End Get
            Set
                Me.warningField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ParametriSdC
        
        ''' <summary>
        ''' Id and IdCliente also appear with the same types in ParametriCustomSdC; nothing links
        ''' the two pairs.
        ''' </summary>
        Private idField As System.Nullable(Of Integer)
        
        Private idClienteField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Kept as a plain string with no format check.
        ''' </summary>
        Private urlSdCField As String
        
        Private usernameSdCField As String
        
        Private passwordSdCField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id() As System.Nullable(Of Integer)
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdCliente() As System.Nullable(Of Integer)
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UrlSdC() As String
            Get
                Return Me.urlSdCField
            End Get
            Set
                Me.urlSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UsernameSdC() As String
            Get
                Return Me.usernameSdCField
            End Get
            Set
                Me.usernameSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PasswordSdC() As String
            Get
                Return Me.passwordSdCField
            End Get
            Set
                Me.passwordSdCField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ParametriCustomSdC
        
        Private idField As System.Nullable(Of Integer)
        
        Private idClienteField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Unlike the numeric ids around it, IdSetupSdC is a string, so Nothing omits it instead of
        ''' sending nil.
        ''' </summary>
        Private idSetupSdCField As String
        
        ''' <summary>
        ''' Integer, unlike the Long ids that follow.
        ''' </summary>
        Private idAziendaSdCField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Ten Nullable(Of Long) ids start here, each independent and each sent as nil when
        ''' Nothing; readers must not assume any subset is present.
        ''' </summary>
        Private idTipologiaSdCFattureFAPAField As System.Nullable(Of Long)
        
        Private idTipologiaSdCNotificheFAPAField As System.Nullable(Of Long)
        
        Private idTipologiaSdCFattureFPPAField As System.Nullable(Of Long)
        
        Private idTipologiaSdCNotificheFPPAField As System.Nullable(Of Long)
        
        Private idTipologiaSdCOrdiniPeppolField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Like its neighbours, no range check: zero or a negative value is sent as given.
        ''' </summary>
        Private idTipologiaSdCDDTPeppolField As System.Nullable(Of Long)
        
        Private idTipologiaSdCInvioComIvaField As System.Nullable(Of Long)
        
        Private idTipologiaSdCNotificheComIvaField As System.Nullable(Of Long)
        
        Private idTipologiaSdCAllegatiFeAField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Last of the ten Long ids; adding another needs its own field, property and IsNullable
        ''' attribute to match the rest.
        ''' </summary>
        Private idTipologiaSdCAllegatiFePField As System.Nullable(Of Long)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id() As System.Nullable(Of Integer)
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdCliente() As System.Nullable(Of Integer)
            Get
                Return Me.idClienteField
            End Get
            Set
                Me.idClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdSetupSdC() As String
            Get
                Return Me.idSetupSdCField
            End Get
            Set
                Me.idSetupSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdAziendaSdC() As System.Nullable(Of Integer)
            Get
                Return Me.idAziendaSdCField
            End Get
            Set
                Me.idAziendaSdCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCFattureFAPA() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCFattureFAPAField
            End Get
            Set
                Me.idTipologiaSdCFattureFAPAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCNotificheFAPA() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCNotificheFAPAField
            End Get
            Set
                Me.idTipologiaSdCNotificheFAPAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCFattureFPPA() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCFattureFPPAField
            End Get
            Set
                Me.idTipologiaSdCFattureFPPAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCNotificheFPPA() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCNotificheFPPAField
            End Get
            Set
                Me.idTipologiaSdCNotificheFPPAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCOrdiniPeppol() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCOrdiniPeppolField
            End Get
            Set
                Me.idTipologiaSdCOrdiniPeppolField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCDDTPeppol() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCDDTPeppolField
            End Get
            Set
                Me.idTipologiaSdCDDTPeppolField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCInvioComIva() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCInvioComIvaField
            End Get
            Set
                Me.idTipologiaSdCInvioComIvaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCNotificheComIva() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCNotificheComIvaField
            End Get
            Set
                Me.idTipologiaSdCNotificheComIvaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCAllegatiFeA() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCAllegatiFeAField
            End Get
            Set
                Me.idTipologiaSdCAllegatiFeAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdTipologiaSdCAllegatiFeP() As System.Nullable(Of Long)
            Get
                Return Me.idTipologiaSdCAllegatiFePField
            End Get
            Set
                Me.idTipologiaSdCAllegatiFePField = value
            End Set
        End Property
    End Class
    
End Namespace
