' Exposes a remote SOAP service to the rest of the program as ordinary VB calls. Each service
' operation gets three kinds of member: a blocking method that hands its arguments to
' SoapHttpClientProtocol.Invoke and casts the returned object array, a pair of ...Async overloads
' built on InvokeAsync, and a private handler that turns the untyped completion into a typed
' ...Completed event. On every call the arguments go into an Object array in declaration order.
' The base class then serializes them with XmlSerializer into a document/literal wrapped envelope,
' posts it to Url and gives back the response parts in the same positional way. The endpoint URL
' and credential settings are shared by all operations. The constructor reads them from
' application settings, and the shadowed Url and UseDefaultCredentials properties keep them
' consistent through one private flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfppa
    
    ''' <summary>
    ''' The XmlInclude entries register the three BasicConditionOf... types with XmlSerializer so
    ''' that instances of them can be written and read where a member's declared type is a base type
    ''' or Object, with an xsi:type marker naming the concrete type. An instance of an unregistered
    ''' type in such a place makes serialization throw. WebServiceBinding names the binding that
    ''' every SoapDocumentMethod attribute below belongs to. DebuggerStepThrough makes the debugger
    ''' step over the bodies of this class instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpsBinding_IFatturaPassivaPA", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BasicConditionOfLong)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BasicConditionOfDateTime)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BasicConditionOfString))>  _
    Public Class FatturaPassivaPA
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for asynchronous Contatto calls. It stays Nothing until the first
        ''' ContattoAsync call with a userState creates it, and that instance is reused for every
        ''' later call. Each operation below has its own field of this kind, filled lazily in the
        ''' same way, so completions of different operations never share a handler.
        ''' </summary>
        Private ContattoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAutorizzazioniOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFattureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFattureParamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFattureFilterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFatturaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFatturaDisinbustataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEsitoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetProtocolloOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetProtocolloSezionaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetDatiProtocolloOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetDatiProtocolloLottoInteroOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetDatiRegistrazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreaEsitoCommittenteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreaEsitoCommittenteSingolaFatturaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStatePassiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesPassiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetUploadImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStateImportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUploadLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoiceToPdfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRapportoVersamentoUAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPacchettoDistribuzioneUAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuthorizationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigurationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetConfigurationAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetPassiveInvoiceAccountingNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListAttachmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFileAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAttachmentDescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInvoiceByIdSdiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesLegalStorageRdVOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetElectronicInvoicesLegalStoragePdDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetRequestLegalStoragePddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRequestLegalStoragePddHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuthorizationLegalStorageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials reflects a caller's choice (True) or was only
        ''' switched on by the constructor because the URL points at localhost (False). The Url
        ''' setter reads it to decide whether it may switch default credentials off again when the
        ''' endpoint moves away from localhost. A Boolean field starts at False, so the constructor
        ''' always sets it before the object is used.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy with the endpoint from the project's application settings, then decides
        ''' the credentials from that URL. Nothing else is configured here, so timeouts, proxies and
        ''' explicit credentials keep the base class defaults until the caller changes them.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below rather than the base
            ' property directly. In that setter the AndAlso chain stops at the first condition
            ' unless the base URL is already local, so the new value is not parsed there.
            Me.Url = Global.AggiornaSituazioneLocaleFE.com.welretec.My.MySettings.Default.AggiornaSituazioneLocaleFE_com_welretec_testfppa_FatturaPassivaPA
            ' This is where the settings URL is parsed. With a localhost URL on port 8080, the
            ' port is 8080 >= 1024 and the host matches, so default credentials are turned on. A
            ' localhost URL with no port uses the scheme default of 80 and takes the Else branch.
            ' A settings value that System.Uri cannot parse as an absolute URI throws
            ' UriFormatException here, and construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Me.UseDefaultCredentials goes through the shadowing setter, which also sets the
                ' flag to True. The next line must run after it to put the flag back to False,
                ' marking the choice as automatic so that a later move to a non-local Url can undo
                ' it. Swapping the two lines would leave the flag True and make the automatic
                ' choice permanent.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any URL that is not local, the current credentials setting counts as
                ' deliberate, so the Url setter will never clear it on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo credentials that were
        ''' switched on automatically for localhost. Code holding the object through a base-class
        ''' reference reaches MyBase.Url directly and bypasses this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never assigned
                ' UseDefaultCredentials, and the new URL is not local. For example, after
                ' construction with a localhost:8080 URL the flag is False, so setting Url to a
                ' remote address drops default credentials before the switch. If the caller
                ' assigned UseDefaultCredentials at any point, the flag is True and the setting is
                ' kept. Because AndAlso short-circuits, value is parsed only when the first two
                ' conditions already hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the setting as explicit, and a later
                    ' move back to localhost and away again would then keep it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check needs the old
                ' value in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made an explicit choice. Any
        ''' assignment, even one that repeats the current value, sets the flag to True for the rest
        ''' of the object's life. After that the Url setter no longer touches credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once per ContattoAsync call when the call finishes, fails or is cancelled.
        ''' Handlers run on the synchronization context that was current when the call started, for
        ''' example the UI thread in a Windows Forms application. A handler attached after
        ''' completion misses the result, so subscribe before starting the call.
        ''' </summary>
        Public Event ContattoCompleted As ContattoCompletedEventHandler
        
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        Public Event GetAutorizzazioniCompleted As GetAutorizzazioniCompletedEventHandler
        
        Public Event GetFattureCompleted As GetFattureCompletedEventHandler
        
        Public Event GetFattureParamCompleted As GetFattureParamCompletedEventHandler
        
        Public Event GetFattureFilterCompleted As GetFattureFilterCompletedEventHandler
        
        Public Event GetFatturaCompleted As GetFatturaCompletedEventHandler
        
        Public Event GetFatturaDisinbustataCompleted As GetFatturaDisinbustataCompletedEventHandler
        
        Public Event GetEsitoCompleted As GetEsitoCompletedEventHandler
        
        ''' <summary>
        ''' This event, like the other ones for operations without output, is raised with a plain
        ''' System.ComponentModel.AsyncCompletedEventArgs, so its handlers see only Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Public Event SetProtocolloCompleted As SetProtocolloCompletedEventHandler
        
        Public Event SetProtocolloSezionaleCompleted As SetProtocolloSezionaleCompletedEventHandler
        
        Public Event SetDatiProtocolloCompleted As SetDatiProtocolloCompletedEventHandler
        
        Public Event SetDatiProtocolloLottoInteroCompleted As SetDatiProtocolloLottoInteroCompletedEventHandler
        
        Public Event SetDatiRegistrazioneCompleted As SetDatiRegistrazioneCompletedEventHandler
        
        Public Event CreaEsitoCommittenteCompleted As CreaEsitoCommittenteCompletedEventHandler
        
        Public Event CreaEsitoCommittenteSingolaFatturaCompleted As CreaEsitoCommittenteSingolaFatturaCompletedEventHandler
        
        Public Event ResetDataCompleted As ResetDataCompletedEventHandler
        
        Public Event SetStatePassiveElectronicInvoiceCompleted As SetStatePassiveElectronicInvoiceCompletedEventHandler
        
        Public Event GetStatesPassiveElectronicInvoiceCompleted As GetStatesPassiveElectronicInvoiceCompletedEventHandler
        
        Public Event SetUploadImportCompleted As SetUploadImportCompletedEventHandler
        
        Public Event GetStateImportCompleted As GetStateImportCompletedEventHandler
        
        Public Event GetUploadLimitsCompleted As GetUploadLimitsCompletedEventHandler
        
        Public Event GetElectronicInvoiceToPdfCompleted As GetElectronicInvoiceToPdfCompletedEventHandler
        
        Public Event GetElectronicInvoicesCompleted As GetElectronicInvoicesCompletedEventHandler
        
        Public Event GetStatesDataProcessingPassiveElectronicInvoiceCompleted As GetStatesDataProcessingPassiveElectronicInvoiceCompletedEventHandler
        
        Public Event SetStatesDataProcessingPassiveElectronicInvoiceCompleted As SetStatesDataProcessingPassiveElectronicInvoiceCompletedEventHandler
        
        Public Event GetRapportoVersamentoUACompleted As GetRapportoVersamentoUACompletedEventHandler
        
        Public Event GetPacchettoDistribuzioneUACompleted As GetPacchettoDistribuzioneUACompletedEventHandler
        
        Public Event GetAuthorizationAccountingNotesCompleted As GetAuthorizationAccountingNotesCompletedEventHandler
        
        Public Event GetConfigurationAccountingNotesCompleted As GetConfigurationAccountingNotesCompletedEventHandler
        
        Public Event SetConfigurationAccountingNotesCompleted As SetConfigurationAccountingNotesCompletedEventHandler
        
        Public Event SetPassiveInvoiceAccountingNotesCompleted As SetPassiveInvoiceAccountingNotesCompletedEventHandler
        
        Public Event SetAttachmentCompleted As SetAttachmentCompletedEventHandler
        
        Public Event GetListAttachmentsCompleted As GetListAttachmentsCompletedEventHandler
        
        Public Event GetFileAttachmentCompleted As GetFileAttachmentCompletedEventHandler
        
        Public Event DeleteFileAttachmentCompleted As DeleteFileAttachmentCompletedEventHandler
        
        Public Event UpdateAttachmentDescriptionCompleted As UpdateAttachmentDescriptionCompletedEventHandler
        
        Public Event GetInvoiceByIdSdiCompleted As GetInvoiceByIdSdiCompletedEventHandler
        
        Public Event GetElectronicInvoicesLegalStorageRdVCompleted As GetElectronicInvoicesLegalStorageRdVCompletedEventHandler
        
        Public Event GetElectronicInvoicesLegalStoragePdDCompleted As GetElectronicInvoicesLegalStoragePdDCompletedEventHandler
        
        Public Event SetRequestLegalStoragePddCompleted As SetRequestLegalStoragePddCompletedEventHandler
        
        Public Event GetRequestLegalStoragePddHistoryCompleted As GetRequestLegalStoragePddHistoryCompletedEventHandler
        
        Public Event GetAuthorizationLegalStorageCompleted As GetAuthorizationLegalStorageCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. It sends codiceCliente and passwordServizi and reports the outcome
        ''' through two ByRef arguments instead of a return value, because the response carries a
        ''' Boolean plus its Specified marker. Parameter names become the element names inside the
        ''' wrapper element, so renaming a parameter changes the message the service receives. A
        ''' SOAP fault surfaces as a SoapException and a transport failure as a WebException from
        ''' Invoke; the ByRef arguments are then left as the caller passed them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/Contatto", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Contatto(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, ByRef ContattoResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef ContattoResultSpecified As Boolean)
            ' The first argument must equal this method's name, because Invoke uses it to find the
            ' SOAP metadata of this method on the class. The array order must match the parameter
            ' order of the declaration, since values are paired with parameters by position, not
            ' by name.
            Dim results() As Object = Me.Invoke("Contatto", New Object() {codiceCliente, passwordServizi})
            ' results(0) holds the deserialized result. CType turns a missing value into False,
            ' the Boolean default.
            ContattoResult = CType(results(0),Boolean)
            ' results(1) tells whether the response actually contained the result element. Test
            ' ContattoResultSpecified before trusting a False in ContattoResult, because an absent
            ' result and a false result both read as False.
            ContattoResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Starts the call with userState Nothing, so the UserState seen by ContattoCompleted
        ''' handlers is Nothing and cannot tell concurrent Contatto calls apart.
        ''' </summary>
        Public Overloads Sub ContattoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.ContattoAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. userState travels unchanged to the Completed event
        ''' and is also the key that CancelAsync takes to cancel this particular call. The base
        ''' class keeps pending calls keyed by userState and throws ArgumentException when a
        ''' non-Nothing userState is already in use by a pending call.
        ''' </summary>
        Public Overloads Sub ContattoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.ContattoOperationCompleted Is Nothing) Then
                Me.ContattoOperationCompleted = AddressOf Me.OnContattoOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context and sends the request. When
            ' the call ends, it posts ContattoOperationCompleted with an InvokeCompletedEventArgs
            ' holding Results, Error, Cancelled and UserState.
            Me.InvokeAsync("Contatto", New Object() {codiceCliente, passwordServizi}, Me.ContattoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped SendOrPostCallback to the typed ContattoCompleted event.
        ''' </summary>
        Private Sub OnContattoOperationCompleted(ByVal arg As Object)
            ' ContattoCompletedEvent is the hidden delegate field VB declares for the event. When
            ' no handler is attached, the outcome is dropped without building event args.
            If (Not (Me.ContattoCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs as arg to callbacks started
                ' through InvokeAsync, so this cast matches what ContattoAsync set up.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through as the whole object array, so the event-args type gets
                ' the same two-element layout that Contatto reads. Error and Cancelled travel
                ' alongside so that handlers can check them before using any result.
                RaiseEvent ContattoCompleted(Me, New ContattoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns a single String. IsNullable on the return means a nil element
        ''' comes back as Nothing, so callers must handle Nothing as well as an empty string.
        ''' passwordServizi is a Byte array carried as base64 text. A Nothing array is written as a
        ''' nil element rather than left out, as with every IsNullable argument in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetVersion", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            Dim results() As Object = Me.Invoke("GetVersion", New Object() {codiceCliente, passwordServizi})
            ' A nil response makes results(0) Nothing, and the cast passes Nothing through
            ' unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVersionAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.GetVersionAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate pattern as ContattoAsync, with the delegate cached in
        ''' GetVersionOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetVersionAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            Me.InvokeAsync("GetVersion", New Object() {codiceCliente, passwordServizi}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            ' With no subscriber to GetVersionCompleted, the version string in Results is
            ' discarded.
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String is the first element of Results, matching results(0) in GetVersion.
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one Autorizzazione object deserialized from the response, or Nothing when the
        ''' element is nil. It sends the same two credential values as GetVersion, wrapped in an
        ''' element named after this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetAutorizzazioni", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAutorizzazioni(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> Autorizzazione
            Dim results() As Object = Me.Invoke("GetAutorizzazioni", New Object() {codiceCliente, passwordServizi})
            Return CType(results(0),Autorizzazione)
        End Function
        
        Public Overloads Sub GetAutorizzazioniAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.GetAutorizzazioniAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each call builds a fresh argument array, so reassigning the caller's variables after
        ''' this returns does not change the request. Mutating the contents of the passwordServizi
        ''' array in place is a different case from reassigning it.
        ''' </summary>
        Public Overloads Sub GetAutorizzazioniAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.GetAutorizzazioniOperationCompleted Is Nothing) Then
                Me.GetAutorizzazioniOperationCompleted = AddressOf Me.OnGetAutorizzazioniOperationCompleted
            End If
            Me.InvokeAsync("GetAutorizzazioni", New Object() {codiceCliente, passwordServizi}, Me.GetAutorizzazioniOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAutorizzazioniOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAutorizzazioniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Autorizzazione result sits in Results(0) for the event-args type to expose.
                RaiseEvent GetAutorizzazioniCompleted(Me, New GetAutorizzazioniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of DatiFattura for the given codiceUfficio. XmlArray with IsNullable
        ''' makes a nil wrapper come back as Nothing, while an empty wrapper gives a zero-length
        ''' array, so test for Nothing before reading Length. XmlArrayItem puts each item element in
        ''' a namespace of its own. XmlSerializer skips item elements in any other namespace, which
        ''' would show up as an empty array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFatture", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFatture(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> DatiFattura()
            ' Three values in declaration order, with codiceUfficio third after the credentials.
            Dim results() As Object = Me.Invoke("GetFatture", New Object() {codiceCliente, passwordServizi, codiceUfficio})
            Return CType(results(0),DatiFattura())
        End Function
        
        Public Overloads Sub GetFattureAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String)
            Me.GetFattureAsync(codiceCliente, passwordServizi, codiceUfficio, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four-argument form passes its own userState. The three-argument form above forwards
        ''' Nothing here.
        ''' </summary>
        Public Overloads Sub GetFattureAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal userState As Object)
            If (Me.GetFattureOperationCompleted Is Nothing) Then
                Me.GetFattureOperationCompleted = AddressOf Me.OnGetFattureOperationCompleted
            End If
            Me.InvokeAsync("GetFatture", New Object() {codiceCliente, passwordServizi, codiceUfficio}, Me.GetFattureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFattureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFattureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFattureCompletedEventArgs receives the raw Results, whose first element is
                ' the DatiFattura array or Nothing.
                RaiseEvent GetFattureCompleted(Me, New GetFattureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetFatture, with one more argument: a GetFattureRequest object serialized as a
        ''' nested element. Passing Nothing sends a nil element rather than omitting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFattureParam", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFattureParam(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As GetFattureRequest) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> DatiFattura()
            ' request is appended as the fourth element, matching its position in the signature.
            Dim results() As Object = Me.Invoke("GetFattureParam", New Object() {codiceCliente, passwordServizi, codiceUfficio, request})
            Return CType(results(0),DatiFattura())
        End Function
        
        Public Overloads Sub GetFattureParamAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal request As GetFattureRequest)
            Me.GetFattureParamAsync(codiceCliente, passwordServizi, codiceUfficio, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached delegate, GetFattureParamOperationCompleted, so a pending GetFatture
        ''' call and a pending GetFattureParam call complete through separate handlers.
        ''' </summary>
        Public Overloads Sub GetFattureParamAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal request As GetFattureRequest, ByVal userState As Object)
            If (Me.GetFattureParamOperationCompleted Is Nothing) Then
                Me.GetFattureParamOperationCompleted = AddressOf Me.OnGetFattureParamOperationCompleted
            End If
            Me.InvokeAsync("GetFattureParam", New Object() {codiceCliente, passwordServizi, codiceUfficio, request}, Me.GetFattureParamOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFattureParamOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFattureParamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when GetFattureParamCompleted has subscribers, like the other
                ' completion handlers.
                RaiseEvent GetFattureParamCompleted(Me, New GetFattureParamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest of the list queries: it adds an optional date range to GetFattureRequest.
        ''' start and end are Nullable(Of Date), each paired with an XmlIgnore'd Specified flag. The
        ''' flag never travels itself; under XmlSerializer's Specified convention it decides whether
        ''' the date element is written. For example, with start set but startSpecified False, start
        ''' is left out of the message. end is bracketed because End is a VB keyword, and the
        ''' element on the wire is still named end.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFattureFilter", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFattureFilter(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal start As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal startSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal [end] As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal endSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As GetFattureRequest) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> DatiFattura()
            ' Eight values. Each Specified flag sits right after its date, as in the signature,
            ' because Invoke pairs slots with parameters by position.
            Dim results() As Object = Me.Invoke("GetFattureFilter", New Object() {codiceCliente, passwordServizi, codiceUfficio, start, startSpecified, [end], endSpecified, request})
            Return CType(results(0),DatiFattura())
        End Function
        
        Public Overloads Sub GetFattureFilterAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal start As System.Nullable(Of Date), ByVal startSpecified As Boolean, ByVal [end] As System.Nullable(Of Date), ByVal endSpecified As Boolean, ByVal request As GetFattureRequest)
            Me.GetFattureFilterAsync(codiceCliente, passwordServizi, codiceUfficio, start, startSpecified, [end], endSpecified, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every argument of the blocking form is repeated here in the same order, followed by
        ''' userState. A change to the blocking signature needs the same change in both Async
        ''' overloads and in the array on the InvokeAsync line.
        ''' </summary>
        Public Overloads Sub GetFattureFilterAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal start As System.Nullable(Of Date), ByVal startSpecified As Boolean, ByVal [end] As System.Nullable(Of Date), ByVal endSpecified As Boolean, ByVal request As GetFattureRequest, ByVal userState As Object)
            If (Me.GetFattureFilterOperationCompleted Is Nothing) Then
                Me.GetFattureFilterOperationCompleted = AddressOf Me.OnGetFattureFilterOperationCompleted
            End If
            Me.InvokeAsync("GetFattureFilter", New Object() {codiceCliente, passwordServizi, codiceUfficio, start, startSpecified, [end], endSpecified, request}, Me.GetFattureFilterOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFattureFilterOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFattureFilterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DatiFattura array, or Nothing, reaches handlers through Results.
                RaiseEvent GetFattureFilterCompleted(Me, New GetFattureFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one Fattura by idSdi within codiceUfficio. idSdi is a Long and cannot be
        ''' Nothing, so idSdiSpecified is the only way to leave it out. With False the element is
        ''' omitted whatever idSdi holds; with True even 0 is sent as an explicit value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFattura", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFattura(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> Fattura
            Dim results() As Object = Me.Invoke("GetFattura", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified})
            ' Returns Nothing when the response holds a nil Fattura element.
            Return CType(results(0),Fattura)
        End Function
        
        Public Overloads Sub GetFatturaAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean)
            Me.GetFatturaAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' idSdiSpecified must be passed explicitly on the asynchronous path too. Passing False
        ''' sends the request without any idSdi element.
        ''' </summary>
        Public Overloads Sub GetFatturaAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal userState As Object)
            If (Me.GetFatturaOperationCompleted Is Nothing) Then
                Me.GetFatturaOperationCompleted = AddressOf Me.OnGetFatturaOperationCompleted
            End If
            Me.InvokeAsync("GetFattura", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified}, Me.GetFatturaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFatturaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFatturaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFatturaCompletedEventArgs wraps Results, so the Fattura is its first element.
                RaiseEvent GetFatturaCompleted(Me, New GetFatturaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same arguments and return type as GetFattura, but a different action. The action string
        ''' is split with &amp; only to shorten the line; the pieces join into one action URI, sent
        ''' as the SOAPAction header, which must match the service's exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFatturaDisinbu" & _ 
            "stata", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFatturaDisinbustata(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> Fattura
            ' The argument array is built just as in GetFattura; only the operation name differs.
            Dim results() As Object = Me.Invoke("GetFatturaDisinbustata", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified})
            Return CType(results(0),Fattura)
        End Function
        
        Public Overloads Sub GetFatturaDisinbustataAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean)
            Me.GetFatturaDisinbustataAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its delegate in GetFatturaDisinbustataOperationCompleted on the first call.
        ''' </summary>
        Public Overloads Sub GetFatturaDisinbustataAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal userState As Object)
            If (Me.GetFatturaDisinbustataOperationCompleted Is Nothing) Then
                Me.GetFatturaDisinbustataOperationCompleted = AddressOf Me.OnGetFatturaDisinbustataOperationCompleted
            End If
            Me.InvokeAsync("GetFatturaDisinbustata", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified}, Me.GetFatturaDisinbustataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFatturaDisinbustataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFatturaDisinbustataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the Fattura from the event args after checking Error and
                ' Cancelled.
                RaiseEvent GetFatturaDisinbustataCompleted(Me, New GetFatturaDisinbustataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns raw bytes. The response element is base64Binary, which XmlSerializer decodes
        ''' into a Byte array, or Nothing when nil. idEsito is a String sent after the idSdi pair,
        ''' making six values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetEsito", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEsito(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal idEsito As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetEsito", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, idEsito})
            ' The Byte array comes back whole in memory; its size equals the decoded payload,
            ' about three quarters of the base64 text that was received.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetEsitoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal idEsito As String)
            Me.GetEsitoAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, idEsito, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the last parameter here as in every Async overload, after idEsito.
        ''' </summary>
        Public Overloads Sub GetEsitoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal idEsito As String, ByVal userState As Object)
            If (Me.GetEsitoOperationCompleted Is Nothing) Then
                Me.GetEsitoOperationCompleted = AddressOf Me.OnGetEsitoOperationCompleted
            End If
            Me.InvokeAsync("GetEsito", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, idEsito}, Me.GetEsitoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEsitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEsitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The decoded Byte array is the first element of the Results handed to
                ' GetEsitoCompletedEventArgs.
                RaiseEvent GetEsitoCompleted(Me, New GetEsitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends protocol and registration data and returns nothing: Invoke's result array is
        ''' discarded, so success shows only as the absence of an exception. Three values can be
        ''' left out independently through their Specified flags: idSdi, dataProtocollo and
        ''' dataRegistrazione. For example, passing dataRegistrazioneSpecified False sends
        ''' numeroRegistrazione but no dataRegistrazione element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetProtocollo", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetProtocollo(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroFattura As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroProtocollo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocollo As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocolloSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroRegistrazione As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazione As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazioneSpecified As Boolean)
            ' Twelve values, with each Specified flag right after the value it governs. Inserting
            ' a parameter requires the same insertion here, at the same position.
            Me.Invoke("SetProtocollo", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified})
        End Sub
        
        Public Overloads Sub SetProtocolloAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean)
            Me.SetProtocolloAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern. The completion carries no result, only the error and cancellation
        ''' status.
        ''' </summary>
        Public Overloads Sub SetProtocolloAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean, ByVal userState As Object)
            If (Me.SetProtocolloOperationCompleted Is Nothing) Then
                Me.SetProtocolloOperationCompleted = AddressOf Me.OnSetProtocolloOperationCompleted
            End If
            Me.InvokeAsync("SetProtocollo", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified}, Me.SetProtocolloOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetProtocolloOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetProtocolloCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results are passed because the operation has no output. Handlers learn
                ' whether the service accepted the data only from Error.
                RaiseEvent SetProtocolloCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical to SetProtocollo plus a trailing sezionale string, so switching between the
        ''' two only means adding that last argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetProtocolloSezi" & _ 
            "onale", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetProtocolloSezionale(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroFattura As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroProtocollo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocollo As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocolloSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroRegistrazione As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazione As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazioneSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal sezionale As String)
            ' sezionale is the thirteenth and last array element, after the dataRegistrazione
            ' pair.
            Me.Invoke("SetProtocolloSezionale", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale})
        End Sub
        
        Public Overloads Sub SetProtocolloSezionaleAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean, ByVal sezionale As String)
            Me.SetProtocolloSezionaleAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the SetProtocolloAsync layout with sezionale inserted before userState.
        ''' </summary>
        Public Overloads Sub SetProtocolloSezionaleAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean, ByVal sezionale As String, ByVal userState As Object)
            If (Me.SetProtocolloSezionaleOperationCompleted Is Nothing) Then
                Me.SetProtocolloSezionaleOperationCompleted = AddressOf Me.OnSetProtocolloSezionaleOperationCompleted
            End If
            Me.InvokeAsync("SetProtocolloSezionale", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale}, Me.SetProtocolloSezionaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetProtocolloSezionaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetProtocolloSezionaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with AsyncCompletedEventArgs, as for SetProtocollo.
                RaiseEvent SetProtocolloSezionaleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the protocol part: numeroFattura, numeroProtocollo and an optional
        ''' dataProtocollo, without any registration fields. Like the other Set operations, it
        ''' returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetDatiProtocollo", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetDatiProtocollo(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroFattura As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroProtocollo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocollo As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocolloSpecified As Boolean)
            ' Nine values; dataProtocolloSpecified is the last one.
            Me.Invoke("SetDatiProtocollo", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified})
        End Sub
        
        Public Overloads Sub SetDatiProtocolloAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean)
            Me.SetDatiProtocolloAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegate cached in SetDatiProtocolloOperationCompleted.
        ''' </summary>
        Public Overloads Sub SetDatiProtocolloAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal userState As Object)
            If (Me.SetDatiProtocolloOperationCompleted Is Nothing) Then
                Me.SetDatiProtocolloOperationCompleted = AddressOf Me.OnSetDatiProtocolloOperationCompleted
            End If
            Me.InvokeAsync("SetDatiProtocollo", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroProtocollo, dataProtocollo, dataProtocolloSpecified}, Me.SetDatiProtocolloOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetDatiProtocolloOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDatiProtocolloCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get only Error, Cancelled and UserState.
                RaiseEvent SetDatiProtocolloCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like SetDatiProtocollo but without numeroFattura: after the idSdi pair come just
        ''' numeroProtocollo and the optional dataProtocollo. Code adapted from SetDatiProtocollo
        ''' must drop that argument, or every later slot shifts by one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetDatiProtocoll" & _ 
            "oLottoIntero", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetDatiProtocolloLottoIntero(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroProtocollo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocollo As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataProtocolloSpecified As Boolean)
            ' Eight values; numeroProtocollo sits directly after idSdiSpecified.
            Me.Invoke("SetDatiProtocolloLottoIntero", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroProtocollo, dataProtocollo, dataProtocolloSpecified})
        End Sub
        
        Public Overloads Sub SetDatiProtocolloLottoInteroAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean)
            Me.SetDatiProtocolloLottoInteroAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroProtocollo, dataProtocollo, dataProtocolloSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern, with the delegate in SetDatiProtocolloLottoInteroOperationCompleted.
        ''' </summary>
        Public Overloads Sub SetDatiProtocolloLottoInteroAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroProtocollo As String, ByVal dataProtocollo As System.Nullable(Of Date), ByVal dataProtocolloSpecified As Boolean, ByVal userState As Object)
            If (Me.SetDatiProtocolloLottoInteroOperationCompleted Is Nothing) Then
                Me.SetDatiProtocolloLottoInteroOperationCompleted = AddressOf Me.OnSetDatiProtocolloLottoInteroOperationCompleted
            End If
            Me.InvokeAsync("SetDatiProtocolloLottoIntero", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroProtocollo, dataProtocollo, dataProtocolloSpecified}, Me.SetDatiProtocolloLottoInteroOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetDatiProtocolloLottoInteroOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDatiProtocolloLottoInteroCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A void operation, so the event args hold no result.
                RaiseEvent SetDatiProtocolloLottoInteroCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The registration counterpart of SetDatiProtocollo: numeroFattura, numeroRegistrazione,
        ''' an optional dataRegistrazione and a trailing sezionale.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetDatiRegistrazi" & _ 
            "one", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetDatiRegistrazione(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroFattura As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroRegistrazione As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazione As System.Nullable(Of Date), <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dataRegistrazioneSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal sezionale As String)
            ' Ten values, with sezionale last after the dataRegistrazione pair.
            Me.Invoke("SetDatiRegistrazione", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale})
        End Sub
        
        Public Overloads Sub SetDatiRegistrazioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean, ByVal sezionale As String)
            Me.SetDatiRegistrazioneAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once, then reused for every later SetDatiRegistrazioneAsync call
        ''' on this instance.
        ''' </summary>
        Public Overloads Sub SetDatiRegistrazioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal numeroRegistrazione As String, ByVal dataRegistrazione As System.Nullable(Of Date), ByVal dataRegistrazioneSpecified As Boolean, ByVal sezionale As String, ByVal userState As Object)
            If (Me.SetDatiRegistrazioneOperationCompleted Is Nothing) Then
                Me.SetDatiRegistrazioneOperationCompleted = AddressOf Me.OnSetDatiRegistrazioneOperationCompleted
            End If
            Me.InvokeAsync("SetDatiRegistrazione", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, numeroRegistrazione, dataRegistrazione, dataRegistrazioneSpecified, sezionale}, Me.SetDatiRegistrazioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetDatiRegistrazioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetDatiRegistrazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the status of the call reaches handlers.
                RaiseEvent SetDatiRegistrazioneCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a TipoEsitoCommittenteEnum value with its own Specified flag, plus a free-text
        ''' note. An enum, like a Long, always has a value, so esitoCommittenteSpecified False is
        ''' what leaves it out; with True the value is written as its XML enumeration name. A
        ''' numeric value that matches no member of the enum makes XmlSerializer throw while
        ''' building the request, before anything is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/CreaEsitoCommitte" & _ 
            "nte", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreaEsitoCommittente(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, ByVal esitoCommittente As TipoEsitoCommittenteEnum, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal esitoCommittenteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal note As String)
            ' Eight values: credentials, codiceUfficio, the idSdi pair, the enum pair, then note.
            Me.Invoke("CreaEsitoCommittente", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, esitoCommittente, esitoCommittenteSpecified, note})
        End Sub
        
        Public Overloads Sub CreaEsitoCommittenteAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal esitoCommittente As TipoEsitoCommittenteEnum, ByVal esitoCommittenteSpecified As Boolean, ByVal note As String)
            Me.CreaEsitoCommittenteAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, esitoCommittente, esitoCommittenteSpecified, note, Nothing)
        End Sub
        
        ''' <summary>
        ''' A bad enum value surfaces on the asynchronous path as well, either thrown from this call
        ''' or reported through Error.
        ''' </summary>
        Public Overloads Sub CreaEsitoCommittenteAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal esitoCommittente As TipoEsitoCommittenteEnum, ByVal esitoCommittenteSpecified As Boolean, ByVal note As String, ByVal userState As Object)
            If (Me.CreaEsitoCommittenteOperationCompleted Is Nothing) Then
                Me.CreaEsitoCommittenteOperationCompleted = AddressOf Me.OnCreaEsitoCommittenteOperationCompleted
            End If
            Me.InvokeAsync("CreaEsitoCommittente", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, esitoCommittente, esitoCommittenteSpecified, note}, Me.CreaEsitoCommittenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaEsitoCommittenteOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaEsitoCommittenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with AsyncCompletedEventArgs because the operation has no output.
                RaiseEvent CreaEsitoCommittenteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as CreaEsitoCommittente with numeroFattura inserted between the idSdi pair and the
        ''' enum, so its positional layout differs from CreaEsitoCommittente's by one slot.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/CreaEsitoCommitte" & _ 
            "nteSingolaFattura", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreaEsitoCommittenteSingolaFattura(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceUfficio As String, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numeroFattura As String, ByVal esitoCommittente As TipoEsitoCommittenteEnum, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal esitoCommittenteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal note As String)
            ' Nine values; numeroFattura is sixth.
            Me.Invoke("CreaEsitoCommittenteSingolaFattura", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, esitoCommittente, esitoCommittenteSpecified, note})
        End Sub
        
        Public Overloads Sub CreaEsitoCommittenteSingolaFatturaAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal esitoCommittente As TipoEsitoCommittenteEnum, ByVal esitoCommittenteSpecified As Boolean, ByVal note As String)
            Me.CreaEsitoCommittenteSingolaFatturaAsync(codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, esitoCommittente, esitoCommittenteSpecified, note, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with its own field.
        ''' </summary>
        Public Overloads Sub CreaEsitoCommittenteSingolaFatturaAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUfficio As String, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal numeroFattura As String, ByVal esitoCommittente As TipoEsitoCommittenteEnum, ByVal esitoCommittenteSpecified As Boolean, ByVal note As String, ByVal userState As Object)
            If (Me.CreaEsitoCommittenteSingolaFatturaOperationCompleted Is Nothing) Then
                Me.CreaEsitoCommittenteSingolaFatturaOperationCompleted = AddressOf Me.OnCreaEsitoCommittenteSingolaFatturaOperationCompleted
            End If
            Me.InvokeAsync("CreaEsitoCommittenteSingolaFattura", New Object() {codiceCliente, passwordServizi, codiceUfficio, idSdi, idSdiSpecified, numeroFattura, esitoCommittente, esitoCommittenteSpecified, note}, Me.CreaEsitoCommittenteSingolaFatturaOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaEsitoCommittenteSingolaFatturaOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaEsitoCommittenteSingolaFatturaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers check Error to know whether the service accepted it.
                RaiseEvent CreaEsitoCommittenteSingolaFatturaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the credential pair and returns nothing. The blocking form completes silently
        ''' on success and throws on a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/ResetData", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ResetData(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte)
            ' The result array is ignored, since the operation declares no output.
            Me.Invoke("ResetData", New Object() {codiceCliente, passwordServizi})
        End Sub
        
        Public Overloads Sub ResetDataAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.ResetDataAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' With two inputs, this is the smallest asynchronous signature in the class.
        ''' </summary>
        Public Overloads Sub ResetDataAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.ResetDataOperationCompleted Is Nothing) Then
                Me.ResetDataOperationCompleted = AddressOf Me.OnResetDataOperationCompleted
            End If
            Me.InvokeAsync("ResetData", New Object() {codiceCliente, passwordServizi}, Me.ResetDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnResetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ResetDataCompleted reports status only.
                RaiseEvent ResetDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no codiceUfficio: idSdi follows the credentials directly, then the newstate string.
        ''' The Boolean outcome comes back through a ByRef pair, as in Contatto, with the Specified
        ''' half telling whether the service returned a value at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetStatePassiveEl" & _ 
            "ectronicInvoice", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetStatePassiveElectronicInvoice(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal newstate As String, ByRef SetStatePassiveElectronicInvoiceResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef SetStatePassiveElectronicInvoiceResultSpecified As Boolean)
            ' Five values; idSdi sits third, unlike the operations that put codiceUfficio third.
            Dim results() As Object = Me.Invoke("SetStatePassiveElectronicInvoice", New Object() {codiceCliente, passwordServizi, idSdi, idSdiSpecified, newstate})
            ' False here can mean either a false answer or an absent one, which the next line
            ' distinguishes.
            SetStatePassiveElectronicInvoiceResult = CType(results(0),Boolean)
            ' results(1) is the Specified marker for results(0).
            SetStatePassiveElectronicInvoiceResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub SetStatePassiveElectronicInvoiceAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal newstate As String)
            Me.SetStatePassiveElectronicInvoiceAsync(codiceCliente, passwordServizi, idSdi, idSdiSpecified, newstate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with the delegate in
        ''' SetStatePassiveElectronicInvoiceOperationCompleted.
        ''' </summary>
        Public Overloads Sub SetStatePassiveElectronicInvoiceAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal newstate As String, ByVal userState As Object)
            If (Me.SetStatePassiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SetStatePassiveElectronicInvoiceOperationCompleted = AddressOf Me.OnSetStatePassiveElectronicInvoiceOperationCompleted
            End If
            Me.InvokeAsync("SetStatePassiveElectronicInvoice", New Object() {codiceCliente, passwordServizi, idSdi, idSdiSpecified, newstate}, Me.SetStatePassiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetStatePassiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetStatePassiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the other Set operations, this one passes Results, because the Boolean
                ' pair is the operation's output.
                RaiseEvent SetStatePassiveElectronicInvoiceCompleted(Me, New SetStatePassiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of ElectronicInvoiceState for the credential pair. The XmlArray and
        ''' XmlArrayItem attributes are listed in the opposite order to GetFatture's, which does not
        ''' change serialization.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetStatesPassiveEl" & _ 
            "ectronicInvoice", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesPassiveElectronicInvoice(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")> ElectronicInvoiceState()
            Dim results() As Object = Me.Invoke("GetStatesPassiveElectronicInvoice", New Object() {codiceCliente, passwordServizi})
            ' Nothing for a nil array, and an empty array for an empty one.
            Return CType(results(0),ElectronicInvoiceState())
        End Function
        
        Public Overloads Sub GetStatesPassiveElectronicInvoiceAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.GetStatesPassiveElectronicInvoiceAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two inputs plus userState.
        ''' </summary>
        Public Overloads Sub GetStatesPassiveElectronicInvoiceAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.GetStatesPassiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesPassiveElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesPassiveElectronicInvoiceOperationCompleted
            End If
            Me.InvokeAsync("GetStatesPassiveElectronicInvoice", New Object() {codiceCliente, passwordServizi}, Me.GetStatesPassiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesPassiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatesPassiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The states array sits in Results for the event args.
                RaiseEvent GetStatesPassiveElectronicInvoiceCompleted(Me, New GetStatesPassiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uploads zipFile as base64 text in the request body, so the whole archive is held in
        ''' memory and encoded before it is sent. The text is a third larger than the file: a
        ''' 3,000,000-byte zip becomes 4,000,000 base64 characters. Returns one
        ''' PassiveInvoiceUploadResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetUploadImport", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetUploadImport(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal zipFile() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> PassiveInvoiceUploadResponse
            ' zipFile is the third value; a Nothing array goes out as a nil element.
            Dim results() As Object = Me.Invoke("SetUploadImport", New Object() {codiceCliente, passwordServizi, zipFile})
            Return CType(results(0),PassiveInvoiceUploadResponse)
        End Function
        
        Public Overloads Sub SetUploadImportAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal zipFile() As Byte)
            Me.SetUploadImportAsync(codiceCliente, passwordServizi, zipFile, Nothing)
        End Sub
        
        ''' <summary>
        ''' The archive bytes are held by the argument array until the call completes.
        ''' </summary>
        Public Overloads Sub SetUploadImportAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal zipFile() As Byte, ByVal userState As Object)
            If (Me.SetUploadImportOperationCompleted Is Nothing) Then
                Me.SetUploadImportOperationCompleted = AddressOf Me.OnSetUploadImportOperationCompleted
            End If
            Me.InvokeAsync("SetUploadImport", New Object() {codiceCliente, passwordServizi, zipFile}, Me.SetUploadImportOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetUploadImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetUploadImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The PassiveInvoiceUploadResponse, or Nothing, is the first element of Results.
                RaiseEvent SetUploadImportCompleted(Me, New SetUploadImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, it names its parameters customerCode and servicePassword.
        ''' Parameter names become element names, so the request carries those names rather than
        ''' codiceCliente and passwordServizi. statesToInclude is an array of
        ''' ePassiveInvoiceUploadState whose items are written in their own namespace as plain,
        ''' non-nil elements. The array itself may be Nothing and is then sent as nil. The result is
        ''' an array of PassiveInvoiceUploadResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetStateImport", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStateImport(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal customerCode As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal servicePassword() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal uploadId As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO", IsNullable:=false)> ByVal statesToInclude() As ePassiveInvoiceUploadState) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")> PassiveInvoiceUploadResponse()
            ' Four values: the credentials, uploadId, then the state array.
            Dim results() As Object = Me.Invoke("GetStateImport", New Object() {customerCode, servicePassword, uploadId, statesToInclude})
            Return CType(results(0),PassiveInvoiceUploadResponse())
        End Function
        
        Public Overloads Sub GetStateImportAsync(ByVal customerCode As String, ByVal servicePassword() As Byte, ByVal uploadId As String, ByVal statesToInclude() As ePassiveInvoiceUploadState)
            Me.GetStateImportAsync(customerCode, servicePassword, uploadId, statesToInclude, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, keyed by its own field.
        ''' </summary>
        Public Overloads Sub GetStateImportAsync(ByVal customerCode As String, ByVal servicePassword() As Byte, ByVal uploadId As String, ByVal statesToInclude() As ePassiveInvoiceUploadState, ByVal userState As Object)
            If (Me.GetStateImportOperationCompleted Is Nothing) Then
                Me.GetStateImportOperationCompleted = AddressOf Me.OnGetStateImportOperationCompleted
            End If
            Me.InvokeAsync("GetStateImport", New Object() {customerCode, servicePassword, uploadId, statesToInclude}, Me.GetStateImportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStateImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The response array reaches handlers through Results.
                RaiseEvent GetStateImportCompleted(Me, New GetStateImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single PassiveInvoiceUploadLimit for the credential pair, or Nothing when nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetUploadLimits", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUploadLimits(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> PassiveInvoiceUploadLimit
            Dim results() As Object = Me.Invoke("GetUploadLimits", New Object() {codiceCliente, passwordServizi})
            ' A plain cast of the single result object.
            Return CType(results(0),PassiveInvoiceUploadLimit)
        End Function
        
        Public Overloads Sub GetUploadLimitsAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.GetUploadLimitsAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created on the first call only.
        ''' </summary>
        Public Overloads Sub GetUploadLimitsAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.GetUploadLimitsOperationCompleted Is Nothing) Then
                Me.GetUploadLimitsOperationCompleted = AddressOf Me.OnGetUploadLimitsOperationCompleted
            End If
            Me.InvokeAsync("GetUploadLimits", New Object() {codiceCliente, passwordServizi}, Me.GetUploadLimitsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUploadLimitsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUploadLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The limit object is Results(0).
                RaiseEvent GetUploadLimitsCompleted(Me, New GetUploadLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an ElectronicInvoiceFilterPdf and returns an ElectronicInvoicePdfResponse object
        ''' rather than a Byte array, unlike GetEsito. Any binary content travels inside that
        ''' object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetElectronicInv" & _ 
            "oiceToPdf", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceToPdf(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramFilter As ElectronicInvoiceFilterPdf) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ElectronicInvoicePdfResponse
            ' paramFilter is the third value, after the credentials.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceToPdf", New Object() {codiceCliente, passwordServizi, paramFilter})
            Return CType(results(0),ElectronicInvoicePdfResponse)
        End Function
        
        Public Overloads Sub GetElectronicInvoiceToPdfAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal paramFilter As ElectronicInvoiceFilterPdf)
            Me.GetElectronicInvoiceToPdfAsync(codiceCliente, passwordServizi, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceToPdfAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal paramFilter As ElectronicInvoiceFilterPdf, ByVal userState As Object)
            If (Me.GetElectronicInvoiceToPdfOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceToPdfOperationCompleted = AddressOf Me.OnGetElectronicInvoiceToPdfOperationCompleted
            End If
            Me.InvokeAsync("GetElectronicInvoiceToPdf", New Object() {codiceCliente, passwordServizi, paramFilter}, Me.GetElectronicInvoiceToPdfOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoiceToPdfOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoiceToPdfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The response object is passed on through Results.
                RaiseEvent GetElectronicInvoiceToPdfCompleted(Me, New GetElectronicInvoiceToPdfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first operation here that takes a single Auth object instead of separate
        ''' codiceCliente and passwordServizi arguments. The Auth instance is serialized as one
        ''' nested element named auth. Returns a DatiFattura array, like GetFatture.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetElectronicInv" & _ 
            "oices", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoices(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramFilter As GetElectronicInvoicesFilter) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> DatiFattura()
            ' Two values: auth, then paramFilter.
            Dim results() As Object = Me.Invoke("GetElectronicInvoices", New Object() {auth, paramFilter})
            Return CType(results(0),DatiFattura())
        End Function
        
        Public Overloads Sub GetElectronicInvoicesAsync(ByVal auth As Auth, ByVal paramFilter As GetElectronicInvoicesFilter)
            Me.GetElectronicInvoicesAsync(auth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' Operations taking Auth follow the same asynchronous pattern as the credential-pair ones.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesAsync(ByVal auth As Auth, ByVal paramFilter As GetElectronicInvoicesFilter, ByVal userState As Object)
            If (Me.GetElectronicInvoicesOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesOperationCompleted = AddressOf Me.OnGetElectronicInvoicesOperationCompleted
            End If
            Me.InvokeAsync("GetElectronicInvoices", New Object() {auth, paramFilter}, Me.GetElectronicInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DatiFattura array reaches handlers in Results.
                RaiseEvent GetElectronicInvoicesCompleted(Me, New GetElectronicInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only Auth and returns an array of ElectronicInvoiceStateDataProcessing. Its item
        ''' elements use their own namespace, which must match the service's schema for items to be
        ''' read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetStatesDataProc" & _ 
            "essingPassiveElectronicInvoice", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesDataProcessingPassiveElectronicInvoice(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/ElectronicInvoiceCounters")> ElectronicInvoiceStateDataProcessing()
            ' The operation name is split with & across two lines. The joined string must equal
            ' the method name exactly, or Invoke cannot find this method's metadata.
            Dim results() As Object = Me.Invoke("GetStatesDataProcessingPassiveElectronicIn" & _ 
                    "voice", New Object() {auth})
            Return CType(results(0),ElectronicInvoiceStateDataProcessing())
        End Function
        
        Public Overloads Sub GetStatesDataProcessingPassiveElectronicInvoiceAsync(ByVal auth As Auth)
            Me.GetStatesDataProcessingPassiveElectronicInvoiceAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full name appears unsplit here; it must stay identical to the one passed to Invoke.
        ''' </summary>
        Public Overloads Sub GetStatesDataProcessingPassiveElectronicInvoiceAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.GetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted
            End If
            Me.InvokeAsync("GetStatesDataProcessingPassiveElectronicInvoice", New Object() {auth}, Me.GetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatesDataProcessingPassiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The array result is passed through Results.
                RaiseEvent GetStatesDataProcessingPassiveElectronicInvoiceCompleted(Me, New GetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Long array idSdiList, whose items are written in the array serialization
        ''' namespace as non-nil elements, together with the new state string. The outcome comes
        ''' back through a ByRef Boolean pair. An empty idSdiList is sent as an empty wrapper
        ''' element; Nothing is sent as nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetStatesDataPro" & _ 
            "cessingPassiveElectronicInvoice", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetStatesDataProcessingPassiveElectronicInvoice(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)> ByVal idSdiList() As Long, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal newStateDataProcessing As String, ByRef SetStatesDataProcessingPassiveElectronicInvoiceResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef SetStatesDataProcessingPassiveElectronicInvoiceResultSpecified As Boolean)
            ' Split operation name; the pieces must join to the exact method name.
            Dim results() As Object = Me.Invoke("SetStatesDataProcessingPassiveElectronicInv" & _ 
                    "oice", New Object() {auth, idSdiList, newStateDataProcessing})
            ' The Boolean result, False when it was absent.
            SetStatesDataProcessingPassiveElectronicInvoiceResult = CType(results(0),Boolean)
            ' The Specified marker tells an absent result from a false one.
            SetStatesDataProcessingPassiveElectronicInvoiceResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub SetStatesDataProcessingPassiveElectronicInvoiceAsync(ByVal auth As Auth, ByVal idSdiList() As Long, ByVal newStateDataProcessing As String)
            Me.SetStatesDataProcessingPassiveElectronicInvoiceAsync(auth, idSdiList, newStateDataProcessing, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with its own field.
        ''' </summary>
        Public Overloads Sub SetStatesDataProcessingPassiveElectronicInvoiceAsync(ByVal auth As Auth, ByVal idSdiList() As Long, ByVal newStateDataProcessing As String, ByVal userState As Object)
            If (Me.SetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted = AddressOf Me.OnSetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted
            End If
            Me.InvokeAsync("SetStatesDataProcessingPassiveElectronicInvoice", New Object() {auth, idSdiList, newStateDataProcessing}, Me.SetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetStatesDataProcessingPassiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetStatesDataProcessingPassiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, because this operation has output.
                RaiseEvent SetStatesDataProcessingPassiveElectronicInvoiceCompleted(Me, New SetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a String array listaIdRdV and returns raw bytes decoded from base64, or Nothing
        ''' when nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetRapportoVersam" & _ 
            "entoUA", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRapportoVersamentoUA(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal listaIdRdV() As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Three values: the credentials, then the id list.
            Dim results() As Object = Me.Invoke("GetRapportoVersamentoUA", New Object() {codiceCliente, passwordServizi, listaIdRdV})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetRapportoVersamentoUAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdRdV() As String)
            Me.GetRapportoVersamentoUAAsync(codiceCliente, passwordServizi, listaIdRdV, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on the first call.
        ''' </summary>
        Public Overloads Sub GetRapportoVersamentoUAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdRdV() As String, ByVal userState As Object)
            If (Me.GetRapportoVersamentoUAOperationCompleted Is Nothing) Then
                Me.GetRapportoVersamentoUAOperationCompleted = AddressOf Me.OnGetRapportoVersamentoUAOperationCompleted
            End If
            Me.InvokeAsync("GetRapportoVersamentoUA", New Object() {codiceCliente, passwordServizi, listaIdRdV}, Me.GetRapportoVersamentoUAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRapportoVersamentoUAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRapportoVersamentoUACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Byte array is Results(0).
                RaiseEvent GetRapportoVersamentoUACompleted(Me, New GetRapportoVersamentoUACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten inputs: two String arrays followed by six plain strings. Every one is declared
        ''' nullable, so any left as Nothing is sent as a nil element. Returns raw bytes decoded
        ''' from base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetPacchetto" & _ 
            "DistribuzioneUA", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPacchettoDistribuzioneUA(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal passwordServizi() As Byte, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal listaIdFattura() As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> ByVal listaIdEsito() As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal nomeUtente As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal cognomeUtente As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceFiscalePaese As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal codiceFiscale As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal partitaIvaPaese As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal partitaIva As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Ten values whose order must mirror the signature exactly. Several of them are
            ' adjacent Strings, so swapping two compiles without error but sends wrong data.
            Dim results() As Object = Me.Invoke("GetPacchettoDistribuzioneUA", New Object() {codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetPacchettoDistribuzioneUAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdFattura() As String, ByVal listaIdEsito() As String, ByVal nomeUtente As String, ByVal cognomeUtente As String, ByVal codiceFiscalePaese As String, ByVal codiceFiscale As String, ByVal partitaIvaPaese As String, ByVal partitaIva As String)
            Me.GetPacchettoDistribuzioneUAAsync(codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState follows partitaIva.
        ''' </summary>
        Public Overloads Sub GetPacchettoDistribuzioneUAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdFattura() As String, ByVal listaIdEsito() As String, ByVal nomeUtente As String, ByVal cognomeUtente As String, ByVal codiceFiscalePaese As String, ByVal codiceFiscale As String, ByVal partitaIvaPaese As String, ByVal partitaIva As String, ByVal userState As Object)
            If (Me.GetPacchettoDistribuzioneUAOperationCompleted Is Nothing) Then
                Me.GetPacchettoDistribuzioneUAOperationCompleted = AddressOf Me.OnGetPacchettoDistribuzioneUAOperationCompleted
            End If
            Me.InvokeAsync("GetPacchettoDistribuzioneUA", New Object() {codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva}, Me.GetPacchettoDistribuzioneUAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPacchettoDistribuzioneUAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPacchettoDistribuzioneUACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Byte array result is handed to the event args.
                RaiseEvent GetPacchettoDistribuzioneUACompleted(Me, New GetPacchettoDistribuzioneUACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declared as a Sub with a ByRef Boolean pair, like Contatto, but it takes Auth instead of
        ''' separate credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetAuthorization" & _ 
            "AccountingNotes", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetAuthorizationAccountingNotes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, ByRef GetAuthorizationAccountingNotesResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetAuthorizationAccountingNotesResultSpecified As Boolean)
            ' One value, auth.
            Dim results() As Object = Me.Invoke("GetAuthorizationAccountingNotes", New Object() {auth})
            ' The Boolean is False when absent.
            GetAuthorizationAccountingNotesResult = CType(results(0),Boolean)
            ' Check this marker before relying on a False result.
            GetAuthorizationAccountingNotesResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub GetAuthorizationAccountingNotesAsync(ByVal auth As Auth)
            Me.GetAuthorizationAccountingNotesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub GetAuthorizationAccountingNotesAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.GetAuthorizationAccountingNotesOperationCompleted Is Nothing) Then
                Me.GetAuthorizationAccountingNotesOperationCompleted = AddressOf Me.OnGetAuthorizationAccountingNotesOperationCompleted
            End If
            Me.InvokeAsync("GetAuthorizationAccountingNotes", New Object() {auth}, Me.GetAuthorizationAccountingNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuthorizationAccountingNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, because the Boolean pair is the output.
                RaiseEvent GetAuthorizationAccountingNotesCompleted(Me, New GetAuthorizationAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a ConfigurationAccountingNotes object, or Nothing. It is the same type
        ''' SetConfigurationAccountingNotes takes, so an object read here can be changed and sent
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetConfiguration" & _ 
            "AccountingNotes", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigurationAccountingNotes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ConfigurationAccountingNotes
            ' One value, auth.
            Dim results() As Object = Me.Invoke("GetConfigurationAccountingNotes", New Object() {auth})
            Return CType(results(0),ConfigurationAccountingNotes)
        End Function
        
        Public Overloads Sub GetConfigurationAccountingNotesAsync(ByVal auth As Auth)
            Me.GetConfigurationAccountingNotesAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once per instance.
        ''' </summary>
        Public Overloads Sub GetConfigurationAccountingNotesAsync(ByVal auth As Auth, ByVal userState As Object)
            If (Me.GetConfigurationAccountingNotesOperationCompleted Is Nothing) Then
                Me.GetConfigurationAccountingNotesOperationCompleted = AddressOf Me.OnGetConfigurationAccountingNotesOperationCompleted
            End If
            Me.InvokeAsync("GetConfigurationAccountingNotes", New Object() {auth}, Me.GetConfigurationAccountingNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConfigurationAccountingNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigurationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The configuration object is Results(0).
                RaiseEvent GetConfigurationAccountingNotesCompleted(Me, New GetConfigurationAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a ConfigurationAccountingNotes object and returns nothing; success shows only as
        ''' the absence of an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetConfiguration" & _ 
            "AccountingNotes", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetConfigurationAccountingNotes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As ConfigurationAccountingNotes)
            ' Two values: auth, then request.
            Me.Invoke("SetConfigurationAccountingNotes", New Object() {auth, request})
        End Sub
        
        Public Overloads Sub SetConfigurationAccountingNotesAsync(ByVal auth As Auth, ByVal request As ConfigurationAccountingNotes)
            Me.SetConfigurationAccountingNotesAsync(auth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with its own field.
        ''' </summary>
        Public Overloads Sub SetConfigurationAccountingNotesAsync(ByVal auth As Auth, ByVal request As ConfigurationAccountingNotes, ByVal userState As Object)
            If (Me.SetConfigurationAccountingNotesOperationCompleted Is Nothing) Then
                Me.SetConfigurationAccountingNotesOperationCompleted = AddressOf Me.OnSetConfigurationAccountingNotesOperationCompleted
            End If
            Me.InvokeAsync("SetConfigurationAccountingNotes", New Object() {auth, request}, Me.SetConfigurationAccountingNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetConfigurationAccountingNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetConfigurationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with AsyncCompletedEventArgs, without a result.
                RaiseEvent SetConfigurationAccountingNotesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a PassiveInvoiceAccountingNotesRequest and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetPassiveInvoi" & _ 
            "ceAccountingNotes", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetPassiveInvoiceAccountingNotes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal param As PassiveInvoiceAccountingNotesRequest)
            ' Two values: auth, then param.
            Me.Invoke("SetPassiveInvoiceAccountingNotes", New Object() {auth, param})
        End Sub
        
        Public Overloads Sub SetPassiveInvoiceAccountingNotesAsync(ByVal auth As Auth, ByVal param As PassiveInvoiceAccountingNotesRequest)
            Me.SetPassiveInvoiceAccountingNotesAsync(auth, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is cached on the first call.
        ''' </summary>
        Public Overloads Sub SetPassiveInvoiceAccountingNotesAsync(ByVal auth As Auth, ByVal param As PassiveInvoiceAccountingNotesRequest, ByVal userState As Object)
            If (Me.SetPassiveInvoiceAccountingNotesOperationCompleted Is Nothing) Then
                Me.SetPassiveInvoiceAccountingNotesOperationCompleted = AddressOf Me.OnSetPassiveInvoiceAccountingNotesOperationCompleted
            End If
            Me.InvokeAsync("SetPassiveInvoiceAccountingNotes", New Object() {auth, param}, Me.SetPassiveInvoiceAccountingNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetPassiveInvoiceAccountingNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetPassiveInvoiceAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status only.
                RaiseEvent SetPassiveInvoiceAccountingNotesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AttachmentRequest and returns nothing, so the caller gets no value back from
        ''' the service to refer to the stored attachment.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetAttachment", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetAttachment(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As AttachmentRequest)
            ' Two values: auth, then request.
            Me.Invoke("SetAttachment", New Object() {auth, request})
        End Sub
        
        Public Overloads Sub SetAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentRequest)
            Me.SetAttachmentAsync(auth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub SetAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentRequest, ByVal userState As Object)
            If (Me.SetAttachmentOperationCompleted Is Nothing) Then
                Me.SetAttachmentOperationCompleted = AddressOf Me.OnSetAttachmentOperationCompleted
            End If
            Me.InvokeAsync("SetAttachment", New Object() {auth, request}, Me.SetAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports only Error, Cancelled and UserState.
                RaiseEvent SetAttachmentCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AttachmentsRequest and returns an array of AttachmentsResponse whose items use
        ''' their own namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetListAttachment" & _ 
            "s", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListAttachments(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As AttachmentsRequest) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")> AttachmentsResponse()
            ' Two values; Nothing for a nil array.
            Dim results() As Object = Me.Invoke("GetListAttachments", New Object() {auth, request})
            Return CType(results(0),AttachmentsResponse())
        End Function
        
        Public Overloads Sub GetListAttachmentsAsync(ByVal auth As Auth, ByVal request As AttachmentsRequest)
            Me.GetListAttachmentsAsync(auth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub GetListAttachmentsAsync(ByVal auth As Auth, ByVal request As AttachmentsRequest, ByVal userState As Object)
            If (Me.GetListAttachmentsOperationCompleted Is Nothing) Then
                Me.GetListAttachmentsOperationCompleted = AddressOf Me.OnGetListAttachmentsOperationCompleted
            End If
            Me.InvokeAsync("GetListAttachments", New Object() {auth, request}, Me.GetListAttachmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetListAttachmentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListAttachmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The array result is Results(0).
                RaiseEvent GetListAttachmentsCompleted(Me, New GetListAttachmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AttachmentIdentifier and returns an ElectronicInvoiceResponseFile.
        ''' DeleteFileAttachment takes the same identifier type, so one identifier serves both
        ''' calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetFileAttachmen" & _ 
            "t", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileAttachment(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As AttachmentIdentifier) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ElectronicInvoiceResponseFile
            ' Two values: auth, then request.
            Dim results() As Object = Me.Invoke("GetFileAttachment", New Object() {auth, request})
            Return CType(results(0),ElectronicInvoiceResponseFile)
        End Function
        
        Public Overloads Sub GetFileAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentIdentifier)
            Me.GetFileAttachmentAsync(auth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created on the first call.
        ''' </summary>
        Public Overloads Sub GetFileAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentIdentifier, ByVal userState As Object)
            If (Me.GetFileAttachmentOperationCompleted Is Nothing) Then
                Me.GetFileAttachmentOperationCompleted = AddressOf Me.OnGetFileAttachmentOperationCompleted
            End If
            Me.InvokeAsync("GetFileAttachment", New Object() {auth, request}, Me.GetFileAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The file object is passed through Results.
                RaiseEvent GetFileAttachmentCompleted(Me, New GetFileAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AttachmentIdentifier and returns nothing; the blocking form throws on a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/DeleteFileAttachm" & _ 
            "ent", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteFileAttachment(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As AttachmentIdentifier)
            ' The result array is discarded.
            Me.Invoke("DeleteFileAttachment", New Object() {auth, request})
        End Sub
        
        Public Overloads Sub DeleteFileAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentIdentifier)
            Me.DeleteFileAttachmentAsync(auth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub DeleteFileAttachmentAsync(ByVal auth As Auth, ByVal request As AttachmentIdentifier, ByVal userState As Object)
            If (Me.DeleteFileAttachmentOperationCompleted Is Nothing) Then
                Me.DeleteFileAttachmentOperationCompleted = AddressOf Me.OnDeleteFileAttachmentOperationCompleted
            End If
            Me.InvokeAsync("DeleteFileAttachment", New Object() {auth, request}, Me.DeleteFileAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFileAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFileAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status only, through AsyncCompletedEventArgs.
                RaiseEvent DeleteFileAttachmentCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Names its Auth parameter paramAuth, so the element on the wire is paramAuth, not auth.
        ''' Sends an AttachmentDescriptionRequest and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/UpdateAttachment" & _ 
            "Description", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateAttachmentDescription(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramAuth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal param As AttachmentDescriptionRequest)
            ' Two values: paramAuth, then param.
            Me.Invoke("UpdateAttachmentDescription", New Object() {paramAuth, param})
        End Sub
        
        Public Overloads Sub UpdateAttachmentDescriptionAsync(ByVal paramAuth As Auth, ByVal param As AttachmentDescriptionRequest)
            Me.UpdateAttachmentDescriptionAsync(paramAuth, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with its own field.
        ''' </summary>
        Public Overloads Sub UpdateAttachmentDescriptionAsync(ByVal paramAuth As Auth, ByVal param As AttachmentDescriptionRequest, ByVal userState As Object)
            If (Me.UpdateAttachmentDescriptionOperationCompleted Is Nothing) Then
                Me.UpdateAttachmentDescriptionOperationCompleted = AddressOf Me.OnUpdateAttachmentDescriptionOperationCompleted
            End If
            Me.InvokeAsync("UpdateAttachmentDescription", New Object() {paramAuth, param}, Me.UpdateAttachmentDescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAttachmentDescriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateAttachmentDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised without a result.
                RaiseEvent UpdateAttachmentDescriptionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes Auth plus the idSdi pair and returns a single DatiFattura rather than an array.
        ''' With idSdiSpecified False, the idSdi element is left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetInvoiceByIdSd" & _ 
            "i", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInvoiceByIdSdi(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, ByVal idSdi As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSdiSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> DatiFattura
            ' Three values; the Specified flag is stored but never serialized.
            Dim results() As Object = Me.Invoke("GetInvoiceByIdSdi", New Object() {auth, idSdi, idSdiSpecified})
            Return CType(results(0),DatiFattura)
        End Function
        
        Public Overloads Sub GetInvoiceByIdSdiAsync(ByVal auth As Auth, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean)
            Me.GetInvoiceByIdSdiAsync(auth, idSdi, idSdiSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub GetInvoiceByIdSdiAsync(ByVal auth As Auth, ByVal idSdi As Long, ByVal idSdiSpecified As Boolean, ByVal userState As Object)
            If (Me.GetInvoiceByIdSdiOperationCompleted Is Nothing) Then
                Me.GetInvoiceByIdSdiOperationCompleted = AddressOf Me.OnGetInvoiceByIdSdiOperationCompleted
            End If
            Me.InvokeAsync("GetInvoiceByIdSdi", New Object() {auth, idSdi, idSdiSpecified}, Me.GetInvoiceByIdSdiOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvoiceByIdSdiOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvoiceByIdSdiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DatiFattura, or Nothing, is Results(0).
                RaiseEvent GetInvoiceByIdSdiCompleted(Me, New GetInvoiceByIdSdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a LegalStorageRdV and returns a FileResponse. The PdD operation below returns the
        ''' same type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetElectronicInv" & _ 
            "oicesLegalStorageRdV", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesLegalStorageRdV(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal param As LegalStorageRdV) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> FileResponse
            ' Two values: auth, then param.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesLegalStorageRdV", New Object() {auth, param})
            Return CType(results(0),FileResponse)
        End Function
        
        Public Overloads Sub GetElectronicInvoicesLegalStorageRdVAsync(ByVal auth As Auth, ByVal param As LegalStorageRdV)
            Me.GetElectronicInvoicesLegalStorageRdVAsync(auth, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is cached on the first call.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesLegalStorageRdVAsync(ByVal auth As Auth, ByVal param As LegalStorageRdV, ByVal userState As Object)
            If (Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted = AddressOf Me.OnGetElectronicInvoicesLegalStorageRdVOperationCompleted
            End If
            Me.InvokeAsync("GetElectronicInvoicesLegalStorageRdV", New Object() {auth, param}, Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoicesLegalStorageRdVOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoicesLegalStorageRdVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The FileResponse is passed through Results.
                RaiseEvent GetElectronicInvoicesLegalStorageRdVCompleted(Me, New GetElectronicInvoicesLegalStorageRdVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the RdV operation above, but it takes a LegalStoragePdD and calls a
        ''' different action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetElectronicInv" & _ 
            "oicesLegalStoragePdD", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesLegalStoragePdD(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal auth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal param As LegalStoragePdD) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> FileResponse
            ' Two values: auth, then param.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesLegalStoragePdD", New Object() {auth, param})
            Return CType(results(0),FileResponse)
        End Function
        
        Public Overloads Sub GetElectronicInvoicesLegalStoragePdDAsync(ByVal auth As Auth, ByVal param As LegalStoragePdD)
            Me.GetElectronicInvoicesLegalStoragePdDAsync(auth, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern, with its own field.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesLegalStoragePdDAsync(ByVal auth As Auth, ByVal param As LegalStoragePdD, ByVal userState As Object)
            If (Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted = AddressOf Me.OnGetElectronicInvoicesLegalStoragePdDOperationCompleted
            End If
            Me.InvokeAsync("GetElectronicInvoicesLegalStoragePdD", New Object() {auth, param}, Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoicesLegalStoragePdDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoicesLegalStoragePdDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The FileResponse reaches handlers in Results.
                RaiseEvent GetElectronicInvoicesLegalStoragePdDCompleted(Me, New GetElectronicInvoicesLegalStoragePdDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses paramAuth as the element name, sends a LegalStorageRequestPdd and returns a
        ''' StandardResponse object instead of nothing, unlike most of the Set operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/SetRequestLegalSt" & _ 
            "oragePdd", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetRequestLegalStoragePdd(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramAuth As Auth, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As LegalStorageRequestPdd) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> StandardResponse
            ' Two values: paramAuth, then request.
            Dim results() As Object = Me.Invoke("SetRequestLegalStoragePdd", New Object() {paramAuth, request})
            Return CType(results(0),StandardResponse)
        End Function
        
        Public Overloads Sub SetRequestLegalStoragePddAsync(ByVal paramAuth As Auth, ByVal request As LegalStorageRequestPdd)
            Me.SetRequestLegalStoragePddAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern.
        ''' </summary>
        Public Overloads Sub SetRequestLegalStoragePddAsync(ByVal paramAuth As Auth, ByVal request As LegalStorageRequestPdd, ByVal userState As Object)
            If (Me.SetRequestLegalStoragePddOperationCompleted Is Nothing) Then
                Me.SetRequestLegalStoragePddOperationCompleted = AddressOf Me.OnSetRequestLegalStoragePddOperationCompleted
            End If
            Me.InvokeAsync("SetRequestLegalStoragePdd", New Object() {paramAuth, request}, Me.SetRequestLegalStoragePddOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetRequestLegalStoragePddOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetRequestLegalStoragePddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, because a StandardResponse comes back.
                RaiseEvent SetRequestLegalStoragePddCompleted(Me, New SetRequestLegalStoragePddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only paramAuth and returns a single GetRequestLegalStoragePddHistoryResponse
        ''' object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetRequestLegalS" & _ 
            "toragePddHistory", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRequestLegalStoragePddHistory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramAuth As Auth) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GetRequestLegalStoragePddHistoryResponse
            ' One value.
            Dim results() As Object = Me.Invoke("GetRequestLegalStoragePddHistory", New Object() {paramAuth})
            Return CType(results(0),GetRequestLegalStoragePddHistoryResponse)
        End Function
        
        Public Overloads Sub GetRequestLegalStoragePddHistoryAsync(ByVal paramAuth As Auth)
            Me.GetRequestLegalStoragePddHistoryAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created on the first call.
        ''' </summary>
        Public Overloads Sub GetRequestLegalStoragePddHistoryAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetRequestLegalStoragePddHistoryOperationCompleted Is Nothing) Then
                Me.GetRequestLegalStoragePddHistoryOperationCompleted = AddressOf Me.OnGetRequestLegalStoragePddHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetRequestLegalStoragePddHistory", New Object() {paramAuth}, Me.GetRequestLegalStoragePddHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRequestLegalStoragePddHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRequestLegalStoragePddHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The response object is Results(0).
                RaiseEvent GetRequestLegalStoragePddHistoryCompleted(Me, New GetRequestLegalStoragePddHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only paramAuth and returns a GetAuthorizationLegalStorageResponse object, not a
        ''' ByRef Boolean pair like GetAuthorizationAccountingNotes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.zalvovo.it/FatturaPassivaPA/V1.0/IFatturaPassivaPA/GetAuthorization" & _ 
            "LegalStorage", RequestNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", ResponseNamespace:="http://www.zalvovo.it/FatturaPassivaPA/V1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthorizationLegalStorage(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal paramAuth As Auth) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GetAuthorizationLegalStorageResponse
            ' One value.
            Dim results() As Object = Me.Invoke("GetAuthorizationLegalStorage", New Object() {paramAuth})
            Return CType(results(0),GetAuthorizationLegalStorageResponse)
        End Function
        
        Public Overloads Sub GetAuthorizationLegalStorageAsync(ByVal paramAuth As Auth)
            Me.GetAuthorizationLegalStorageAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same caching pattern as the rest.
        ''' </summary>
        Public Overloads Sub GetAuthorizationLegalStorageAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetAuthorizationLegalStorageOperationCompleted Is Nothing) Then
                Me.GetAuthorizationLegalStorageOperationCompleted = AddressOf Me.OnGetAuthorizationLegalStorageOperationCompleted
            End If
            Me.InvokeAsync("GetAuthorizationLegalStorage", New Object() {paramAuth}, Me.GetAuthorizationLegalStorageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuthorizationLegalStorageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizationLegalStorageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The response object is handed on through Results.
                RaiseEvent GetAuthorizationLegalStorageCompleted(Me, New GetAuthorizationLegalStorageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's protected CancelAsync public. Pass the userState given to an
        ''' ...Async call to cancel that call; its Completed event then reports Cancelled as True. A
        ''' userState with no pending call does nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local for the credential rules in the constructor and
        ''' the Url setter. It looks only at the host name and the port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL yields False before any parsing is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New System.Uri throws UriFormatException for a relative or malformed string, so
            ' callers see that exception from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
