' Holds the data classes for a passive-invoice web service, shaped for XmlSerializer: requests
' that set accounting notes and metadata on an invoice body, the configuration describing those
' note fields, and a filter for querying electronic invoices. The filter classes hold comparison
' objects such as equal, range, in-list, contains and starts-with. Callers fill a root object and
' the serializer writes each property as an XML element named after it, recursing into nested
' objects and arrays. Most value-typed members are paired with a Boolean "Specified" property that
' decides whether the element is written at all. Reference-typed members are marked nillable, so a
' Nothing value goes out as an explicit nil element instead of being left out.
Option Strict On
Option Explicit On


Namespace testfppa

    ''' <summary>
    ''' Request body for passing accounting-note metadata for one invoice body, identified by the
    ''' SdI id and body number, and optionally asking for a state change. Serializable lets runtime
    ''' formatters copy the private fields, flags included. DebuggerStepThrough makes the debugger
    ''' step over these trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class PassiveInvoiceAccountingNotesRequest

        ''' <summary>
        ''' Integer defaults to 0, so 0 is both "not set" and a real body number. Only
        ''' bodyNumberFieldSpecified tells the two apart when the object is written.
        ''' </summary>
        Private bodyNumberField As Integer

        ''' <summary>
        ''' XmlSerializer reads this flag through BodyNumberSpecified. When it is False the
        ''' BodyNumber element is left out entirely, whatever value bodyNumberField holds. When
        ''' reading XML, the serializer sets the flag to True if the element was present.
        ''' </summary>
        Private bodyNumberFieldSpecified As Boolean

        Private idSdiField As Long

        Private idSdiFieldSpecified As Boolean

        Private invoiceMetaDataField() As InvoiceMetaData

        Private setStateField As Boolean

        Private setStateFieldSpecified As Boolean

        ''' <summary>
        ''' The setter does not raise the companion flag. Setting BodyNumber = 3 while
        ''' BodyNumberSpecified stays False sends no BodyNumber element. Both must be set for the
        ''' value to reach the service.
        ''' </summary>
        Public Property BodyNumber() As Integer
            Get
                Return Me.bodyNumberField
            End Get
            Set
                Me.bodyNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. The serializer still finds
        ''' it by the "&lt;Name&gt;Specified" naming rule, so renaming either property breaks the
        ''' pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BodyNumberSpecified() As Boolean
            Get
                Return Me.bodyNumberFieldSpecified
            End Get
            Set
                Me.bodyNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Long value with the same omit-unless-specified rule as BodyNumber. The default 0 is only
        ''' written when IdSdiSpecified is True.
        ''' </summary>
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set
                Me.idSdiFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' With IsNullable on the array, Nothing produces an empty wrapper element marked nil. An
        ''' empty array produces a wrapper with no children. The two reach the service differently.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property InvoiceMetaData() As InvoiceMetaData()
            Get
                Return Me.invoiceMetaDataField
            End Get
            Set
                Me.invoiceMetaDataField = value
            End Set
        End Property

        ''' <summary>
        ''' A default-valued False here cannot be told apart from "not chosen" except through
        ''' SetStateSpecified. Leaving the flag False omits the element, so the service never sees
        ''' an explicit False.
        ''' </summary>
        Public Property SetState() As Boolean
            Get
                Return Me.setStateField
            End Get
            Set
                Me.setStateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SetStateSpecified() As Boolean
            Get
                Return Me.setStateFieldSpecified
            End Get
            Set
                Me.setStateFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One metadata entry: a numeric slot index plus a label and a value. Instances travel in the
    ''' InvoiceMetaData array of PassiveInvoiceAccountingNotesRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class InvoiceMetaData

        ''' <summary>
        ''' Slot number for the entry. Like the other value-typed members, it is written only when
        ''' IndexMetaDataSpecified is True. An unflagged entry arrives with no index element.
        ''' </summary>
        Private indexMetaDataField As Integer

        Private indexMetaDataFieldSpecified As Boolean

        Private labelMetaDataField As String

        Private valueMetadaField As String

        Public Property IndexMetaData() As Integer
            Get
                Return Me.indexMetaDataField
            End Get
            Set
                Me.indexMetaDataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndexMetaDataSpecified() As Boolean
            Get
                Return Me.indexMetaDataFieldSpecified
            End Get
            Set
                Me.indexMetaDataFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing label is still written, as a nil element, because of IsNullable. Only a
        ''' value-typed member without its flag actually disappears from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LabelMetaData() As String
            Get
                Return Me.labelMetaDataField
            End Get
            Set
                Me.labelMetaDataField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is taken from this property name as spelled. Correcting the spelling
        ''' would change the element the service receives or expects back.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ValueMetada() As String
            Get
                Return Me.valueMetadaField
            End Get
            Set
                Me.valueMetadaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one configurable accounting-note field: its text, position, whether it must be
    ''' filled, whether it is shown, and an optional list of allowed values. Arrays of these sit
    ''' inside ConfigurationAccountingNotes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class InvoiceAccountingNotesData

        Private descriptionField As String

        Private indexField As Integer

        Private indexFieldSpecified As Boolean

        Private requiredField As Boolean

        Private requiredFieldSpecified As Boolean

        ''' <summary>
        ''' The string array behind Values. No length or content check is made, so any number of
        ''' entries, including none, is passed through as given.
        ''' </summary>
        Private valuesField() As String

        Private visibleField As Boolean

        Private visibleFieldSpecified As Boolean

        ''' <summary>
        ''' The Description element is written even when empty of data: Nothing becomes a nil
        ''' element rather than being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Position of the field. It is only written when IndexSpecified is True, so a field built
        ''' without the flag has no position on the wire.
        ''' </summary>
        Public Property Index() As Integer
            Get
                Return Me.indexField
            End Get
            Set
                Me.indexField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndexSpecified() As Boolean
            Get
                Return Me.indexFieldSpecified
            End Get
            Set
                Me.indexFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' When reading a response, RequiredSpecified ends up False if the element was absent. In
        ''' that case Required keeps its default False, which must not be read as an answer from the
        ''' service.
        ''' </summary>
        Public Property Required() As Boolean
            Get
                Return Me.requiredField
            End Get
            Set
                Me.requiredField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RequiredSpecified() As Boolean
            Get
                Return Me.requiredFieldSpecified
            End Get
            Set
                Me.requiredFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The wrapper element lives in the class's namespace, but each string item is written in
        ''' the serialization-arrays namespace given here. Changing either namespace makes the items
        ''' unreadable to the other side.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property Values() As String()
            Get
                Return Me.valuesField
            End Get
            Set
                Me.valuesField = value
            End Set
        End Property

        ''' <summary>
        ''' Visible follows the same rule as Required: read VisibleSpecified before trusting a False
        ''' value taken from a response.
        ''' </summary>
        Public Property Visible() As Boolean
            Get
                Return Me.visibleField
            End Get
            Set
                Me.visibleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VisibleSpecified() As Boolean
            Get
                Return Me.visibleFieldSpecified
            End Get
            Set
                Me.visibleFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Configuration of accounting notes: a default invoice state, the state used for metadata, and
    ''' the list of note-field descriptions. All three members are reference types, so none has a
    ''' Specified flag. An unset one is sent as nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class ConfigurationAccountingNotes

        Private defaultInvoiceStateField As String

        Private metadataDescriptionAndVisibilityField() As InvoiceAccountingNotesData

        Private metadataInvoiceStateField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DefaultInvoiceState() As String
            Get
                Return Me.defaultInvoiceStateField
            End Get
            Set
                Me.defaultInvoiceStateField = value
            End Set
        End Property

        ''' <summary>
        ''' Array of InvoiceAccountingNotesData. Nothing yields a nil wrapper, while an empty array
        ''' yields an empty wrapper. Each element is serialized with that class's own flag rules.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property MetadataDescriptionAndVisibility() As InvoiceAccountingNotesData()
            Get
                Return Me.metadataDescriptionAndVisibilityField
            End Get
            Set
                Me.metadataDescriptionAndVisibilityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MetadataInvoiceState() As String
            Get
                Return Me.metadataInvoiceStateField
            End Get
            Set
                Me.metadataInvoiceStateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Description/value pair for a processing state. It is typed in a different XML namespace from
    ''' the FPPA DTO classes, so it cannot be swapped for a structurally identical class from those
    ''' namespaces.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/ElectronicInvoiceCounters")>  _
    Public Class ElectronicInvoiceStateDataProcessing

        Private descriptionField As String

        Private valueField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Top-level filter for listing electronic invoices: an office code, a date window, a
    ''' processing state, and a nested GetFattureRequest carrying the detailed conditions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class GetElectronicInvoicesFilter

        Private codiceUfficioField As String

        ''' <summary>
        ''' A Nullable date with a Specified flag gives three outcomes. If the flag is False, no
        ''' element is written. If the flag is True and the value is Nothing, a nil element is
        ''' written. If the flag is True and a date is set, that date is written.
        ''' </summary>
        Private endDateField As Global.System.Nullable(Of Date)

        Private endDateFieldSpecified As Boolean

        Private startDateField As Global.System.Nullable(Of Date)

        Private startDateFieldSpecified As Boolean

        Private stateDataProcessingField As Global.System.Nullable(Of StateDataProcessingEnum)

        Private stateDataProcessingFieldSpecified As Boolean

        Private requestField As GetFattureRequest

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CodiceUfficio() As String
            Get
                Return Me.codiceUfficioField
            End Get
            Set
                Me.codiceUfficioField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: EndDate = New Date(2020, 1, 31) with EndDateSpecified left False sends no end
        ''' bound. The filter then goes out with StartDate alone, or with no dates at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EndDate() As Global.System.Nullable(Of Date)
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same three-way rule as EndDate. Setting a StartDate later than EndDate is not checked
        ''' here and is passed on unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StartDate() As Global.System.Nullable(Of Date)
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Enum-typed processing state, unlike the String member of the same name in
        ''' GetFattureRequest. A value is written under its enum member name, and only when
        ''' StateDataProcessingSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StateDataProcessing() As Global.System.Nullable(Of StateDataProcessingEnum)
            Get
                Return Me.stateDataProcessingField
            End Get
            Set
                Me.stateDataProcessingField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StateDataProcessingSpecified() As Boolean
            Get
                Return Me.stateDataProcessingFieldSpecified
            End Get
            Set
                Me.stateDataProcessingFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The lower-case property name becomes the lower-case element name "request". Renaming it
        ''' to match the other properties would change the XML the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property request() As GetFattureRequest
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Detailed invoice search criteria: paired start/end dates for invoice, protocol and
    ''' registration, free-text identifiers, status enums, and condition objects that express
    ''' comparisons on single fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class GetFattureRequest

        ''' <summary>
        ''' The six date members come in Fine/Inizio pairs, each with its own Specified flag. A
        ''' range only applies to the bounds whose flag is True, so one end can be left open.
        ''' </summary>
        Private dataFineField As Global.System.Nullable(Of Date)

        Private dataFineFieldSpecified As Boolean

        Private dataInizioField As Global.System.Nullable(Of Date)

        Private dataInizioFieldSpecified As Boolean

        Private dataProtocolloFineField As Global.System.Nullable(Of Date)

        Private dataProtocolloFineFieldSpecified As Boolean

        Private dataProtocolloInizioField As Global.System.Nullable(Of Date)

        Private dataProtocolloInizioFieldSpecified As Boolean

        Private dataRegistrazioneFineField As Global.System.Nullable(Of Date)

        Private dataRegistrazioneFineFieldSpecified As Boolean

        Private dataRegistrazioneInizioField As Global.System.Nullable(Of Date)

        Private dataRegistrazioneInizioFieldSpecified As Boolean

        ''' <summary>
        ''' Condition-typed members hold small comparison objects rather than plain values. A
        ''' Nothing condition is sent as a nil element, and a filled one carries only the
        ''' comparisons its own properties set.
        ''' </summary>
        Private documentTypeField As NumberConditionOfString

        Private electronicInvoiceOutcomeField As String

        Private electronicInvoiceStateField As NumberConditionOfString

        Private filenameInvoiceField As StringCondition

        Private idSdiField As NumberConditionOfLong

        Private invoiceDateField As NumberConditionOfDateTime

        Private invoiceNumberField As StringCondition

        Private numeroProtocolloField As String

        Private numeroRegistrazioneField As String

        Private senderFiscalCodeField As StringCondition

        Private senderNameField As StringCondition

        Private senderVatField As StringCondition

        Private sezionaleField As String

        ''' <summary>
        ''' Plain String here, whereas GetElectronicInvoicesFilter uses an enum for its member of
        ''' the same name. Values placed here are not checked against any enum.
        ''' </summary>
        Private stateDataProcessingField As String

        Private statoArchiviazioneField As Global.System.Nullable(Of StatoArchiviazioneEnum)

        Private statoArchiviazioneFieldSpecified As Boolean

        Private statoEsitiField As Global.System.Nullable(Of StatoEsitiEnum)

        Private statoEsitiFieldSpecified As Boolean

        ''' <summary>
        ''' A non-nullable enum field starts at the zero value of StatoProtocolloEnum. Without
        ''' statoProtocolloFieldSpecified that zero value is never sent, so the flag is what turns
        ''' this filter on.
        ''' </summary>
        Private statoProtocolloField As StatoProtocolloEnum

        Private statoProtocolloFieldSpecified As Boolean

        Private statoRegistrazioneField As StatoRegistrazioneEnum

        Private statoRegistrazioneFieldSpecified As Boolean

        Private transmissionFormatField As NumberConditionOfString

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataFine() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataFineField
            End Get
            Set
                Me.dataFineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataFineSpecified() As Boolean
            Get
                Return Me.dataFineFieldSpecified
            End Get
            Set
                Me.dataFineFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataInizio() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataInizioField
            End Get
            Set
                Me.dataInizioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataInizioSpecified() As Boolean
            Get
                Return Me.dataInizioFieldSpecified
            End Get
            Set
                Me.dataInizioFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataProtocolloFine() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataProtocolloFineField
            End Get
            Set
                Me.dataProtocolloFineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataProtocolloFineSpecified() As Boolean
            Get
                Return Me.dataProtocolloFineFieldSpecified
            End Get
            Set
                Me.dataProtocolloFineFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataProtocolloInizio() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataProtocolloInizioField
            End Get
            Set
                Me.dataProtocolloInizioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataProtocolloInizioSpecified() As Boolean
            Get
                Return Me.dataProtocolloInizioFieldSpecified
            End Get
            Set
                Me.dataProtocolloInizioFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRegistrazioneFine() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataRegistrazioneFineField
            End Get
            Set
                Me.dataRegistrazioneFineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataRegistrazioneFineSpecified() As Boolean
            Get
                Return Me.dataRegistrazioneFineFieldSpecified
            End Get
            Set
                Me.dataRegistrazioneFineFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DataRegistrazioneInizio() As Global.System.Nullable(Of Date)
            Get
                Return Me.dataRegistrazioneInizioField
            End Get
            Set
                Me.dataRegistrazioneInizioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DataRegistrazioneInizioSpecified() As Boolean
            Get
                Return Me.dataRegistrazioneInizioFieldSpecified
            End Get
            Set
                Me.dataRegistrazioneInizioFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as NumberConditionOfString. Through the XmlInclude on that class, it may also hold
        ''' a StringCondition, which is then written with an xsi:type attribute naming the subclass.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentType() As NumberConditionOfString
            Get
                Return Me.documentTypeField
            End Get
            Set
                Me.documentTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ElectronicInvoiceOutcome() As String
            Get
                Return Me.electronicInvoiceOutcomeField
            End Get
            Set
                Me.electronicInvoiceOutcomeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ElectronicInvoiceState() As NumberConditionOfString
            Get
                Return Me.electronicInvoiceStateField
            End Get
            Set
                Me.electronicInvoiceStateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FilenameInvoice() As StringCondition
            Get
                Return Me.filenameInvoiceField
            End Get
            Set
                Me.filenameInvoiceField = value
            End Set
        End Property

        ''' <summary>
        ''' IdSdi is a Long condition here, not the plain Long used in
        ''' PassiveInvoiceAccountingNotesRequest. Any mix of its comparisons, such as a between
        ''' range or an in-list, is passed as built.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdSdi() As NumberConditionOfLong
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property

        ''' <summary>
        ''' Dates use NumberConditionOfDateTime, so only its equality, range and in-list members
        ''' apply. The text operators of StringCondition are not available for this member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InvoiceDate() As NumberConditionOfDateTime
            Get
                Return Me.invoiceDateField
            End Get
            Set
                Me.invoiceDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InvoiceNumber() As StringCondition
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroProtocollo() As String
            Get
                Return Me.numeroProtocolloField
            End Get
            Set
                Me.numeroProtocolloField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumeroRegistrazione() As String
            Get
                Return Me.numeroRegistrazioneField
            End Get
            Set
                Me.numeroRegistrazioneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SenderFiscalCode() As StringCondition
            Get
                Return Me.senderFiscalCodeField
            End Get
            Set
                Me.senderFiscalCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SenderName() As StringCondition
            Get
                Return Me.senderNameField
            End Get
            Set
                Me.senderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SenderVat() As StringCondition
            Get
                Return Me.senderVatField
            End Get
            Set
                Me.senderVatField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Sezionale() As String
            Get
                Return Me.sezionaleField
            End Get
            Set
                Me.sezionaleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StateDataProcessing() As String
            Get
                Return Me.stateDataProcessingField
            End Get
            Set
                Me.stateDataProcessingField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable enums with a Specified flag follow the same three states as the dates: omitted,
        ''' nil, or the named value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StatoArchiviazione() As Global.System.Nullable(Of StatoArchiviazioneEnum)
            Get
                Return Me.statoArchiviazioneField
            End Get
            Set
                Me.statoArchiviazioneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoArchiviazioneSpecified() As Boolean
            Get
                Return Me.statoArchiviazioneFieldSpecified
            End Get
            Set
                Me.statoArchiviazioneFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StatoEsiti() As Global.System.Nullable(Of StatoEsitiEnum)
            Get
                Return Me.statoEsitiField
            End Get
            Set
                Me.statoEsitiField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoEsitiSpecified() As Boolean
            Get
                Return Me.statoEsitiFieldSpecified
            End Get
            Set
                Me.statoEsitiFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike StatoArchiviazione and StatoEsiti, this enum is not nullable. With
        ''' StatoProtocolloSpecified set to True, it always sends a concrete value, never nil.
        ''' </summary>
        Public Property StatoProtocollo() As StatoProtocolloEnum
            Get
                Return Me.statoProtocolloField
            End Get
            Set
                Me.statoProtocolloField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoProtocolloSpecified() As Boolean
            Get
                Return Me.statoProtocolloFieldSpecified
            End Get
            Set
                Me.statoProtocolloFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as StatoProtocollo. Remember to set StatoRegistrazioneSpecified, because
        ''' assigning StatoRegistrazione alone changes nothing on the wire.
        ''' </summary>
        Public Property StatoRegistrazione() As StatoRegistrazioneEnum
            Get
                Return Me.statoRegistrazioneField
            End Get
            Set
                Me.statoRegistrazioneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatoRegistrazioneSpecified() As Boolean
            Get
                Return Me.statoRegistrazioneFieldSpecified
            End Get
            Set
                Me.statoRegistrazioneFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like DocumentType, this may hold a StringCondition in place of a
        ''' NumberConditionOfString.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TransmissionFormat() As NumberConditionOfString
            Get
                Return Me.transmissionFormatField
            End Get
            Set
                Me.transmissionFormatField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds an in-list test on top of the string comparisons of BasicConditionOfString. XmlInclude
    ''' names StringCondition so that a property declared with this type can carry that subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StringCondition)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class NumberConditionOfString
        Inherits BasicConditionOfString

        ''' <summary>
        ''' Candidate values for the in-list test. No de-duplication or size limit is applied, so
        ''' duplicates and an empty list are sent exactly as given.
        ''' </summary>
        Private inField() As String

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property [In]() As String()
            Get
                Return Me.inField
            End Get
            Set
                Me.inField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the string condition chain: StringCondition inherits NumberConditionOfString, which
    ''' inherits this class. Both XmlInclude entries let the serializer recognize either subclass
    ''' wherever this base type is declared, and write it with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StringCondition)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NumberConditionOfString)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class BasicConditionOfString

        ''' <summary>
        ''' Between carries no check on its length, so the number of bounds sent is whatever the
        ''' caller puts in the array.
        ''' </summary>
        Private betweenField() As String

        Private greaterThanField As String

        Private greaterThanOrEqualField As String

        Private isEqualField As String

        Private isNotEqualField As String

        ''' <summary>
        ''' The only member here with a Specified flag, because it is a value type. Every string
        ''' comparison member is a reference type and has no flag.
        ''' </summary>
        Private isNullField As Global.System.Nullable(Of Boolean)

        Private isNullFieldSpecified As Boolean

        Private lessThanField As String

        Private lessThanOrEqualField As String

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property Between() As String()
            Get
                Return Me.betweenField
            End Get
            Set
                Me.betweenField = value
            End Set
        End Property

        ''' <summary>
        ''' Unset string comparisons are Nothing and are each written as nil elements, because of
        ''' IsNullable. A StringCondition with only Contains set still sends nil GreaterThan,
        ''' IsEqual and the rest.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GreaterThan() As String
            Get
                Return Me.greaterThanField
            End Get
            Set
                Me.greaterThanField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GreaterThanOrEqual() As String
            Get
                Return Me.greaterThanOrEqualField
            End Get
            Set
                Me.greaterThanOrEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsEqual() As String
            Get
                Return Me.isEqualField
            End Get
            Set
                Me.isEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsNotEqual() As String
            Get
                Return Me.isNotEqualField
            End Get
            Set
                Me.isNotEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsNull() As Global.System.Nullable(Of Boolean)
            Get
                Return Me.isNullField
            End Get
            Set
                Me.isNullField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNullSpecified() As Boolean
            Get
                Return Me.isNullFieldSpecified
            End Get
            Set
                Me.isNullFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LessThan() As String
            Get
                Return Me.lessThanField
            End Get
            Set
                Me.lessThanField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LessThanOrEqual() As String
            Get
                Return Me.lessThanOrEqualField
            End Get
            Set
                Me.lessThanOrEqualField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deepest class in the string chain. It inherits equality, range and in-list members and adds
    ''' substring and prefix tests. No XmlInclude is needed here, because nothing derives from it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class StringCondition
        Inherits NumberConditionOfString

        Private containsField As String

        Private startsWithField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contains() As String
            Get
                Return Me.containsField
            End Get
            Set
                Me.containsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StartsWith() As String
            Get
                Return Me.startsWithField
            End Get
            Set
                Me.startsWithField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Long counterpart of NumberConditionOfString, adding an in-list test over 64-bit numbers to
    ''' BasicConditionOfLong.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class NumberConditionOfLong
        Inherits BasicConditionOfLong

        ''' <summary>
        ''' Array items are Long values that can never be Nothing. IsNullable false on the items
        ''' matches that, while the wrapper itself can still be nil.
        ''' </summary>
        Private inField() As Long

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property [In]() As Long()
            Get
                Return Me.inField
            End Get
            Set
                Me.inField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Numeric comparisons on a Long. Unlike the string version, each comparison is a value type
    ''' with its own Specified flag. XmlInclude lets properties of this type carry a
    ''' NumberConditionOfLong.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NumberConditionOfLong)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class BasicConditionOfLong

        ''' <summary>
        ''' Range bounds for Between. Items are non-nillable Longs, and the array length is not
        ''' checked.
        ''' </summary>
        Private betweenField() As Long

        ''' <summary>
        ''' Each comparison value below is paired with a flag. Only comparisons whose flag is True
        ''' are written, so unused ones cost nothing in the XML, unlike in BasicConditionOfString.
        ''' </summary>
        Private greaterThanField As Long

        Private greaterThanFieldSpecified As Boolean

        Private greaterThanOrEqualField As Long

        Private greaterThanOrEqualFieldSpecified As Boolean

        Private isEqualField As Long

        Private isEqualFieldSpecified As Boolean

        Private isNotEqualField As Long

        Private isNotEqualFieldSpecified As Boolean

        Private isNullField As Global.System.Nullable(Of Boolean)

        Private isNullFieldSpecified As Boolean

        Private lessThanField As Long

        Private lessThanFieldSpecified As Boolean

        Private lessThanOrEqualField As Long

        Private lessThanOrEqualFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property Between() As Long()
            Get
                Return Me.betweenField
            End Get
            Set
                Me.betweenField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: GreaterThan = 100 with GreaterThanSpecified = True writes a GreaterThan element
        ''' of 100. Without the flag the element is absent, even though the field holds 100.
        ''' </summary>
        Public Property GreaterThan() As Long
            Get
                Return Me.greaterThanField
            End Get
            Set
                Me.greaterThanField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GreaterThanSpecified() As Boolean
            Get
                Return Me.greaterThanFieldSpecified
            End Get
            Set
                Me.greaterThanFieldSpecified = value
            End Set
        End Property

        Public Property GreaterThanOrEqual() As Long
            Get
                Return Me.greaterThanOrEqualField
            End Get
            Set
                Me.greaterThanOrEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GreaterThanOrEqualSpecified() As Boolean
            Get
                Return Me.greaterThanOrEqualFieldSpecified
            End Get
            Set
                Me.greaterThanOrEqualFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' IsEqual defaults to 0. Only IsEqualSpecified distinguishes a real test for zero from no
        ''' equality test at all.
        ''' </summary>
        Public Property IsEqual() As Long
            Get
                Return Me.isEqualField
            End Get
            Set
                Me.isEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsEqualSpecified() As Boolean
            Get
                Return Me.isEqualFieldSpecified
            End Get
            Set
                Me.isEqualFieldSpecified = value
            End Set
        End Property

        Public Property IsNotEqual() As Long
            Get
                Return Me.isNotEqualField
            End Get
            Set
                Me.isNotEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNotEqualSpecified() As Boolean
            Get
                Return Me.isNotEqualFieldSpecified
            End Get
            Set
                Me.isNotEqualFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean with its own flag. The flag set and the value Nothing gives a nil
        ''' IsNull element, the flag set and True or False gives that value, and the flag clear
        ''' gives no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsNull() As Global.System.Nullable(Of Boolean)
            Get
                Return Me.isNullField
            End Get
            Set
                Me.isNullField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNullSpecified() As Boolean
            Get
                Return Me.isNullFieldSpecified
            End Get
            Set
                Me.isNullFieldSpecified = value
            End Set
        End Property

        Public Property LessThan() As Long
            Get
                Return Me.lessThanField
            End Get
            Set
                Me.lessThanField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LessThanSpecified() As Boolean
            Get
                Return Me.lessThanFieldSpecified
            End Get
            Set
                Me.lessThanFieldSpecified = value
            End Set
        End Property

        Public Property LessThanOrEqual() As Long
            Get
                Return Me.lessThanOrEqualField
            End Get
            Set
                Me.lessThanOrEqualField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LessThanOrEqualSpecified() As Boolean
            Get
                Return Me.lessThanOrEqualFieldSpecified
            End Get
            Set
                Me.lessThanOrEqualFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Date counterpart of the in-list condition. It inherits the date comparisons from
    ''' BasicConditionOfDateTime and is used by GetFattureRequest.InvoiceDate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class NumberConditionOfDateTime
        Inherits BasicConditionOfDateTime

        ''' <summary>
        ''' Candidate dates for the in-list test. Items are non-nillable, so every entry must be a
        ''' concrete Date, and an empty array sends an empty list.
        ''' </summary>
        Private inField() As Date

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property [In]() As Date()
            Get
                Return Me.inField
            End Get
            Set
                Me.inField = value
            End Set
        End Property
    End Class

End Namespace
