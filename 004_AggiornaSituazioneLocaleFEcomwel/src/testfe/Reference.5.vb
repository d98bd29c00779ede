' Defines the XML-serializable data shapes a SOAP web service returns: a base StandardResponse
' that carries a result code and message, a set of subclasses that each add one or two payload
' properties, and the enumerations those payloads use. XmlSerializer builds these objects from
' response bodies by creating the class and calling each public property's setter for the elements
' it finds. Elements that are absent leave fields at their defaults: Nothing for arrays, strings
' and objects, and the first member or zero for enums and numbers. XmlSerializer writes enum
' values as member names, so the text on the wire must match a member exactly. TipoFile,
' TipoDocumento and DocType share the members Fattura, Esito and Allegato but stay distinct types
' that need an explicit conversion between them.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    ''' <summary>
    ''' Base type of every response here, and the return type of operations that report only success
    ''' or failure. The XmlInclude list registers each derived response defined in this namespace.
    ''' When XmlSerializer meets an xsi:type naming one of them where a StandardResponse is
    ''' expected, it can then create that subclass. A new subclass left out of this list cannot be
    ''' deserialized through the base type. The XmlType namespace must match the service schema, or
    ''' elements are silently skipped.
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoicesLegalStoragePdVResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConfigurationAccountingNotesResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GenericStandardResponseOfBoolean)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GenericStandardResponseOfListOfAttachmentsResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GenericStandardResponseOfElectronicInvoiceResponseFile)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectronicInvoiceCounterAnomaliesResponse))>  _
    Public Class StandardResponse
        
        ''' <summary>
        ''' The field has no initializer, so it starts at the first ResultCode member, Success
        ''' (value 0). A response whose XML omits the ResultCode element therefore reads as Success,
        ''' not Failure.
        ''' </summary>
        Private resultCodeField As ResultCode
        
        ''' <summary>
        ''' Stays Nothing until a ResultMessage element is read. Callers should not assume there is
        ''' text, even when ResultCode is Failure.
        ''' </summary>
        Private resultMessageField As String
        
        ''' <summary>
        ''' A Failure reported here arrives inside an ordinary, successfully deserialized response
        ''' and raises no exception, so callers must test this value themselves.
        ''' </summary>
        Public Property ResultCode() As ResultCode
            Get
                Return Me.resultCodeField
            End Get
            Set
                ' XmlSerializer calls this setter during deserialization. There is no validation,
                ' so any ResultCode member is stored as given.
                Me.resultCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text from the service with no fixed format. It is meant for display or logging, not
        ''' for branching on.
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
    ''' Adds an array of ElectronicInvoiceStateCountersAllData to the base status. Its payload
    ''' property is named Results, while the other counter responses name theirs after the data.
    ''' Code that handles several counter responses therefore cannot read one shared property name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceStateCountersResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Starts as Nothing and stays Nothing unless the response contains a Results element.
        ''' Check it before reading Length or looping.
        ''' </summary>
        Private resultsField() As ElectronicInvoiceStateCountersAllData
        
        Public Property Results() As ElectronicInvoiceStateCountersAllData()
            Get
                ' Returns the stored array itself, not a copy, so changes made through it are seen
                ' by every later reader of Results.
                Return Me.resultsField
            End Get
            Set
                Me.resultsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response whose payload is an array of ElectronicInvoiceCounterAnomaliesData, held in a
    ''' property that repeats the data type's prefix. The base ResultCode still decides whether the
    ''' array is meaningful.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCounterAnomaliesResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Nothing when the XML carries no anomalies element. An empty element instead gives a
        ''' zero-length array, so both cases must be handled.
        ''' </summary>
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
    ''' Response carrying an array of ElectronicInvoiceCountersData next to the inherited status
    ''' fields. Its shape matches the anomalies response, but the XML type name differs, so the two
    ''' do not substitute for each other.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceCountersResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Default Nothing; set only when the counters element is present in the response body.
        ''' </summary>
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
    ''' Response whose payload is one TemplateViewer object rather than an array. The property and
    ''' its type share the name TemplateViewer, which is legal in Visual Basic because the property
    ''' is qualified by its owner.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TemplateViewerResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Nothing unless the response includes a TemplateViewer element. Read ResultCode first,
        ''' because a Failure response may leave it unset.
        ''' </summary>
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
    ''' Response whose only payload is a three-state authorization answer. It is used by both the
    ''' VAT-group and the send-email authorization operations.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AuthorizationResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Nullable so three answers stay distinct: True, False, and Nothing when the service sent
        ''' no value.
        ''' </summary>
        Private authorizationField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' IsNullable:=true makes the serializer write xsi:nil for Nothing and read a nil element
        ''' back as Nothing. Without it, Nothing would simply omit the element.
        ''' </summary>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoice records. It travels together with CustomerDataConsumption in
        ''' one response, and the two fields are filled independently, so either can be Nothing
        ''' while the other is set.
        ''' </summary>
        Private electronicInvoicesField() As ElectronicInvoice
        
        ''' <summary>
        ''' A single CustomerDataConsumption object, not an array. It is Nothing when the response
        ''' omits it.
        ''' </summary>
        Private customerDataConsumptionField As CustomerDataConsumption
        
        '''<remarks/>
        Public Property ElectronicInvoices() As ElectronicInvoice()
            Get
                Return Me.electronicInvoicesField
            End Get
            Set
                Me.electronicInvoicesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerDataConsumption() As CustomerDataConsumption
            Get
                Return Me.customerDataConsumptionField
            End Get
            Set
                Me.customerDataConsumptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceLogResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoiceLog entries, Nothing when the response has no logs element.
        ''' </summary>
        Private electronicInvoiceLogsField() As ElectronicInvoiceLog
        
        '''<remarks/>
        Public Property ElectronicInvoiceLogs() As ElectronicInvoiceLog()
            Get
                Return Me.electronicInvoiceLogsField
            End Get
            Set
                Me.electronicInvoiceLogsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceEmailResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoiceEmail records. Nothing and a zero-length array are separate
        ''' cases for callers.
        ''' </summary>
        Private electronicInvoiceEmailsField() As ElectronicInvoiceEmail
        
        '''<remarks/>
        Public Property ElectronicInvoiceEmails() As ElectronicInvoiceEmail()
            Get
                Return Me.electronicInvoiceEmailsField
            End Get
            Set
                Me.electronicInvoiceEmailsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceOutcomeResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoiceOutcome records, left Nothing when absent from the XML.
        ''' </summary>
        Private electronicInvoiceOutcomesField() As ElectronicInvoiceOutcome
        
        '''<remarks/>
        Public Property ElectronicInvoiceOutcomes() As ElectronicInvoiceOutcome()
            Get
                Return Me.electronicInvoiceOutcomesField
            End Get
            Set
                Me.electronicInvoiceOutcomesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoiceLegalStorageStatusResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoiceLegalStorageStatus items. Note the naming: this class
        ''' (ElectronicInvoice, singular) holds per-invoice records.
        ''' ElectronicInvoicesLegalStorageStatusResponse (plural) below holds only an integer count,
        ''' and the two are easy to confuse.
        ''' </summary>
        Private electronicInvoicesLegalStorageStatusField() As ElectronicInvoiceLegalStorageStatus
        
        '''<remarks/>
        Public Property ElectronicInvoicesLegalStorageStatus() As ElectronicInvoiceLegalStorageStatus()
            Get
                Return Me.electronicInvoicesLegalStorageStatusField
            End Get
            Set
                Me.electronicInvoicesLegalStorageStatusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TemplateResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Holds a Personalization enum value, not an object. An enum cannot be Nothing, so a
        ''' missing element leaves the default first member, Standard. A response without the
        ''' element is indistinguishable from one that says Standard.
        ''' </summary>
        Private personalizationField As Personalization
        
        '''<remarks/>
        Public Property Personalization() As Personalization
            Get
                Return Me.personalizationField
            End Get
            Set
                Me.personalizationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class FileResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Raw file bytes. The base64Binary data type on the property makes the serializer carry
        ''' them as base64 text. For example, the three bytes 1, 2, 3 travel as AQID and decode back
        ''' to the same three bytes.
        ''' </summary>
        Private fileField() As Byte
        
        ''' <summary>
        ''' File name sent with the bytes. It is not validated here and may be Nothing even when
        ''' File is set.
        ''' </summary>
        Private filenameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property File() As Byte()
            Get
                Return Me.fileField
            End Get
            Set
                ' Stores the array reference as given, so changing its bytes afterwards alters
                ' what the File getter returns.
                Me.fileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoicesLegalStorageStatusResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Integer count that defaults to 0. A response without this element therefore looks the
        ''' same as one reporting that no invoices were updated.
        ''' </summary>
        Private electronicInvoicesUpdatedField As Integer
        
        '''<remarks/>
        Public Property ElectronicInvoicesUpdated() As Integer
            Get
                Return Me.electronicInvoicesUpdatedField
            End Get
            Set
                Me.electronicInvoicesUpdatedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class FirmatarioResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Identifier string for the signer record. It stays Nothing when the service omits it.
        ''' </summary>
        Private idFirmatarioField As String
        
        '''<remarks/>
        Public Property IdFirmatario() As String
            Get
                Return Me.idFirmatarioField
            End Get
            Set
                Me.idFirmatarioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class FolderS3StorageReplicaResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of folder names as plain strings. The service sets their format, and this class
        ''' does no parsing.
        ''' </summary>
        Private foldersField() As String
        
        '''<remarks/>
        Public Property Folders() As String()
            Get
                Return Me.foldersField
            End Get
            Set
                Me.foldersField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CodiciUfficioResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of CodiceUfficio items. The plural property name CodiciUfficio is also the XML
        ''' element name the serializer expects.
        ''' </summary>
        Private codiciUfficioField() As CodiceUfficio
        
        '''<remarks/>
        Public Property CodiciUfficio() As CodiceUfficio()
            Get
                Return Me.codiciUfficioField
            End Get
            Set
                Me.codiciUfficioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RecipientCodeChecklistsResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' The property is named RecipientCodeConversions while the class mentions checklists. The
        ''' serializer matches the element by the property name, so renaming the property would stop
        ''' it from being filled.
        ''' </summary>
        Private recipientCodeConversionsField() As RecipientCodeConversion
        
        '''<remarks/>
        Public Property RecipientCodeConversions() As RecipientCodeConversion()
            Get
                Return Me.recipientCodeConversionsField
            End Get
            Set
                Me.recipientCodeConversionsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class FileResponseInvoiceEmail
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of ElectronicInvoiceResponseFile. It has the same shape as
        ''' ElectronicInvoicePdfResponse, but the two are separate XML types and cannot be cast to
        ''' each other.
        ''' </summary>
        Private filesField() As ElectronicInvoiceResponseFile
        
        '''<remarks/>
        Public Property Files() As ElectronicInvoiceResponseFile()
            Get
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoicePdfResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Same ElectronicInvoiceResponseFile array layout as FileResponseInvoiceEmail, returned by
        ''' the PDF conversion operation.
        ''' </summary>
        Private filesField() As ElectronicInvoiceResponseFile
        
        '''<remarks/>
        Public Property Files() As ElectronicInvoiceResponseFile()
            Get
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ElectronicInvoicesLegalStoragePdVResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' String identifiers, one per entry returned. Nothing when the element is absent.
        ''' </summary>
        Private idsPdVField() As String
        
        '''<remarks/>
        Public Property IdsPdV() As String()
            Get
                Return Me.idsPdVField
            End Get
            Set
                Me.idsPdVField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConfigurationAccountingNotesResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' The returned configuration is typed as ConfigurationAccountingNotesRequest, so the same
        ''' shape is used both to send settings and to read them back.
        ''' </summary>
        Private configurationField As ConfigurationAccountingNotesRequest
        
        '''<remarks/>
        Public Property Configuration() As ConfigurationAccountingNotesRequest
            Get
                Return Me.configurationField
            End Get
            Set
                Me.configurationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GenericStandardResponseOfBoolean
        Inherits StandardResponse
        
        ''' <summary>
        ''' A plain Boolean defaulting to False. A missing Result element cannot be told apart from
        ''' an explicit False, unlike the nullable flag in AuthorizationResponse.
        ''' </summary>
        Private resultField As Boolean
        
        '''<remarks/>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GenericStandardResponseOfListOfAttachmentsResponse
        Inherits StandardResponse
        
        ''' <summary>
        ''' Array of AttachmentsResponse items in the property named Result. It is Nothing when
        ''' absent.
        ''' </summary>
        Private resultField() As AttachmentsResponse
        
        '''<remarks/>
        Public Property Result() As AttachmentsResponse()
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GenericStandardResponseOfElectronicInvoiceResponseFile
        Inherits StandardResponse
        
        ''' <summary>
        ''' A single ElectronicInvoiceResponseFile, not an array, in contrast to the Files arrays of
        ''' the email and PDF responses.
        ''' </summary>
        Private resultField As ElectronicInvoiceResponseFile
        
        '''<remarks/>
        Public Property Result() As ElectronicInvoiceResponseFile
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum ResultCode
        
        '''<remarks/>
        Success
        
        '''<remarks/>
        Failure
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum SdiTipoNotificaAR
        
        '''<remarks/>
        NONE
        
        '''<remarks/>
        RC
        
        '''<remarks/>
        NS
        
        '''<remarks/>
        MC
        
        '''<remarks/>
        NE_ACCETTAZIONE
        
        '''<remarks/>
        NE_RIFIUTO
        
        '''<remarks/>
        DT
        
        '''<remarks/>
        AT
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TipoFattura
        
        '''<remarks/>
        Attiva
        
        '''<remarks/>
        Passiva
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TipoFile
        
        '''<remarks/>
        Fattura
        
        '''<remarks/>
        Esito
        
        '''<remarks/>
        Allegato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StatoArchiviazione
        
        '''<remarks/>
        DaArchiviare
        
        '''<remarks/>
        InArchiviazione
        
        '''<remarks/>
        Archiviato
        
        '''<remarks/>
        Errore
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TipologiaEnum
        
        '''<remarks/>
        FatturaAttiva
        
        '''<remarks/>
        FatturaPassiva
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StatusEmail
        
        '''<remarks/>
        NonInviata
        
        '''<remarks/>
        Inviata
        
        '''<remarks/>
        Errore
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TipoDocumento
        
        '''<remarks/>
        Fattura
        
        '''<remarks/>
        Esito
        
        '''<remarks/>
        Allegato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum ServiceType
        
        '''<remarks/>
        FatturaAttiva
        
        '''<remarks/>
        FatturaPassiva
        
        '''<remarks/>
        Conservazione
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum ServiceMode
        
        '''<remarks/>
        Credito
        
        '''<remarks/>
        Abbonamento
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum ModeFile
        
        '''<remarks/>
        Xml
        
        '''<remarks/>
        Pdf
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum Personalization
        
        '''<remarks/>
        Standard
        
        '''<remarks/>
        Personalizzato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum DocType
        
        '''<remarks/>
        Fattura
        
        '''<remarks/>
        Esito
        
        '''<remarks/>
        Allegato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum TipoSoggetto
        
        '''<remarks/>
        PersonaFisica
        
        '''<remarks/>
        PersonaGiuridica
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum RefreshLegalStorageStatus
        
        '''<remarks/>
        Fatture
        
        '''<remarks/>
        Esiti
        
        '''<remarks/>
        Tutti
    End Enum
End Namespace
