' Defines the data objects that travel as XML between this program and a web service. Each class
' is only a set of public auto-properties that XmlSerializer writes out and reads back element by
' element, and all of them share one XML type namespace so that the element names match on both
' sides. None of the classes has logic. A caller fills in the properties and passes the instance
' along, and the attributes then decide which empty values are sent as nil, which are left out and
' which go out as defaults. Firmatario nests FirmaAutomatica and two more parameter types, and
' ElectronicInvoiceCountersFilter registers its subclass ElectronicInvoiceStateCountersFilter
' through XmlInclude.
Namespace testfe

    ''' <summary>
    ''' Serializable allows runtime serialization, XmlType places the type in the service's XML
    ''' namespace, and DesignerCategory("code") keeps the designer from opening the class as a
    ''' component.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ParametriSoggettoFirmatario

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to build instances while reading
        ''' XML. DebuggerNonUserCode makes the debugger step over it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Nullable(Of Integer) with IsNullable:=True writes an element marked xsi:nil="true" when
        ''' there is no value, instead of dropping the element. The receiver can therefore tell an
        ''' explicit empty Id from a zero Id.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property Id As Nullable(Of Integer)
        ''' <summary>
        ''' A String property with no XmlElement attribute is left out of the XML when it is
        ''' Nothing. An empty string produces an empty element instead.
        ''' </summary>
        Public Property IdFirmatario As String
        Public Property IdSoggetto As String
        Public Property Ruolo As String
        Public Property Mansione As String
        ''' <summary>
        ''' A plain Boolean always serializes, so an unset IsSignatory goes out as false. Unlike
        ''' IsSoggettoLavoro below, it cannot express an unknown value.
        ''' </summary>
        Public Property IsSignatory As Boolean
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IsSoggettoLavoro As Nullable(Of Boolean)
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Reaches the XML as the child element Firmatario.FirmaAutomatica. It holds the
    ''' automatic-signature settings next to the signer's personal details.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class FirmaAutomatica

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property UrlServizio As String
        Public Property Societa As String
        Public Property CodiceDispositivo As String
        Public Property Pin As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property Consenso As Nullable(Of Boolean)
        Public Property SerialNumberCert As String

        Public Property Nome As String
        Public Property Cognome As String
        Public Property CodiceFiscale As String
        Public Property PartitaIva As String
        Public Property PartitaIvaPaese As String
        Public Property Email As String
        Public Property EmailPec As String
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Root signer record. Its scalar fields are written first, then the three nested objects, each
    ''' as its own child element.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class Firmatario

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property Id As Nullable(Of Integer)
        ''' <summary>
        ''' These Integer ids are not nullable, so an unset one is sent as 0 rather than omitted.
        ''' </summary>
        Public Property IdCliente As Integer
        Public Property IdUtente As Integer
        Public Property IdUtenteSD As Integer
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IsProvisioning As Nullable(Of Boolean)
        Public Property DatabaseRif As String

        Public Property AnagraficaTitolo As String
        Public Property AnagraficaCodiceEORI As String

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property TipoSoggetto As Nullable(Of TipoSoggetto)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property SoggettoGiuridico As Nullable(Of Boolean)

        ''' <summary>
        ''' A nested object without IsNullable is omitted completely when Nothing. When set, all of
        ''' its own properties are written under this element.
        ''' </summary>
        Public Property FirmaAutomatica As FirmaAutomatica

        Public Property ParametriSdC As ParametriSdC

        Public Property ParametriCustomSdC As ParametriCustomSdC
    End Class

End Namespace

Namespace testfe
    ''' <summary>
    ''' Pairs a customer id with a RefreshLegalStorageStatus value. Both are value types, so each is
    ''' always present in the XML.
    ''' </summary>
    <System.Serializable(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")> _
    Public Class ElectronicInvoicesLegalStorageStatus

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdCustomer() As Int32
        ''' <summary>
        ''' The brackets only escape the Visual Basic keyword; the element is still named Type.
        ''' </summary>
        Public Property [Type]() As RefreshLegalStorageStatus
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Every non-nullable property here (the ids, enums and package counts) is always written. The
    ''' last three are nullable and become nil elements when unset.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")> _
    Public Class LegalStoragePdV

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdCustomer As Integer
        Public Property DocType As DocType
        Public Property ServiceType As ServiceType
        ''' <summary>
        ''' The interval is passed as raw text with no format check in this class, so the service
        ''' alone decides what it accepts.
        ''' </summary>
        Public Property IntervalRdV As String
        Public Property IntervalPdA As String
        ''' <summary>
        ''' An unset package count is sent as 0, which the receiver cannot tell apart from an
        ''' explicit zero.
        ''' </summary>
        Public Property PackagesRdV As Integer
        Public Property PackagesPdA As Integer
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property SendEmailRdV As Nullable(Of Boolean)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property MaxDocs As Nullable(Of Integer)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property Days As Nullable(Of Integer)

    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Groups three id lists by document kind, together with the identity data of the requesting
    ''' person.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class LegalStoragePdD

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each array is written as a wrapper element with one child string element per entry.
        ''' Nothing omits the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        Public Property IdsDocInvoice As String()
        Public Property IdsDocOutcome As String()
        Public Property IdsDocAttachment As String()

        Public Property UserName As String
        Public Property UserLastname As String
        Public Property CountryTaxCode As String
        Public Property TaxCode As String
        Public Property CountryVatNumber As String
        Public Property VatNumber As String
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Holds only a list of ids, serialized as the same wrapper of string children described for
    ''' LegalStoragePdD.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class LegalStorageRdV

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdsRdV As String()

    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Filter for a PDF request. IdSdi, FileType and SimplifiedView can be sent as nil, while
    ''' GetAttachments always goes out as true or false.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class ElectronicInvoiceFilterPdf

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi As Nullable(Of Long)
        Public Property Filename As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property FileType As Nullable(Of TipoFile)
        Public Property CodiceUfficio As String
        Public Property IdEsito As String
        ''' <summary>
        ''' Defaults to false when not set, so attachments are requested only when the caller sets
        ''' this explicitly.
        ''' </summary>
        Public Property GetAttachments As Boolean
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property SimplifiedView As Nullable(Of Boolean)
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Wraps a single outcome id string, which is left out of the XML when Nothing.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")> _
    Public Class FileOutcome

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdOutcome() As String
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Identifies an invoice by string id and, optionally, by numeric IdSdi.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class FileInvoice

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdInvoice() As String

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi() As Nullable(Of Long)

        ''' <summary>
        ''' Always serialized, with false as the default when not set.
        ''' </summary>
        Public Property ExtractionP7M() As Boolean
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Unlike the other filters, IdSdi here is a plain Long. It is always sent, and an unset value
    ''' goes out as 0 rather than nil.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ElectronicInvoiceLegalStorageStatusFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdSdi As Long
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property TypeDocument As Nullable(Of TipoDocumento)
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Log filter over a date range. Each bound is optional and becomes a nil element when unset.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")> _
    Public Class ElectronicInvoiceLogFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi As Nullable(Of Long)
        Public Property Filename As String
        Public Property Service As String
        Public Property Message As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property DateStart As Nullable(Of Date)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property DateEnd As Nullable(Of Date)

    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Looks up e-mail data by invoice id and security code. IdSdi is optional.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ElectronicInvoiceEmailFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdInvoice As String
        Public Property SecurityCode As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi As Nullable(Of Long)
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Outcome filter. Only DataFullOutcomes is a non-nullable value, so it is the one field always
    ''' present.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ElectronicInvoiceOutcomeFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IdInvoice As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi As Nullable(Of Long)
        Public Property FilenameInvoice As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property StatusLegalStorage As Nullable(Of StatoArchiviazione)
        ''' <summary>
        ''' Sent as false unless set, which presumably keeps the summary form of outcomes as the
        ''' default.
        ''' </summary>
        Public Property DataFullOutcomes As Boolean
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' The widest invoice filter. Its nullable fields can each be nil independently, while its two
    ''' plain Booleans are always written.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ElectronicInvoiceFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IdSdi As Nullable(Of Long)
        Public Property FilenameZip As String
        Public Property FilenameInvoice As String
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property DateStart As Nullable(Of Date)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property DateEnd As Nullable(Of Date)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property StatusLegalStorage As Nullable(Of StatoArchiviazione)
        ''' <summary>
        ''' These two flags are always written and default to false when the caller leaves them
        ''' alone.
        ''' </summary>
        Public Property DataCustomerServicesConsumption As Boolean
        Public Property DataFullInvoices As Boolean
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property Proforma As Nullable(Of Boolean)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property IsCoworker As Nullable(Of Boolean)
        ''' <summary>
        ''' Plain string with no allowed-values check here. It carries the same kind of
        ''' processing-state text that ElectronicInvoiceStatesDateProcessingParams sets.
        ''' </summary>
        Public Property StateDataProcessing As String
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Holds an id list together with a single state string, so one request carries one state value
    ''' for the whole list.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class ElectronicInvoiceStatesDateProcessingParams

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Serialized as a wrapper element with one long child element per id. Nothing omits the
        ''' wrapper.
        ''' </summary>
        Public Property IdSdiList() As Long()

        Public Property NewStateDataProcessing() As String
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Value and description pair. Both are strings and are omitted when Nothing.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ElectronicInvoiceStateDataProcessing

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property Value As String

        Public Property Description As String
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' Single-id form of a state change: one IdSdi with one new state string.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ElectronicInvoiceUpdateParams

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Not nullable, so it is always sent, and an unset value goes out as 0.
        ''' </summary>
        Public Property IdSdi() As Long

        Public Property NewState() As String
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Three independent switches that are always sent. Any switch the caller does not set goes out
    ''' as false.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ElectronicInvoiceCounterAnomaliesFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        Public Property IncludeOfficeCodesWithoutCustomers As Boolean

        Public Property IncludeOfficeCodesWithCustomers As Boolean

        Public Property IncludeOfficeCodesWithNoSignalFlag As Boolean
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' XmlInclude registers the subclass, so an ElectronicInvoiceStateCountersFilter passed where
    ''' this base type is declared is written with an xsi:type marker. Without it, XmlSerializer
    ''' throws InvalidOperationException for the unknown derived type.
    ''' </summary>
    <System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough(), _
    System.ComponentModel.DesignerCategory("code"), _
    System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
    System.Xml.Serialization.XmlInclude(GetType(ElectronicInvoiceStateCountersFilter)), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class ElectronicInvoiceCountersFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Years are Short and months are Byte, each nullable. No range check exists here, so, for
        ''' example, MonthStart = 13 is serialized unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property YearStart As Nullable(Of Short)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property MonthStart As Nullable(Of Byte)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property YearEnd As Nullable(Of Short)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property MonthEnd As Nullable(Of Byte)
        <System.Xml.Serialization.XmlElement(IsNullable:=True)> _
        Public Property ProformaInvoice As Nullable(Of Boolean)
    End Class
End Namespace

Namespace testfe
    ''' <summary>
    ''' Adds partial-match text fields to the counter filter. XmlSerializer writes the inherited
    ''' year, month and proforma elements before these.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategory("code"), _
     System.Diagnostics.DebuggerStepThrough()> _
    Public Class ElectronicInvoiceStateCountersFilter
        Inherits ElectronicInvoiceCountersFilter

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' Calls the base constructor, which is empty, so the only effect is to keep the
            ' standard construction order.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Partial text filters, each left out of the XML when Nothing.
        ''' </summary>
        Public Property PartialVat As String
        Public Property PartialCF As String
        Public Property PartialCustomerCode As String
    End Class
End Namespace

Namespace testfe

    ''' <summary>
    ''' XmlInclude makes the serializer aware of InvoiceMode when it builds the XML mapping for
    ''' Invoice.
    ''' </summary>
    <System.Serializable(), _
        System.Diagnostics.DebuggerStepThrough(), _
        System.ComponentModel.DesignerCategory("code"), _
        System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/"), _
        System.Xml.Serialization.XmlInclude(GetType(InvoiceMode)), _
        System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0")> _
    Public Class Invoice

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Uid and SecurityCode are both strings and are left out of the XML when Nothing.
        ''' </summary>
        Public Property Uid() As String

        Public Property SecurityCode() As String
    End Class
End Namespace
