' Declares data classes that the .NET XmlSerializer maps to and from XML messages carrying invoice
' records, file contents, upload results, date conditions and query filters. Every property only
' reads or writes one private field, so nothing here validates, converts or shares state between
' instances; all behavior comes from the serialization attributes. Outer types reach inner ones
' only through properties holding nested objects or arrays: a pdf response carries
' ElectronicInvoiceResponseFile items, an upload response carries PassiveInvoiceUploadDto items,
' and Fattura wraps a DatiFattura record. Each value-typed member has a companion Boolean ending
' in Specified that decides whether its element is written at all, so callers must set both the
' value and its flag before serializing.
Option Strict On
Option Explicit On


Namespace testfppa

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NumberConditionOfDateTime))>  _
    Public Class BasicConditionOfDateTime

        ''' <summary>
        ''' Each comparison below is optional: XmlSerializer writes an element only when its
        ''' Specified flag is True, so a caller sends, say, a lower and an upper bound by setting
        ''' GreaterThan with GreaterThanSpecified and LessThan with LessThanSpecified, leaving the
        ''' rest absent; how a receiver combines several present conditions is not decided here. The
        ''' XmlInclude on this class lets the serializer accept NumberConditionOfDateTime objects
        ''' wherever this type is declared, marked with xsi:type. Between has no flag: Nothing
        ''' writes a nil wrapper element, an empty array writes an empty one.
        ''' </summary>
        Private betweenField() As Date

        ''' <summary>
        ''' Holds Date's default of MinValue, midnight of the first day of year 1, until set;
        ''' without the paired flag a received MinValue could not be told apart from no value at
        ''' all.
        ''' </summary>
        Private greaterThanField As Date

        ''' <summary>
        ''' Stays False on a new instance, so a freshly built condition serializes with no
        ''' GreaterThan element even after a date has been assigned.
        ''' </summary>
        Private greaterThanFieldSpecified As Boolean

        Private greaterThanOrEqualField As Date

        Private greaterThanOrEqualFieldSpecified As Boolean

        Private isEqualField As Date

        Private isEqualFieldSpecified As Boolean

        Private isNotEqualField As Date

        Private isNotEqualFieldSpecified As Boolean

        ''' <summary>
        ''' Nullable plus a flag gives four outcomes: flag False omits the element; flag True with
        ''' Nothing writes an xsi:nil element, as the IsNullable setting on IsNull asks; flag True
        ''' with True or False writes that value.
        ''' </summary>
        Private isNullField As System.Nullable(Of Boolean)

        Private isNullFieldSpecified As Boolean

        Private lessThanField As Date

        Private lessThanFieldSpecified As Boolean

        Private lessThanOrEqualField As Date

        Private lessThanOrEqualFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Between() As Date()
            Get
                ' Hands out the stored array itself, so changing an element through the returned
                ' reference changes this condition too.
                Return Me.betweenField
            End Get
            Set(value As Date())
                ' Keeps the caller's array reference without copying; the caller's later edits to
                ' it show up when this object is serialized.
                Me.betweenField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GreaterThan() As Date
            Get
                ' Returns the stored date whether or not it was sent; check GreaterThanSpecified
                ' first, since an absent element leaves MinValue here.
                Return Me.greaterThanField
            End Get
            Set(value As Date)
                Me.greaterThanField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GreaterThanSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; XmlSerializer instead pairs it
                ' with GreaterThan by the Specified name suffix and consults it on both write and
                ' read.
                Return Me.greaterThanFieldSpecified
            End Get
            Set(value As Boolean)
                ' Set to True by XmlSerializer when a GreaterThan element is read, and by callers
                ' before writing; renaming GreaterThan without renaming this property breaks the
                ' pairing, and the value would then be written unconditionally.
                Me.greaterThanFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property GreaterThanOrEqual() As Date
            Get
                ' A separate element from GreaterThan; nothing here stops both being flagged at
                ' once.
                Return Me.greaterThanOrEqualField
            End Get
            Set(value As Date)
                Me.greaterThanOrEqualField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GreaterThanOrEqualSpecified() As Boolean
            Get
                Return Me.greaterThanOrEqualFieldSpecified
            End Get
            Set(value As Boolean)
                ' Needed alongside GreaterThanOrEqual: assigning the date alone leaves this False
                ' and the element unwritten.
                Me.greaterThanOrEqualFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IsEqual() As Date
            Get
                ' IsEqual and IsNotEqual are independent fields with independent flags; setting
                ' one does not clear or check the other.
                Return Me.isEqualField
            End Get
            Set(value As Date)
                ' Unlike IsNull, the backing Date cannot hold Nothing; assigning Nothing in Visual
                ' Basic stores MinValue, which is written as year 1 if IsEqualSpecified is True.
                Me.isEqualField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsEqualSpecified() As Boolean
            Get
                Return Me.isEqualFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isEqualFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IsNotEqual() As Date
            Get
                ' Returns MinValue on a fresh instance; the value means nothing unless
                ' IsNotEqualSpecified is True.
                Return Me.isNotEqualField
            End Get
            Set(value As Date)
                Me.isNotEqualField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNotEqualSpecified() As Boolean
            Get
                Return Me.isNotEqualFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isNotEqualFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsNull() As System.Nullable(Of Boolean)
            Get
                ' Returns Nothing both when the element was absent and when it arrived as nil;
                ' IsNullSpecified tells those two cases apart.
                Return Me.isNullField
            End Get
            Set(value As System.Nullable(Of Boolean))
                Me.isNullField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNullSpecified() As Boolean
            Get
                ' Also consulted when writing: with this False the element is left out even if
                ' IsNull holds a value.
                Return Me.isNullFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isNullFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property LessThan() As Date
            Get
                ' Read together with LessThanSpecified; a date here with the flag False is neither
                ' sent nor proof that one was received.
                Return Me.lessThanField
            End Get
            Set(value As Date)
                Me.lessThanField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LessThanSpecified() As Boolean
            Get
                ' Read by XmlSerializer before it writes LessThan, and after reading the only sign
                ' that the message carried one.
                Return Me.lessThanFieldSpecified
            End Get
            Set(value As Boolean)
                Me.lessThanFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property LessThanOrEqual() As Date
            Get
                Return Me.lessThanOrEqualField
            End Get
            Set(value As Date)
                ' Assigning a date here without setting LessThanOrEqualSpecified to True leaves
                ' the element out of the serialized message.
                Me.lessThanOrEqualField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LessThanOrEqualSpecified() As Boolean
            Get
                Return Me.lessThanOrEqualFieldSpecified
            End Get
            Set(value As Boolean)
                Me.lessThanOrEqualFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class Auth

        ''' <summary>
        ''' Auth sits in a different XML namespace from the condition type above, so moving a class
        ''' between the two XmlType namespaces changes the qualified names a receiver sees. A
        ''' Nothing CustomerCode is written as an xsi:nil element rather than omitted.
        ''' </summary>
        Private customerCodeField As String

        ''' <summary>
        ''' Serialized as base64Binary: XmlSerializer turns the bytes into base64 text on write and
        ''' back into bytes on read, every 3 bytes becoming 4 characters, so 6 bytes travel as 8
        ''' characters. Any text must be turned into bytes by the caller; no encoding is chosen
        ''' here.
        ''' </summary>
        Private passwordField() As Byte

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set(value As String)
                Me.customerCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property Password() As Byte()
            Get
                ' Returns the array held, not a copy; clearing its contents through this reference
                ' also clears what this object would serialize.
                Return Me.passwordField
            End Get
            Set(value As Byte())
                ' Stores the caller's array reference; a Nothing value is written as nil because
                ' of IsNullable.
                Me.passwordField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class ElectronicInvoiceResponseFile

        ''' <summary>
        ''' Carries a whole file as base64Binary, so the XML text is about a third larger than the
        ''' file: 300 bytes become 400 characters. The full byte array stays in memory for as long
        ''' as this object is referenced.
        ''' </summary>
        Private contentField() As Byte

        Private descriptionField As String

        ''' <summary>
        ''' Filename and Description are free strings; nothing here checks that Filename matches
        ''' Content or Type.
        ''' </summary>
        Private filenameField As String

        ''' <summary>
        ''' Always holds some TipoFile value, since TipoFile is a value type; only
        ''' typeFieldSpecified says whether one was actually sent or received.
        ''' </summary>
        Private typeField As TipoFile

        Private typeFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property Content() As Byte()
            Get
                ' Returns the decoded bytes exactly as received; no size limit or check is applied
                ' here, and Nothing means a nil or absent element.
                Return Me.contentField
            End Get
            Set(value As Byte())
                Me.contentField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Filename() As String
            Get
                ' Filename can arrive as nil, giving Nothing; passing it to System.IO.Path methods
                ' without a Nothing check throws.
                Return Me.filenameField
            End Get
            Set(value As String)
                Me.filenameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property [Type]() As TipoFile
            Get
                ' Brackets escape the Visual Basic keyword Type; the XML element is still named
                ' Type, taken from the property name.
                Return Me.typeField
            End Get
            Set(value As TipoFile)
                Me.typeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TypeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set(value As Boolean)
                ' Must be True for Type to be written; deserialization sets it when the element is
                ' present.
                Me.typeFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class ElectronicInvoicePdfResponse

        ''' <summary>
        ''' Each item is an ElectronicInvoiceResponseFile; Nothing serializes as a nil Files wrapper
        ''' and an empty array as an empty wrapper, so a reader should handle both before looping.
        ''' </summary>
        Private filesField() As ElectronicInvoiceResponseFile

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Files() As ElectronicInvoiceResponseFile()
            Get
                ' Returns the stored array; when no files were received the result can be Nothing
                ' or empty, depending on which form arrived.
                Return Me.filesField
            End Get
            Set(value As ElectronicInvoiceResponseFile())
                Me.filesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class ElectronicInvoiceFilterPdf

        ''' <summary>
        ''' Every member of this filter is optional. Strings left as Nothing go out as nil elements
        ''' rather than being omitted, while each value-typed member is sent only when its Specified
        ''' flag is True.
        ''' </summary>
        Private codiceUfficioField As String

        ''' <summary>
        ''' Nullable, unlike ElectronicInvoiceResponseFile.Type, so the filter can send an explicit
        ''' nil file type: FileTypeSpecified True with FileType Nothing.
        ''' </summary>
        Private fileTypeField As System.Nullable(Of TipoFile)

        Private fileTypeFieldSpecified As Boolean

        Private filenameField As String

        ''' <summary>
        ''' A plain Boolean defaulting to False; to send an explicit False, GetAttachmentsSpecified
        ''' must be set True, otherwise no element is written and the receiver gets no value at all.
        ''' </summary>
        Private getAttachmentsField As Boolean

        Private getAttachmentsFieldSpecified As Boolean

        Private idEsitoField As String

        ''' <summary>
        ''' Nullable Long, whereas DatiFattura.IdSdi is a plain Long; code copying an identifier
        ''' from a DatiFattura into this filter widens Long to Long? implicitly and must also set
        ''' IdSdiSpecified.
        ''' </summary>
        Private idSdiField As System.Nullable(Of Long)

        Private idSdiFieldSpecified As Boolean

        Private simplifiedViewField As System.Nullable(Of Boolean)

        Private simplifiedViewFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodiceUfficio() As String
            Get
                ' CodiceUfficio is sent as nil when Nothing, which is a different message from
                ' leaving the element out; string members of this type have no flag and so cannot
                ' be omitted.
                Return Me.codiceUfficioField
            End Get
            Set(value As String)
                Me.codiceUfficioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileType() As System.Nullable(Of TipoFile)
            Get
                Return Me.fileTypeField
            End Get
            Set(value As System.Nullable(Of TipoFile))
                Me.fileTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FileTypeSpecified() As Boolean
            Get
                ' False on a new filter, so FileType is left out until both it and this flag are
                ' set.
                Return Me.fileTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.fileTypeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set(value As String)
                Me.filenameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GetAttachments() As Boolean
            Get
                Return Me.getAttachmentsField
            End Get
            Set(value As Boolean)
                Me.getAttachmentsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetAttachmentsSpecified() As Boolean
            Get
                Return Me.getAttachmentsFieldSpecified
            End Get
            Set(value As Boolean)
                Me.getAttachmentsFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdEsito() As String
            Get
                ' IdEsito is text, not a number; no format is checked before it is written.
                Return Me.idEsitoField
            End Get
            Set(value As String)
                Me.idEsitoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdi() As System.Nullable(Of Long)
            Get
                Return Me.idSdiField
            End Get
            Set(value As System.Nullable(Of Long))
                ' Example: to ask for the record with identifier 12345, set IdSdi to 12345 and
                ' IdSdiSpecified to True; with the flag left False the identifier is not sent.
                Me.idSdiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set(value As Boolean)
                Me.idSdiFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SimplifiedView() As System.Nullable(Of Boolean)
            Get
                Return Me.simplifiedViewField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' With SimplifiedViewSpecified True there are three outcomes: True, False, or a
                ' nil element when this holds Nothing.
                Me.simplifiedViewField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SimplifiedViewSpecified() As Boolean
            Get
                Return Me.simplifiedViewFieldSpecified
            End Get
            Set(value As Boolean)
                Me.simplifiedViewFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class PassiveInvoiceUploadLimit

        ''' <summary>
        ''' Both limits are Nullable with Specified flags, so a reader sees three cases: element
        ''' absent with the flag False, element nil with the flag True and no value, or a number.
        ''' Using .Value without checking HasValue throws InvalidOperationException in the nil and
        ''' absent cases.
        ''' </summary>
        Private maxFilesCountField As System.Nullable(Of Integer)

        Private maxFilesCountFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as Long, so sizes beyond Integer's range fit; no unit conversion or range check
        ''' happens here.
        ''' </summary>
        Private maxZipSizeKBField As System.Nullable(Of Long)

        Private maxZipSizeKBFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MaxFilesCount() As System.Nullable(Of Integer)
            Get
                Return Me.maxFilesCountField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.maxFilesCountField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaxFilesCountSpecified() As Boolean
            Get
                ' Set by XmlSerializer when the element is present, even if it carries nil.
                Return Me.maxFilesCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.maxFilesCountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MaxZipSizeKB() As System.Nullable(Of Long)
            Get
                ' Returns Long?; test it with HasValue, Is Nothing or GetValueOrDefault, since
                ' comparing a Nullable with = Nothing in Visual Basic yields Nothing rather than
                ' True or False.
                Return Me.maxZipSizeKBField
            End Get
            Set(value As System.Nullable(Of Long))
                Me.maxZipSizeKBField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaxZipSizeKBSpecified() As Boolean
            Get
                Return Me.maxZipSizeKBFieldSpecified
            End Get
            Set(value As Boolean)
                Me.maxZipSizeKBFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class PassiveInvoiceUploadDto

        ''' <summary>
        ''' One entry of PassiveInvoiceUploadResponse.FileData. Its strings are nil when Nothing;
        ''' its dates, identifier and outcome are written only when their flags are True.
        ''' </summary>
        Private endImportDateField As System.Nullable(Of Date)

        Private endImportDateFieldSpecified As Boolean

        Private errorMessageField As String

        Private idSdiField As System.Nullable(Of Long)

        Private idSdiFieldSpecified As Boolean

        Private invoiceFileNameField As String

        Private metaDatoFileNameField As String

        ''' <summary>
        ''' Non-nullable; when no OutCome element is read, this keeps the default value of
        ''' ePassiveInvoiceUploadState and OutComeSpecified stays False, so the flag must be checked
        ''' before the value is trusted.
        ''' </summary>
        Private outComeField As ePassiveInvoiceUploadState

        Private outComeFieldSpecified As Boolean

        Private outComeDescriptionField As String

        ''' <summary>
        ''' StartUploadDate and EndImportDate are independent; nothing here requires the end to
        ''' follow the start or both to be present.
        ''' </summary>
        Private startUploadDateField As System.Nullable(Of Date)

        Private startUploadDateFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EndImportDate() As System.Nullable(Of Date)
            Get
                Return Me.endImportDateField
            End Get
            Set(value As System.Nullable(Of Date))
                Me.endImportDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndImportDateSpecified() As Boolean
            Get
                Return Me.endImportDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.endImportDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorMessage() As String
            Get
                ' ErrorMessage and OutComeDescription are separate free strings; either may be
                ' Nothing independently of OutCome.
                Return Me.errorMessageField
            End Get
            Set(value As String)
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdi() As System.Nullable(Of Long)
            Get
                Return Me.idSdiField
            End Get
            Set(value As System.Nullable(Of Long))
                Me.idSdiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set(value As Boolean)
                Me.idSdiFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InvoiceFileName() As String
            Get
                ' InvoiceFileName and MetaDatoFileName are two separate names on the same entry;
                ' nothing here ties them together.
                Return Me.invoiceFileNameField
            End Get
            Set(value As String)
                Me.invoiceFileNameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MetaDatoFileName() As String
            Get
                Return Me.metaDatoFileNameField
            End Get
            Set(value As String)
                Me.metaDatoFileNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OutCome() As ePassiveInvoiceUploadState
            Get
                Return Me.outComeField
            End Get
            Set(value As ePassiveInvoiceUploadState)
                Me.outComeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OutComeSpecified() As Boolean
            Get
                Return Me.outComeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.outComeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OutComeDescription() As String
            Get
                Return Me.outComeDescriptionField
            End Get
            Set(value As String)
                Me.outComeDescriptionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StartUploadDate() As System.Nullable(Of Date)
            Get
                ' Nullable Date: the flag, not HasValue, decides whether an element is written at
                ' all.
                Return Me.startUploadDateField
            End Get
            Set(value As System.Nullable(Of Date))
                Me.startUploadDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartUploadDateSpecified() As Boolean
            Get
                Return Me.startUploadDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.startUploadDateFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class PassiveInvoiceUploadResponse

        ''' <summary>
        ''' The response has its own OutCome besides each FileData entry's OutCome; the two are
        ''' separate fields and nothing here keeps them consistent.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' Array of PassiveInvoiceUploadDto; nil and empty wrappers are both possible, as with
        ''' ElectronicInvoicePdfResponse.Files.
        ''' </summary>
        Private fileDataField() As PassiveInvoiceUploadDto

        Private outComeField As ePassiveInvoiceUploadState

        Private outComeFieldSpecified As Boolean

        Private outComeDescriptionField As String

        ''' <summary>
        ''' UploadId is a plain string with no format checked here.
        ''' </summary>
        Private uploadIdField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set(value As String)
                Me.errorMessageField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property FileData() As PassiveInvoiceUploadDto()
            Get
                ' Returns the stored array reference, so sorting or editing it in place alters
                ' this response object.
                Return Me.fileDataField
            End Get
            Set(value As PassiveInvoiceUploadDto())
                Me.fileDataField = value
            End Set
        End Property

        '''<remarks/>
        Public Property OutCome() As ePassiveInvoiceUploadState
            Get
                Return Me.outComeField
            End Get
            Set(value As ePassiveInvoiceUploadState)
                ' The setter accepts any value of ePassiveInvoiceUploadState; OutComeSpecified
                ' must also be True for it to appear in the XML.
                Me.outComeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OutComeSpecified() As Boolean
            Get
                Return Me.outComeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.outComeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OutComeDescription() As String
            Get
                Return Me.outComeDescriptionField
            End Get
            Set(value As String)
                Me.outComeDescriptionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UploadId() As String
            Get
                ' Returns the identifier as received; Nothing means the element was nil or
                ' missing.
                Return Me.uploadIdField
            End Get
            Set(value As String)
                Me.uploadIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class ElectronicInvoiceState

        ''' <summary>
        ''' Holds a description and value pair in the same namespace as BasicConditionOfDateTime.
        ''' DatiFattura.ElectronicInvoiceState, despite the shared name, is a String and does not
        ''' hold an instance of this class.
        ''' </summary>
        Private descriptionField As String

        Private valueField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Value() As String
            Get
                ' The setter's parameter is named value like the property itself; inside Set,
                ' Visual Basic resolves that name to the parameter, so the assignment stores the
                ' incoming value.
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class Fattura

        ''' <summary>
        ''' Pairs the structured DatiFattura record with the invoice file as raw bytes; the two are
        ''' set separately and nothing here checks that they describe the same document.
        ''' </summary>
        Private datiFatturaField As DatiFattura

        ''' <summary>
        ''' base64Binary as in Auth.Password: every 3 bytes become 4 characters, so a 3,000-byte
        ''' file is sent as 4,000 characters.
        ''' </summary>
        Private fileFatturaField() As Byte

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatiFattura() As DatiFattura
            Get
                ' Returns the nested record object itself; edits made through it change this
                ' Fattura's data.
                Return Me.datiFatturaField
            End Get
            Set(value As DatiFattura)
                Me.datiFatturaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property FileFattura() As Byte()
            Get
                ' Returns the file bytes held; Nothing after reading means the element was nil or
                ' absent.
                Return Me.fileFatturaField
            End Get
            Set(value As Byte())
                Me.fileFatturaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class DatiFattura

        ''' <summary>
        ''' The widest record here: scalar fields, three nested arrays and several value-typed
        ''' members each paired with a Specified flag. AttachmentsCount is a plain Long, so a
        ''' missing element and a count of zero both read as 0; AttachmentsCountSpecified separates
        ''' them.
        ''' </summary>
        Private attachmentsCountField As Long

        Private attachmentsCountFieldSpecified As Boolean

        Private canaleSdiField As CanaleSdiEnum

        Private canaleSdiFieldSpecified As Boolean

        Private codiceFiscaleMittenteField As String

        Private codiceUfficioField As String

        Private codiceUfficioUnivocoField As String

        ''' <summary>
        ''' DataPdA, DataPdV and DataRdV are Nullable and can arrive as nil;
        ''' DataPredisposizioneSupporto and DataSdi are plain Dates and cannot hold Nothing.
        ''' </summary>
        Private dataPdAField As System.Nullable(Of Date)

        Private dataPdAFieldSpecified As Boolean

        Private dataPdVField As System.Nullable(Of Date)

        Private dataPdVFieldSpecified As Boolean

        ''' <summary>
        ''' Plain Date: assigning Nothing stores MinValue, which, with the flag True, is written as
        ''' midnight of the first day of year 1.
        ''' </summary>
        Private dataPredisposizioneSupportoField As Date

        Private dataPredisposizioneSupportoFieldSpecified As Boolean

        Private dataRdVField As System.Nullable(Of Date)

        Private dataRdVFieldSpecified As Boolean

        ''' <summary>
        ''' Like every Date here, the value is written according to its Kind: a local time carries
        ''' the machine's offset, a UTC value a Z suffix and an unspecified one no offset, so
        ''' converting consistently before assignment keeps receivers from reading shifted times.
        ''' </summary>
        Private dataSdiField As Date

        Private dataSdiFieldSpecified As Boolean

        ''' <summary>
        ''' A String despite sharing its name with the ElectronicInvoiceState class declared
        ''' earlier; it holds text only.
        ''' </summary>
        Private electronicInvoiceStateField As String

        Private formatoField As String

        Private idDocumentoField As String

        Private idPdVField As String

        Private idRdVField As String

        ''' <summary>
        ''' Plain Long with a flag; copy it into ElectronicInvoiceFilterPdf.IdSdi only when
        ''' IdSdiSpecified is True, since otherwise this reads 0.
        ''' </summary>
        Private idSdiField As Long

        Private idSdiFieldSpecified As Boolean

        ''' <summary>
        ''' Plain Boolean: False here means either a received False or an absent element;
        ''' IsImportedSpecified tells which.
        ''' </summary>
        Private isImportedField As Boolean

        Private isImportedFieldSpecified As Boolean

        ''' <summary>
        ''' The three lists below use XmlArray with IsNullable, so each can be Nothing, empty or
        ''' filled independently; loops over them need a Nothing check first.
        ''' </summary>
        Private listaCorpiFatturaField() As CorpoFattura

        Private listaEsitiFatturaField() As EsitoFattura

        Private listaLogFatturaField() As LogFattura

        Private mittenteFatturaField As String

        Private nomeFileField As String

        Private partitaIvaMittenteField As String

        Private stateDataProcessingField As String

        ''' <summary>
        ''' StatoArchiviazione and StatoEsiti each follow the value-plus-flag pattern; their values
        ''' are not meaningful when the paired flag is False.
        ''' </summary>
        Private statoArchiviazioneField As StatoArchiviazioneEnum

        Private statoArchiviazioneFieldSpecified As Boolean

        Private statoEsitiField As StatoEsitiEnum

        Private statoEsitiFieldSpecified As Boolean

        '''<remarks/>
        Public Property AttachmentsCount() As Long
            Get
                Return Me.attachmentsCountField
            End Get
            Set(value As Long)
                Me.attachmentsCountField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AttachmentsCountSpecified() As Boolean
            Get
                Return Me.attachmentsCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.attachmentsCountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property CanaleSdi() As CanaleSdiEnum
            Get
                ' Returns the stored CanaleSdiEnum value; it is meaningful only when
                ' CanaleSdiSpecified is True.
                Return Me.canaleSdiField
            End Get
            Set(value As CanaleSdiEnum)
                Me.canaleSdiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CanaleSdiSpecified() As Boolean
            Get
                Return Me.canaleSdiFieldSpecified
            End Get
            Set(value As Boolean)
                Me.canaleSdiFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodiceFiscaleMittente() As String
            Get
                Return Me.codiceFiscaleMittenteField
            End Get
            Set(value As String)
                Me.codiceFiscaleMittenteField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodiceUfficio() As String
            Get
                ' CodiceUfficio and CodiceUfficioUnivoco are two separate strings; nothing here
                ' derives one from the other.
                Return Me.codiceUfficioField
            End Get
            Set(value As String)
                Me.codiceUfficioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodiceUfficioUnivoco() As String
            Get
                Return Me.codiceUfficioUnivocoField
            End Get
            Set(value As String)
                Me.codiceUfficioUnivocoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdA() As System.Nullable(Of Date)
            Get
                Return Me.dataPdAField
            End Get
            Set(value As System.Nullable(Of Date))
                Me.dataPdAField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataPdASpecified() As Boolean
            Get
                Return Me.dataPdAFieldSpecified
            End Get
            Set(value As Boolean)
                Me.dataPdAFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataPdV() As System.Nullable(Of Date)
            Get
                Return Me.dataPdVField
            End Get
            Set(value As System.Nullable(Of Date))
                Me.dataPdVField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataPdVSpecified() As Boolean
            Get
                Return Me.dataPdVFieldSpecified
            End Get
            Set(value As Boolean)
                Me.dataPdVFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property DataPredisposizioneSupporto() As Date
            Get
                Return Me.dataPredisposizioneSupportoField
            End Get
            Set(value As Date)
                Me.dataPredisposizioneSupportoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataPredisposizioneSupportoSpecified() As Boolean
            Get
                Return Me.dataPredisposizioneSupportoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.dataPredisposizioneSupportoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRdV() As System.Nullable(Of Date)
            Get
                Return Me.dataRdVField
            End Get
            Set(value As System.Nullable(Of Date))
                ' Nullable with a flag: to send nil, set DataRdVSpecified True and leave DataRdV
                ' Nothing.
                Me.dataRdVField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataRdVSpecified() As Boolean
            Get
                Return Me.dataRdVFieldSpecified
            End Get
            Set(value As Boolean)
                Me.dataRdVFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property DataSdi() As Date
            Get
                Return Me.dataSdiField
            End Get
            Set(value As Date)
                Me.dataSdiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataSdiSpecified() As Boolean
            Get
                Return Me.dataSdiFieldSpecified
            End Get
            Set(value As Boolean)
                Me.dataSdiFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ElectronicInvoiceState() As String
            Get
                Return Me.electronicInvoiceStateField
            End Get
            Set(value As String)
                Me.electronicInvoiceStateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Formato() As String
            Get
                ' Formato is free text; no list of accepted formats is checked here.
                Return Me.formatoField
            End Get
            Set(value As String)
                Me.formatoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdDocumento() As String
            Get
                Return Me.idDocumentoField
            End Get
            Set(value As String)
                Me.idDocumentoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdPdV() As String
            Get
                Return Me.idPdVField
            End Get
            Set(value As String)
                Me.idPdVField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdRdV() As String
            Get
                Return Me.idRdVField
            End Get
            Set(value As String)
                Me.idRdVField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set(value As Long)
                Me.idSdiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set(value As Boolean)
                Me.idSdiFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IsImported() As Boolean
            Get
                Return Me.isImportedField
            End Get
            Set(value As Boolean)
                Me.isImportedField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsImportedSpecified() As Boolean
            Get
                Return Me.isImportedFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isImportedFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ListaCorpiFattura() As CorpoFattura()
            Get
                ' Returns the stored array of CorpoFattura without copying; the two list
                ' properties that follow do the same.
                Return Me.listaCorpiFatturaField
            End Get
            Set(value As CorpoFattura())
                Me.listaCorpiFatturaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ListaEsitiFattura() As EsitoFattura()
            Get
                Return Me.listaEsitiFatturaField
            End Get
            Set(value As EsitoFattura())
                Me.listaEsitiFatturaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ListaLogFattura() As LogFattura()
            Get
                ' Nothing when the log list arrived nil; check before iterating.
                Return Me.listaLogFatturaField
            End Get
            Set(value As LogFattura())
                Me.listaLogFatturaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MittenteFattura() As String
            Get
                Return Me.mittenteFatturaField
            End Get
            Set(value As String)
                Me.mittenteFatturaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NomeFile() As String
            Get
                Return Me.nomeFileField
            End Get
            Set(value As String)
                ' NomeFile is independent of Fattura.FileFattura; nothing here derives one from
                ' the other.
                Me.nomeFileField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PartitaIvaMittente() As String
            Get
                ' PartitaIvaMittente and CodiceFiscaleMittente are separate strings with no format
                ' check here.
                Return Me.partitaIvaMittenteField
            End Get
            Set(value As String)
                Me.partitaIvaMittenteField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StateDataProcessing() As String
            Get
                Return Me.stateDataProcessingField
            End Get
            Set(value As String)
                Me.stateDataProcessingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property StatoArchiviazione() As StatoArchiviazioneEnum
            Get
                Return Me.statoArchiviazioneField
            End Get
            Set(value As StatoArchiviazioneEnum)
                Me.statoArchiviazioneField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoArchiviazioneSpecified() As Boolean
            Get
                Return Me.statoArchiviazioneFieldSpecified
            End Get
            Set(value As Boolean)
                ' Must be set together with StatoArchiviazione before writing; after reading it is
                ' True only when the element was present.
                Me.statoArchiviazioneFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property StatoEsiti() As StatoEsitiEnum
            Get
                Return Me.statoEsitiField
            End Get
            Set(value As StatoEsitiEnum)
                Me.statoEsitiField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoEsitiSpecified() As Boolean
            Get
                Return Me.statoEsitiFieldSpecified
            End Get
            Set(value As Boolean)
                ' Reset this to False when reusing a DatiFattura for another write, or a stale
                ' StatoEsiti from the earlier use is sent again.
                Me.statoEsitiFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
