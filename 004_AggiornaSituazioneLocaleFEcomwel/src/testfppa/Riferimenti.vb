' Defines the classes that are written to and read from XML messages by XmlSerializer:
' authorization code lists, legal-storage requests for documents and their history, file payloads,
' and attachment requests and responses, with StandardResponse as a shared result base. Each class
' only keeps values in private backing fields behind plain get/set properties, with no checks or
' logic. The XML attributes on each class and property set element names, namespaces, nil handling
' and whether an element is written at all. Most value-type members are paired with an XmlIgnore'd
' ...Specified flag that the serializer reads, so callers set the value and its flag together
' before sending, and check the flag after receiving. StandardResponse and AttachmentIdentifier
' are declared with XmlInclude, so their subclasses can travel wherever the base type is declared.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfppa
    
    ''' <summary>
    ''' Carries two string arrays, CodiciIpaAutorizzatiLettura and CodiciIpaAutorizzatiScrittura,
    ''' and nothing else. Its XML type namespace is the same one StandardResponse uses, and differs
    ''' from most other classes here. Serializable also allows runtime serialization of instances.
    ''' DebuggerStepThrough makes the debugger pass over these accessors when stepping.
    ''' DesignerCategory("code") keeps the file opening as code rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Class Autorizzazione
        
        ''' <summary>
        ''' Stays Nothing until a caller or the deserializer assigns an array, so readers must allow
        ''' for Nothing as well as for an empty array.
        ''' </summary>
        Private codiciIpaAutorizzatiLetturaField() As String
        
        Private codiciIpaAutorizzatiScritturaField() As String
        
        ''' <summary>
        ''' XmlArray wraps the items in one CodiciIpaAutorizzatiLettura element, with each item
        ''' written as a string element. IsNullable makes a Nothing array come out as that wrapper
        ''' marked xsi:nil, while a zero-length array gives an empty wrapper, so "no list" and
        ''' "empty list" stay distinct on the wire. XmlArrayItem puts the item elements in their own
        ''' array namespace instead of the class's namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property CodiciIpaAutorizzatiLettura() As String()
            Get
                ' Hands back the stored array reference itself, not a copy, so changing its
                ' elements changes what this object will later serialize.
                Return Me.codiciIpaAutorizzatiLetturaField
            End Get
            Set
                Me.codiciIpaAutorizzatiLetturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same wrapper, item-namespace and nil rules as CodiciIpaAutorizzatiLettura;
        ''' the two lists are independent, and nothing here keeps them consistent with each other.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property CodiciIpaAutorizzatiScrittura() As String()
            Get
                Return Me.codiciIpaAutorizzatiScritturaField
            End Get
            Set
                Me.codiciIpaAutorizzatiScritturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one history entry and is returned inside
    ''' GetRequestLegalStoragePddHistoryResponse.History. Apart from the strings, every member has a
    ''' Specified flag, so a sender can leave any of those elements out of the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class RequestLegalStorageHistory
        
        ''' <summary>
        ''' Deleted combines Nullable with a Specified flag, which gives three wire states. With the
        ''' flag False, no element is written. With the flag True and the value Nothing, an xsi:nil
        ''' element is written. With the flag True and a value, that value is written.
        ''' </summary>
        Private deletedField As System.Nullable(Of Boolean)
        
        Private deletedFieldSpecified As Boolean
        
        Private iD_ConservationSystemField As String
        
        Private iD_RequestLegalStorageHistoryField As System.Nullable(Of Long)
        
        Private iD_RequestLegalStorageHistoryFieldSpecified As Boolean
        
        Private idCustomerServiceField As System.Nullable(Of Long)
        
        Private idCustomerServiceFieldSpecified As Boolean
        
        Private insertDateField As System.Nullable(Of Date)
        
        Private insertDateFieldSpecified As Boolean
        
        Private opCompletedField As Boolean
        
        Private opCompletedFieldSpecified As Boolean
        
        Private opErrorsField As String
        
        Private opStateField As RequestLegalStorageHistoryState
        
        Private opStateFieldSpecified As Boolean
        
        Private serviceTypeField As String
        
        Private updateDateField As System.Nullable(Of Date)
        
        Private updateDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Example: setting Deleted = True but leaving DeletedSpecified False sends no Deleted
        ''' element at all, so the receiver sees the value as absent. When reading, the serializer
        ''' sets DeletedSpecified to True whenever it reads a Deleted element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Deleted() As System.Nullable(Of Boolean)
            Get
                Return Me.deletedField
            End Get
            Set
                Me.deletedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself off the wire. The serializer finds the flag by the
        ''' member name followed by "Specified", so renaming either property alone breaks the
        ''' pairing and the element is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DeletedSpecified() As Boolean
            Get
                Return Me.deletedFieldSpecified
            End Get
            Set
                Me.deletedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Strings here have no Specified flag, so this element is always written. A Nothing value
        ''' becomes an xsi:nil element instead of being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ID_ConservationSystem() As String
            Get
                Return Me.iD_ConservationSystemField
            End Get
            Set
                Me.iD_ConservationSystemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same three-state rule as Deleted. Reading .Value while the property is
        ''' Nothing throws InvalidOperationException, so callers check HasValue first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ID_RequestLegalStorageHistory() As System.Nullable(Of Long)
            Get
                Return Me.iD_RequestLegalStorageHistoryField
            End Get
            Set
                Me.iD_RequestLegalStorageHistoryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ID_RequestLegalStorageHistorySpecified() As Boolean
            Get
                Return Me.iD_RequestLegalStorageHistoryFieldSpecified
            End Get
            Set
                Me.iD_RequestLegalStorageHistoryFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Long with a flag, handled like ID_RequestLegalStorageHistory. Both the value
        ''' and IdCustomerServiceSpecified must be set for the element to appear.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdCustomerService() As System.Nullable(Of Long)
            Get
                Return Me.idCustomerServiceField
            End Get
            Set
                Me.idCustomerServiceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdCustomerServiceSpecified() As Boolean
            Get
                Return Me.idCustomerServiceFieldSpecified
            End Get
            Set
                Me.idCustomerServiceFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A date that is written only while InsertDateSpecified is True; with the flag True and
        ''' the value Nothing it goes out as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InsertDate() As System.Nullable(Of Date)
            Get
                Return Me.insertDateField
            End Get
            Set
                Me.insertDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InsertDateSpecified() As Boolean
            Get
                Return Me.insertDateFieldSpecified
            End Get
            Set
                Me.insertDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean without IsNullable, so it can never be nil and absence is shown only
        ''' through OpCompletedSpecified. After reading, False with the flag False means the element
        ''' was missing, while False with the flag True means the sender really sent False.
        ''' </summary>
        Public Property OpCompleted() As Boolean
            Get
                Return Me.opCompletedField
            End Get
            Set
                Me.opCompletedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpCompletedSpecified() As Boolean
            Get
                Return Me.opCompletedFieldSpecified
            End Get
            Set
                Me.opCompletedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, as nil when Nothing. The class does not tie its contents to OpCompleted
        ''' or OpState.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OpErrors() As String
            Get
                Return Me.opErrorsField
            End Get
            Set
                Me.opErrorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A non-nullable enum member. Until it is assigned, it holds the enum's zero value, and it
        ''' is written only when OpStateSpecified is True, so an unset state and a zero state look
        ''' the same unless the flag is checked.
        ''' </summary>
        Public Property OpState() As RequestLegalStorageHistoryState
            Get
                Return Me.opStateField
            End Get
            Set
                Me.opStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OpStateSpecified() As Boolean
            Get
                Return Me.opStateFieldSpecified
            End Get
            Set
                Me.opStateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, like the other strings in this class, and nil when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ServiceType() As String
            Get
                Return Me.serviceTypeField
            End Get
            Set
                Me.serviceTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same flag-and-nullable handling as InsertDate. The class does not compare
        ''' the two dates.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UpdateDate() As System.Nullable(Of Date)
            Get
                Return Me.updateDateField
            End Get
            Set
                Me.updateDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpdateDateSpecified() As Boolean
            Get
                Return Me.updateDateFieldSpecified
            End Get
            Set
                Me.updateDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The base result shape: an ErrorMessage string plus a ResponseType value with its flag. The
    ''' XmlInclude lines register both derived responses with the serializer, so an instance of
    ''' either can be written or read where StandardResponse is the declared type, marked by
    ''' xsi:type. Any further subclass that must travel this way needs its own XmlInclude here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetAuthorizationLegalStorageResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetRequestLegalStoragePddHistoryResponse))>  _
    Public Class StandardResponse
        
        Private errorMessageField As String
        
        Private responseTypeField As ResponseType
        
        Private responseTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written, and nil when Nothing. Subclasses inherit it, so every derived response
        ''' carries this element too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property shares its name with its type. It is written only when
        ''' ResponseTypeSpecified is True, so a caller that sets ResponseType but leaves the flag
        ''' False sends no ResponseType element at all.
        ''' </summary>
        Public Property ResponseType() As ResponseType
            Get
                Return Me.responseTypeField
            End Get
            Set
                Me.responseTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResponseTypeSpecified() As Boolean
            Get
                Return Me.responseTypeFieldSpecified
            End Get
            Set
                Me.responseTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds one Boolean, IsAuthorized, to the inherited StandardResponse members. Its type
    ''' namespace differs from the base class's namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class GetAuthorizationLegalStorageResponse
        Inherits StandardResponse
        
        Private isAuthorizedField As Boolean
        
        Private isAuthorizedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to False. Because False is also a real answer, readers check
        ''' IsAuthorizedSpecified to know whether the message actually contained the value.
        ''' </summary>
        Public Property IsAuthorized() As Boolean
            Get
                Return Me.isAuthorizedField
            End Get
            Set
                Me.isAuthorizedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsAuthorizedSpecified() As Boolean
            Get
                Return Me.isAuthorizedFieldSpecified
            End Get
            Set
                Me.isAuthorizedFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds the History array to the inherited StandardResponse members. It is reached through the
    ''' XmlInclude on StandardResponse when the declared type is the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class GetRequestLegalStoragePddHistoryResponse
        Inherits StandardResponse
        
        Private historyField() As RequestLegalStorageHistory
        
        ''' <summary>
        ''' Each entry is written as a RequestLegalStorageHistory element inside the History
        ''' wrapper. Unlike the string arrays here, no item namespace override is given. A Nothing
        ''' array is sent as a nil wrapper, and an empty array as an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property History() As RequestLegalStorageHistory()
            Get
                Return Me.historyField
            End Get
            Set
                Me.historyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the same nine members as LegalStoragePdD plus Email and Year. The two are unrelated
    ''' types with no shared base, so moving data between them means copying member by member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class LegalStorageRequestPdd
        
        Private countryTaxCodeField As String
        
        Private countryVatNumberField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' The three document id arrays start out as Nothing. Each is serialized with its own
        ''' wrapper element and array-namespace string items.
        ''' </summary>
        Private idsDocAttachmentField() As String
        
        Private idsDocInvoiceField() As String
        
        Private idsDocOutcomeField() As String
        
        Private taxCodeField As String
        
        Private userLastnameField As String
        
        Private userNameField As String
        
        Private vatNumberField As String
        
        Private yearField As System.Nullable(Of Integer)
        
        Private yearFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryTaxCode() As String
            Get
                Return Me.countryTaxCodeField
            End Get
            Set
                Me.countryTaxCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryVatNumber() As String
            Get
                Return Me.countryVatNumberField
            End Get
            Set
                Me.countryVatNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper and nil rules as Autorizzazione's arrays. A caller with no ids can
        ''' send either Nothing (a nil wrapper) or an empty array (an empty wrapper), and the two
        ''' differ on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocAttachment() As String()
            Get
                Return Me.idsDocAttachmentField
            End Get
            Set
                Me.idsDocAttachmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocInvoice() As String()
            Get
                Return Me.idsDocInvoiceField
            End Get
            Set
                Me.idsDocInvoiceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocOutcome() As String()
            Get
                Return Me.idsDocOutcomeField
            End Get
            Set
                Me.idsDocOutcomeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every string in this class, it is always written and becomes nil when Nothing. No
        ''' format check is done on tax or VAT values here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TaxCode() As String
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserLastname() As String
            Get
                Return Me.userLastnameField
            End Get
            Set
                Me.userLastnameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only value-type member in this class, so it is the only one with a Specified flag.
        ''' Setting Year alone writes nothing; YearSpecified must also be True. Setting only the
        ''' flag with Year still Nothing writes an xsi:nil Year element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Year() As System.Nullable(Of Integer)
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property YearSpecified() As Boolean
            Get
                Return Me.yearFieldSpecified
            End Get
            Set
                Me.yearFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every member is a string or a string array, so none has a Specified flag, and each element
    ''' is always written, as nil when Nothing. It holds the same member set as
    ''' LegalStorageRequestPdd minus Email and Year.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class LegalStoragePdD
        
        Private countryTaxCodeField As String
        
        Private countryVatNumberField As String
        
        Private idsDocAttachmentField() As String
        
        Private idsDocInvoiceField() As String
        
        Private idsDocOutcomeField() As String
        
        Private taxCodeField As String
        
        Private userLastnameField As String
        
        Private userNameField As String
        
        Private vatNumberField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryTaxCode() As String
            Get
                Return Me.countryTaxCodeField
            End Get
            Set
                Me.countryTaxCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryVatNumber() As String
            Get
                Return Me.countryVatNumberField
            End Get
            Set
                Me.countryVatNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written inside its own wrapper, with the items in the array namespace. The getter
        ''' returns the stored array itself.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocAttachment() As String()
            Get
                Return Me.idsDocAttachmentField
            End Get
            Set
                Me.idsDocAttachmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocInvoice() As String()
            Get
                Return Me.idsDocInvoiceField
            End Get
            Set
                Me.idsDocInvoiceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsDocOutcome() As String()
            Get
                Return Me.idsDocOutcomeField
            End Get
            Set
                Me.idsDocOutcomeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TaxCode() As String
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserLastname() As String
            Get
                Return Me.userLastnameField
            End Get
            Set
                Me.userLastnameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a file's raw bytes with its name. Nothing links the two, so either can be present
    ''' without the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class FileResponse
        
        Private fileField() As Byte
        
        Private filenameField As String
        
        ''' <summary>
        ''' The bytes are written as base64 text, at four characters for each three bytes; for
        ''' example, a 300-byte file becomes 400 characters. Nothing becomes nil, and a zero-length
        ''' array gives an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property File() As Byte()
            Get
                Return Me.fileField
            End Get
            Set
                Me.fileField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one string array of ids in a wrapper element, with items in the array namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class LegalStorageRdV
        
        Private idsRdVField() As String
        
        ''' <summary>
        ''' A Nothing array becomes a nil IdsRdV wrapper, and an empty array an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property IdsRdV() As String()
            Get
                Return Me.idsRdVField
            End Get
            Set
                Me.idsRdVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies an attachment by IdSdi and KeyS3. XmlInclude lets an AttachmentDescriptionRequest
    ''' be sent or read where AttachmentIdentifier is the declared type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AttachmentDescriptionRequest))>  _
    Public Class AttachmentIdentifier
        
        Private idSdiField As Long
        
        Private idSdiFieldSpecified As Boolean
        
        Private keyS3Field As String
        
        ''' <summary>
        ''' A plain Long that defaults to 0. It is written only when IdSdiSpecified is True, so a
        ''' zero IdSdi and a missing one differ only by that flag.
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
        ''' Always written, as nil when Nothing. It is independent of IdSdi, and the class does not
        ''' require either one to be set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inherits IdSdi, its flag and KeyS3, and adds NewDescription. The serializer writes the
    ''' inherited members before the one declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class AttachmentDescriptionRequest
        Inherits AttachmentIdentifier
        
        Private newDescriptionField As String
        
        ''' <summary>
        ''' Always written, and nil when Nothing. No length or content rule is applied in this
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NewDescription() As String
            Get
                Return Me.newDescriptionField
            End Get
            Set
                Me.newDescriptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one attachment as read back: its identifiers, file name and description, size,
    ''' dates and a status number. Each value-type member has its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class AttachmentsResponse
        
        Private attachmentKbSizeField As Long
        
        Private attachmentKbSizeFieldSpecified As Boolean
        
        Private bodyNumberField As System.Nullable(Of Integer)
        
        Private bodyNumberFieldSpecified As Boolean
        
        Private datePdAField As System.Nullable(Of Date)
        
        Private datePdAFieldSpecified As Boolean
        
        Private datePdVField As System.Nullable(Of Date)
        
        Private datePdVFieldSpecified As Boolean
        
        Private dateRdVField As System.Nullable(Of Date)
        
        Private dateRdVFieldSpecified As Boolean
        
        Private fileDescriptionField As String
        
        Private fileNameField As String
        
        Private idDocumentField As String
        
        Private idPdVField As String
        
        Private idRdVField As String
        
        Private idSdiField As System.Nullable(Of Long)
        
        Private idSdiFieldSpecified As Boolean
        
        Private keyS3Field As String
        
        Private statusLegalStorageField As Integer
        
        Private statusLegalStorageFieldSpecified As Boolean
        
        Private uploadDateField As System.Nullable(Of Date)
        
        Private uploadDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain Long held exactly as set or received; the class does no unit conversion. It is
        ''' written only while AttachmentKbSizeSpecified is True.
        ''' </summary>
        Public Property AttachmentKbSize() As Long
            Get
                Return Me.attachmentKbSizeField
            End Get
            Set
                Me.attachmentKbSizeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AttachmentKbSizeSpecified() As Boolean
            Get
                Return Me.attachmentKbSizeFieldSpecified
            End Get
            Set
                Me.attachmentKbSizeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable with a flag. Here BodyNumber can arrive as nil, whereas
        ''' AttachmentRequest.BodyNumber is a plain Integer.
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
        ''' Each of the four dates in this class follows the same rule. The flag decides whether the
        ''' element appears at all, and Nothing with the flag True writes nil.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatePdASpecified() As Boolean
            Get
                Return Me.datePdAFieldSpecified
            End Get
            Set
                Me.datePdAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DatePdV() As System.Nullable(Of Date)
            Get
                Return Me.datePdVField
            End Get
            Set
                Me.datePdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatePdVSpecified() As Boolean
            Get
                Return Me.datePdVFieldSpecified
            End Get
            Set
                Me.datePdVFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateRdVSpecified() As Boolean
            Get
                Return Me.dateRdVFieldSpecified
            End Get
            Set
                Me.dateRdVFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileDescription() As String
            Get
                Return Me.fileDescriptionField
            End Get
            Set
                Me.fileDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdDocument() As String
            Get
                Return Me.idDocumentField
            End Get
            Set
                Me.idDocumentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdPdV() As String
            Get
                Return Me.idPdVField
            End Get
            Set
                Me.idPdVField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdRdV() As String
            Get
                Return Me.idRdVField
            End Get
            Set
                Me.idRdVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike AttachmentIdentifier.IdSdi and AttachmentRequest.IdSdi, this one is Nullable and
        ''' can arrive as nil. Code copying it into those Long members must handle Nothing first,
        ''' because reading .Value on an empty Nullable throws InvalidOperationException.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set
                Me.idSdiFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Integer whose codes are not defined in this class. It reads 0 both when the
        ''' value was never received and when 0 was sent, and StatusLegalStorageSpecified tells the
        ''' two apart.
        ''' </summary>
        Public Property StatusLegalStorage() As Integer
            Get
                Return Me.statusLegalStorageField
            End Get
            Set
                Me.statusLegalStorageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatusLegalStorageSpecified() As Boolean
            Get
                Return Me.statusLegalStorageFieldSpecified
            End Get
            Set
                Me.statusLegalStorageFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UploadDate() As System.Nullable(Of Date)
            Get
                Return Me.uploadDateField
            End Get
            Set
                Me.uploadDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UploadDateSpecified() As Boolean
            Get
                Return Me.uploadDateFieldSpecified
            End Get
            Set
                Me.uploadDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every value member is Nullable with a Specified flag, so any combination of BodyNumber,
    ''' FromDate, IdSdi and ToDate can be left out of the message. KeyS3, as a string, is always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class AttachmentsRequest
        
        Private bodyNumberField As System.Nullable(Of Integer)
        
        Private bodyNumberFieldSpecified As Boolean
        
        Private fromDateField As System.Nullable(Of Date)
        
        Private fromDateFieldSpecified As Boolean
        
        Private idSdiField As System.Nullable(Of Long)
        
        Private idSdiFieldSpecified As Boolean
        
        Private keyS3Field As String
        
        Private toDateField As System.Nullable(Of Date)
        
        Private toDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' BodyNumber is sent only when BodyNumberSpecified is True. Setting the flag while the
        ''' value is Nothing sends an explicit nil instead of omitting the element.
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
        ''' FromDate and ToDate are stored as given; no ordering or range check between them is made
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FromDate() As System.Nullable(Of Date)
            Get
                Return Me.fromDateField
            End Get
            Set
                Me.fromDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FromDateSpecified() As Boolean
            Get
                Return Me.fromDateFieldSpecified
            End Get
            Set
                Me.fromDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable here, unlike the Long IdSdi in AttachmentRequest. It needs IdSdiSpecified set
        ''' to True to reach the message.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IdSdiSpecified() As Boolean
            Get
                Return Me.idSdiFieldSpecified
            End Get
            Set
                Me.idSdiFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property KeyS3() As String
            Get
                Return Me.keyS3Field
            End Get
            Set
                Me.keyS3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ToDate() As System.Nullable(Of Date)
            Get
                Return Me.toDateField
            End Get
            Set
                Me.toDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ToDateSpecified() As Boolean
            Get
                Return Me.toDateFieldSpecified
            End Get
            Set
                Me.toDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries one attachment's content, with its name, description, body number and IdSdi.
    ''' BodyNumber and IdSdi are plain value types with flags, so they cannot be nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Class AttachmentRequest
        
        Private bodyNumberField As Integer
        
        Private bodyNumberFieldSpecified As Boolean
        
        Private fileContentField() As Byte
        
        Private fileDescriptionField As String
        
        Private fileNameField As String
        
        Private idSdiField As Long
        
        Private idSdiFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain Integer. If BodyNumberSpecified is left False, no BodyNumber element is sent,
        ''' and setting the flag without assigning a value sends 0.
        ''' </summary>
        Public Property BodyNumber() As Integer
            Get
                Return Me.bodyNumberField
            End Get
            Set
                Me.bodyNumberField = value
            End Set
        End Property
        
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
        ''' Written as base64 text. A 3-byte payload becomes 4 characters, and Nothing becomes a nil
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property FileContent() As Byte()
            Get
                Return Me.fileContentField
            End Get
            Set
                Me.fileContentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileDescription() As String
            Get
                Return Me.fileDescriptionField
            End Get
            Set
                Me.fileDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Long that defaults to 0. It reaches the message only with IdSdiSpecified True,
        ''' so forgetting the flag drops the identifier silently.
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
    End Class
    
End Namespace
