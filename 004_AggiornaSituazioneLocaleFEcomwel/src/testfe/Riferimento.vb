' Wraps a SOAP web service as a client class. Each remote operation comes in a blocking form and
' an event-based asynchronous form, and the file also holds the XML-serializable data classes that
' several of those operations carry. A blocking call packs its arguments into an object array in
' parameter order and passes it to the base protocol's Invoke under the method's own name, then
' casts the first returned element to the declared result type. An asynchronous call creates its
' completion delegate once per instance, starts InvokeAsync with an optional userState, and on
' completion raises the matching Completed event, so a handler must be attached before the call
' starts or the outcome is dropped. The data classes are property bags whose property names,
' XmlInclude links and nullable markers decide the XML exchanged.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request element is named after the operation and
        ''' each parameter becomes a child element named after the parameter, so renaming a
        ''' parameter changes the XML sent. The password byte array is written as base64 text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InvioSdiFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InvioSdiFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal nomeFile As String, ByVal codicePaese As String, ByVal identificativoTrasmittente As String, ByVal rinominaFile As Boolean, ByVal firmaTerzoIntermediario As Boolean) As Object()
            ' Invoke locates this method's SOAP metadata through the name string, so the string
            ' must match the function name, and the array must follow the parameter order. The
            ' call blocks until the reply arrives, and a SOAP fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("InvioSdiFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFile, codicePaese, identificativoTrasmittente, rinominaFile, firmaTerzoIntermediario})
            ' results(0) is the return value. Here it is itself an untyped object array whose
            ' elements the caller must cast one by one. An empty reply element yields Nothing, and
            ' a reply of another type throws InvalidCastException.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed event carries no state and handlers cannot
        ''' tell concurrent calls of this operation apart.
        ''' </summary>
        Public Overloads Sub InvioSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFile As String, ByVal codicePaese As String, ByVal identificativoTrasmittente As String, ByVal rinominaFile As Boolean, ByVal firmaTerzoIntermediario As Boolean)
            Me.InvioSdiFatturaPAAsync(codiceCliente, passwordServizi, nomeFile, codicePaese, identificativoTrasmittente, rinominaFile, firmaTerzoIntermediario, Nothing)
        End Sub
        
        Public Overloads Sub InvioSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFile As String, ByVal codicePaese As String, ByVal identificativoTrasmittente As String, ByVal rinominaFile As Boolean, ByVal firmaTerzoIntermediario As Boolean, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused by every
            ' later call on this instance.
            If (Me.InvioSdiFatturaPAOperationCompleted Is Nothing) Then
                Me.InvioSdiFatturaPAOperationCompleted = AddressOf Me.OnInvioSdiFatturaPAOperationCompleted
            End If
            ' Returns at once. The outcome, including any fault, reaches callers only through
            ' InvioSdiFatturaPACompleted, never as an exception from this call.
            Me.InvokeAsync("InvioSdiFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFile, codicePaese, identificativoTrasmittente, rinominaFile, firmaTerzoIntermediario}, Me.InvioSdiFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync. arg is the base protocol's
        ''' InvokeCompletedEventArgs for the finished call.
        ''' </summary>
        Private Sub OnInvioSdiFatturaPAOperationCompleted(ByVal arg As Object)
            ' The event's backing delegate is Nothing while no handler is attached, and then the
            ' result and any error are discarded without notice.
            If (Not (Me.InvioSdiFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own args
                ' type before handlers run.
                RaiseEvent InvioSdiFatturaPACompleted(Me, New InvioSdiFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped binding as InvioSdiFatturaPA. Here the settings travel as a single nested
        ''' element built from the public properties of ParametriInvio instead of separate
        ''' arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InvioSdiParamFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InvioSdiParamFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal param As ParametriInvio) As ResultInvio
            ' Three arguments in declared order, with param serialized as a complex element.
            Dim results() As Object = Me.Invoke("InvioSdiParamFatturaPA", New Object() {codiceCliente, passwordServizi, param})
            ' Unlike InvioSdiFatturaPA, the reply is cast to the typed ResultInvio, so a
            ' mismatched reply fails here with InvalidCastException.
            Return CType(results(0),ResultInvio)
        End Function
        
        ''' <summary>
        ''' Delegates with a Nothing userState.
        ''' </summary>
        Public Overloads Sub InvioSdiParamFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal param As ParametriInvio)
            Me.InvioSdiParamFatturaPAAsync(codiceCliente, passwordServizi, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the other asynchronous overloads: the delegate is created
        ''' once, then the call starts without blocking.
        ''' </summary>
        Public Overloads Sub InvioSdiParamFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal param As ParametriInvio, ByVal userState As Object)
            If (Me.InvioSdiParamFatturaPAOperationCompleted Is Nothing) Then
                Me.InvioSdiParamFatturaPAOperationCompleted = AddressOf Me.OnInvioSdiParamFatturaPAOperationCompleted
            End If
            Me.InvokeAsync("InvioSdiParamFatturaPA", New Object() {codiceCliente, passwordServizi, param}, Me.InvioSdiParamFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InvioSdiParamFatturaPACompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnInvioSdiParamFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.InvioSdiParamFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InvioSdiParamFatturaPACompleted(Me, New InvioSdiParamFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries the result of an earlier submission, keyed by an Sdi identifier and a file name
        ''' sent as plain string elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EsitoInvioSdiFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EsitoInvioSdiFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String) As Object()
            Dim results() As Object = Me.Invoke("EsitoInvioSdiFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileFatturaPA})
            ' Like InvioSdiFatturaPA, the reply is an untyped object array that callers must
            ' interpret element by element.
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub EsitoInvioSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String)
            Me.EsitoInvioSdiFatturaPAAsync(codiceCliente, passwordServizi, identificativoSdi, nomeFileFatturaPA, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes through OnEsitoInvioSdiFatturaPAOperationCompleted and its own event,
        ''' separate from the other operations' events.
        ''' </summary>
        Public Overloads Sub EsitoInvioSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String, ByVal userState As Object)
            If (Me.EsitoInvioSdiFatturaPAOperationCompleted Is Nothing) Then
                Me.EsitoInvioSdiFatturaPAOperationCompleted = AddressOf Me.OnEsitoInvioSdiFatturaPAOperationCompleted
            End If
            Me.InvokeAsync("EsitoInvioSdiFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileFatturaPA}, Me.EsitoInvioSdiFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the finished call onto EsitoInvioSdiFatturaPACompleted.
        ''' </summary>
        Private Sub OnEsitoInvioSdiFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.EsitoInvioSdiFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EsitoInvioSdiFatturaPACompleted(Me, New EsitoInvioSdiFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials travel inside one Auth element rather than as separate arguments. The
        ''' invoice element is written with the Send base properties first and then those of
        ''' SendInvoice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendElectronicInvoice(ByVal paramAuth As Auth, ByVal paramInvoice As SendInvoice) As SendInvoiceResponse
            ' paramInvoice may hold nested Info and Email objects, and the serializer writes them
            ' as child elements. When one of them is Nothing, that child element is omitted.
            Dim results() As Object = Me.Invoke("SendElectronicInvoice", New Object() {paramAuth, paramInvoice})
            ' The reply is read as SendInvoiceResponse, which also carries ResultCode and
            ' ResultMessage through StandardListResponse.
            Return CType(results(0),SendInvoiceResponse)
        End Function
        
        Public Overloads Sub SendElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal paramInvoice As SendInvoice)
            Me.SendElectronicInvoiceAsync(paramAuth, paramInvoice, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same asynchronous pattern applies here. userState is handed back unchanged in
        ''' SendElectronicInvoiceCompleted.
        ''' </summary>
        Public Overloads Sub SendElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal paramInvoice As SendInvoice, ByVal userState As Object)
            If (Me.SendElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SendElectronicInvoiceOperationCompleted = AddressOf Me.OnSendElectronicInvoiceOperationCompleted
            End If
            Me.InvokeAsync("SendElectronicInvoice", New Object() {paramAuth, paramInvoice}, Me.SendElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendElectronicInvoiceCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSendElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendElectronicInvoiceCompleted(Me, New SendElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation and its argument type share the name SendEmail. The string passed to
        ''' Invoke names the method, while the parameter's declared type is the SendEmail class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal paramAuth As Auth, ByVal paramEmail As SendEmail) As StandardResponse
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {paramAuth, paramEmail})
            ' The reply is cast to StandardResponse.
            Return CType(results(0),StandardResponse)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal paramAuth As Auth, ByVal paramEmail As SendEmail)
            Me.SendEmailAsync(paramAuth, paramEmail, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is initialized once, then the call starts without blocking.
        ''' </summary>
        Public Overloads Sub SendEmailAsync(ByVal paramAuth As Auth, ByVal paramEmail As SendEmail, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {paramAuth, paramEmail}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished call to SendEmailCompleted.
        ''' </summary>
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation and GetListElectronicInvoicesEmail authenticate with AuthUser rather than
        ''' Auth, so the two credential objects are not interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileElectronicInvoiceEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileElectronicInvoiceEmail(ByVal paramAuth As AuthUser, ByVal paramInvoiceMode As InvoiceMode) As FileResponseInvoiceEmail
            Dim results() As Object = Me.Invoke("GetFileElectronicInvoiceEmail", New Object() {paramAuth, paramInvoiceMode})
            ' The reply is cast to FileResponseInvoiceEmail.
            Return CType(results(0),FileResponseInvoiceEmail)
        End Function
        
        Public Overloads Sub GetFileElectronicInvoiceEmailAsync(ByVal paramAuth As AuthUser, ByVal paramInvoiceMode As InvoiceMode)
            Me.GetFileElectronicInvoiceEmailAsync(paramAuth, paramInvoiceMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned untouched in GetFileElectronicInvoiceEmailCompleted, which lets a
        ''' caller match the reply to its request.
        ''' </summary>
        Public Overloads Sub GetFileElectronicInvoiceEmailAsync(ByVal paramAuth As AuthUser, ByVal paramInvoiceMode As InvoiceMode, ByVal userState As Object)
            If (Me.GetFileElectronicInvoiceEmailOperationCompleted Is Nothing) Then
                Me.GetFileElectronicInvoiceEmailOperationCompleted = AddressOf Me.OnGetFileElectronicInvoiceEmailOperationCompleted
            End If
            Me.InvokeAsync("GetFileElectronicInvoiceEmail", New Object() {paramAuth, paramInvoiceMode}, Me.GetFileElectronicInvoiceEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFileElectronicInvoiceEmailCompleted if anyone listens.
        ''' </summary>
        Private Sub OnGetFileElectronicInvoiceEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileElectronicInvoiceEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileElectronicInvoiceEmailCompleted(Me, New GetFileElectronicInvoiceEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' paramInvoice is serialized from the public properties of Invoice and sent next to the
        ''' AuthUser element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListElectronicInvoicesEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListElectronicInvoicesEmail(ByVal paramAuth As AuthUser, ByVal paramInvoice As Invoice) As ElectronicInvoiceResponse
            Dim results() As Object = Me.Invoke("GetListElectronicInvoicesEmail", New Object() {paramAuth, paramInvoice})
            ' The reply is cast to ElectronicInvoiceResponse.
            Return CType(results(0),ElectronicInvoiceResponse)
        End Function
        
        Public Overloads Sub GetListElectronicInvoicesEmailAsync(ByVal paramAuth As AuthUser, ByVal paramInvoice As Invoice)
            Me.GetListElectronicInvoicesEmailAsync(paramAuth, paramInvoice, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous start follows the same lazy-delegate pattern as the other operations.
        ''' </summary>
        Public Overloads Sub GetListElectronicInvoicesEmailAsync(ByVal paramAuth As AuthUser, ByVal paramInvoice As Invoice, ByVal userState As Object)
            If (Me.GetListElectronicInvoicesEmailOperationCompleted Is Nothing) Then
                Me.GetListElectronicInvoicesEmailOperationCompleted = AddressOf Me.OnGetListElectronicInvoicesEmailOperationCompleted
            End If
            Me.InvokeAsync("GetListElectronicInvoicesEmail", New Object() {paramAuth, paramInvoice}, Me.GetListElectronicInvoicesEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion to GetListElectronicInvoicesEmailCompleted.
        ''' </summary>
        Private Sub OnGetListElectronicInvoicesEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListElectronicInvoicesEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetListElectronicInvoicesEmailCompleted(Me, New GetListElectronicInvoicesEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the Auth element, so the argument array below holds a single entry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAuthorizationSendEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthorizationSendEmail(ByVal paramAuth As Auth) As AuthorizationResponse
            Dim results() As Object = Me.Invoke("GetAuthorizationSendEmail", New Object() {paramAuth})
            ' The reply is cast to AuthorizationResponse.
            Return CType(results(0),AuthorizationResponse)
        End Function
        
        Public Overloads Sub GetAuthorizationSendEmailAsync(ByVal paramAuth As Auth)
            Me.GetAuthorizationSendEmailAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegate initialization and asynchronous start, as in the other operations.
        ''' </summary>
        Public Overloads Sub GetAuthorizationSendEmailAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetAuthorizationSendEmailOperationCompleted Is Nothing) Then
                Me.GetAuthorizationSendEmailOperationCompleted = AddressOf Me.OnGetAuthorizationSendEmailOperationCompleted
            End If
            Me.InvokeAsync("GetAuthorizationSendEmail", New Object() {paramAuth}, Me.GetAuthorizationSendEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAuthorizationSendEmailCompleted if a handler is attached.
        ''' </summary>
        Private Sub OnGetAuthorizationSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizationSendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuthorizationSendEmailCompleted(Me, New GetAuthorizationSendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another single-argument operation that authenticates with Auth alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTemplateEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateEmail(ByVal paramAuth As Auth) As TemplateResponse
            Dim results() As Object = Me.Invoke("GetTemplateEmail", New Object() {paramAuth})
            ' The reply is cast to TemplateResponse.
            Return CType(results(0),TemplateResponse)
        End Function
        
        Public Overloads Sub GetTemplateEmailAsync(ByVal paramAuth As Auth)
            Me.GetTemplateEmailAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking and reports through GetTemplateEmailCompleted.
        ''' </summary>
        Public Overloads Sub GetTemplateEmailAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetTemplateEmailOperationCompleted Is Nothing) Then
                Me.GetTemplateEmailOperationCompleted = AddressOf Me.OnGetTemplateEmailOperationCompleted
            End If
            Me.InvokeAsync("GetTemplateEmail", New Object() {paramAuth}, Me.GetTemplateEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished call to GetTemplateEmailCompleted.
        ''' </summary>
        Private Sub OnGetTemplateEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTemplateEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTemplateEmailCompleted(Me, New GetTemplateEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base method, which cancels only pending calls started with this same
        ''' userState object. Their Completed events then report Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Tells whether the URL points at this machine's localhost on a non-privileged port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL returns False before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here instead of returning
            ' False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, a localhost URL on port 8080 passes both tests and returns True. The
            ' same host with no port gets the scheme default (80 for http) and returns False. The
            ' host comparison ignores case, so LOCALHOST also matches.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
        
        ''' <summary>
        ''' Each event is raised from its On...OperationCompleted method. In the event-based
        ''' asynchronous pattern, handlers run on the synchronization context captured when the call
        ''' started, for example the UI thread of a forms application.
        ''' </summary>
        Public Event InvioSdiFatturaPACompleted As InvioSdiFatturaPACompletedEventHandler
        
        Public Event InvioSdiParamFatturaPACompleted As InvioSdiParamFatturaPACompletedEventHandler
        
        Public Event EsitoInvioSdiFatturaPACompleted As EsitoInvioSdiFatturaPACompletedEventHandler
        
        Public Event SendElectronicInvoiceCompleted As SendElectronicInvoiceCompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        Public Event GetFileElectronicInvoiceEmailCompleted As GetFileElectronicInvoiceEmailCompletedEventHandler
        
        Public Event GetListElectronicInvoicesEmailCompleted As GetListElectronicInvoicesEmailCompletedEventHandler
        
        Public Event GetAuthorizationSendEmailCompleted As GetAuthorizationSendEmailCompletedEventHandler
        
        Public Event GetTemplateEmailCompleted As GetTemplateEmailCompletedEventHandler
    End Class
    
    ''' <summary>
    ''' Credential pair sent by SendElectronicInvoice, SendEmail, GetAuthorizationSendEmail and
    ''' GetTemplateEmail. XmlSerializer needs the public parameterless constructor and the
    ''' read/write properties kept as they are.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Auth
        
        Private customerCodeField As String
        
        Private passwordField() As Byte
        
        ''' <summary>
        ''' The property name is the element name on the wire. A Nothing value omits the element.
        ''' </summary>
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The password bytes are written as base64 text and decoded back into a byte array on
        ''' read.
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
    ''' Base reply made of a result code and a message list. XmlInclude lets the serializer accept a
    ''' SendInvoiceResponse wherever this type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SendInvoiceResponse))>  _
    Public Class StandardListResponse
        
        Private resultCodeField As ResultCode
        
        Private resultMessageField() As String
        
        ''' <summary>
        ''' Not nullable, so the code is always written, and an unset field holds the type's default
        ''' value.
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
        ''' Serialized as a wrapper element with one child per message. A Nothing array omits the
        ''' wrapper.
        ''' </summary>
        Public Property ResultMessage() As String()
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of SendElectronicInvoice. The inherited ResultCode and ResultMessage precede these
    ''' fields in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SendInvoiceResponse
        Inherits StandardListResponse
        
        Private idSdiField As System.Nullable(Of Long)
        
        Private dateSdiField As System.Nullable(Of Date)
        
        Private statusEmailField As StatusEmail
        
        ''' <summary>
        ''' IsNullable makes an absent identifier travel as an explicit nil element, which reads
        ''' back as Nothing rather than 0.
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
        ''' Nullable for the same reason: a missing date arrives as Nothing instead of a default
        ''' Date value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateSdi() As System.Nullable(Of Date)
            Get
                Return Me.dateSdiField
            End Get
            Set
                Me.dateSdiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not nullable, so it is always written, even when the service never set it.
        ''' </summary>
        Public Property StatusEmail() As StatusEmail
            Get
                Return Me.statusEmailField
            End Get
            Set
                Me.statusEmailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Email options. XmlInclude lets a SendEmail be placed where Email is declared, as in
    ''' SendInvoice.paramEmail, and the serializer then marks the element with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SendEmail))>  _
    Public Class Email
        
        Private sendField As Boolean
        
        Private addressField() As String
        
        ''' <summary>
        ''' A Boolean defaults to False and is always written, so leaving it unset still sends an
        ''' explicit false.
        ''' </summary>
        Public Property Send() As Boolean
            Get
                Return Me.sendField
            End Get
            Set
                Me.sendField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The address list becomes a wrapper element with one child per address. Nothing omits the
        ''' list.
        ''' </summary>
        Public Property Address() As String()
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Argument of the SendEmail operation: the inherited Send flag and Address list plus an Sdi
    ''' identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SendEmail
        Inherits Email
        
        ''' <summary>
        ''' A plain Long, unlike the nullable IdSdi of SendInvoiceResponse, so an unset value is
        ''' sent as 0.
        ''' </summary>
        Private idSdiField As Long
        
        Public Property IdSdi() As Long
            Get
                Return Me.idSdiField
            End Get
            Set
                Me.idSdiField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three optional strings nested in SendInvoice. Each string that is Nothing is left out of the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Info
        
        Private idUserField As String
        
        Private fiscalCodeField As String
        
        Private applicationField As String
        
        Public Property IdUser() As String
            Get
                Return Me.idUserField
            End Get
            Set
                Me.idUserField = value
            End Set
        End Property
        
        Public Property FiscalCode() As String
            Get
                Return Me.fiscalCodeField
            End Get
            Set
                Me.fiscalCodeField = value
            End Set
        End Property
        
        Public Property Application() As String
            Get
                Return Me.applicationField
            End Get
            Set
                Me.applicationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base of SendInvoice holding the file name and signing flag. XmlInclude lets a SendInvoice be
    ''' serialized where Send is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SendInvoice))>  _
    Public Class Send
        
        Private filenameField As String
        
        Private toSignField As Boolean
        
        Public Property Filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, so false is sent explicitly when the flag is never set.
        ''' </summary>
        Public Property ToSign() As Boolean
            Get
                Return Me.toSignField
            End Get
            Set
                Me.toSignField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Invoice argument of SendElectronicInvoice. It adds nested Info and Email objects, a
    ''' transaction id and a pro-forma flag to the Send fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SendInvoice
        Inherits Send
        
        Private paramInfoField As Info
        
        Private paramEmailField As Email
        
        Private idTransactionField As String
        
        Private proformaField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The lower-case names paramInfo and paramEmail are the element names exchanged with the
        ''' service, so renaming these properties changes the XML.
        ''' </summary>
        Public Property paramInfo() As Info
            Get
                Return Me.paramInfoField
            End Get
            Set
                Me.paramInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared as Email but may hold a SendEmail, which XmlInclude on Email permits.
        ''' </summary>
        Public Property paramEmail() As Email
            Get
                Return Me.paramEmailField
            End Get
            Set
                Me.paramEmailField = value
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
        
        ''' <summary>
        ''' Nothing is written as a nil element, keeping "not stated" distinct from an explicit
        ''' false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Proforma() As System.Nullable(Of Boolean)
            Get
                Return Me.proformaField
            End Get
            Set
                Me.proformaField = value
            End Set
        End Property
    End Class
    
End Namespace
