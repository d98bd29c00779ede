' Client proxy for the hub SOAP service. Each remote operation gets three parts: a blocking
' function, a pair of Async subs, and a private callback that turns completion into a typed
' Completed event. Blocking calls go through Invoke, which serializes the argument array in
' declared order into a document/literal wrapped request, posts it, and returns the deserialized
' response parts, with element 0 as the return value. Async calls go through InvokeAsync with a
' per-operation delegate field, created on first use and then reused. Most operations take an Auth
' object first; the others take a client code with base64 byte arrays, or nothing.
Option Strict On
Option Explicit On


Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header. Wrapped with Literal means the body is
        ''' one element named after this method in the request namespace, with one child per
        ''' parameter named exactly as the parameter (here paramAuth and param). Renaming a
        ''' parameter therefore changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetActiveInvoiceAccountingNotes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetActiveInvoiceAccountingNotes(ByVal paramAuth As Auth, ByVal param As ActiveInvoiceAccountingNotesRequest) As StandardResponse
            ' The string must equal the name of this attributed method, because Invoke uses it to
            ' find the method's serialization metadata. The array must list the arguments in
            ' parameter order. A SOAP fault from the server is thrown here as SoapException, so no
            ' value is returned in that case.
            Dim results() As Object = Me.Invoke("SetActiveInvoiceAccountingNotes", New Object() {paramAuth, param})
            ' Element 0 holds the deserialized return value. Option Strict On forces the explicit
            ' CType from Object; a Nothing element passes through as Nothing, and an object of
            ' another type throws InvalidCastException.
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so the Completed handler cannot tell apart several calls
        ''' started through this overload.
        ''' </summary>
        Public Overloads Sub SetActiveInvoiceAccountingNotesAsync(ByVal paramAuth As Auth, ByVal param As ActiveInvoiceAccountingNotesRequest)
            Me.SetActiveInvoiceAccountingNotesAsync(paramAuth, param, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the request is started; the outcome arrives only through
        ''' SetActiveInvoiceAccountingNotesCompleted, which must have a handler by the time the call
        ''' finishes.
        ''' </summary>
        Public Overloads Sub SetActiveInvoiceAccountingNotesAsync(ByVal paramAuth As Auth, ByVal param As ActiveInvoiceAccountingNotesRequest, ByVal userState As Object)
            ' The callback delegate is built on the first async call and kept in the field, so
            ' every later call reuses the same instance instead of allocating a new one.
            If (Me.SetActiveInvoiceAccountingNotesOperationCompleted Is Nothing) Then
                Me.SetActiveInvoiceAccountingNotesOperationCompleted = AddressOf Me.OnSetActiveInvoiceAccountingNotesOperationCompleted
            End If
            ' Same argument array and ordering as the blocking path. InvokeAsync calls the
            ' delegate once the call succeeds, fails or is cancelled, and carries userState
            ' through unchanged.
            Me.InvokeAsync("SetActiveInvoiceAccountingNotes", New Object() {paramAuth, param}, Me.SetActiveInvoiceAccountingNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of the delegate above; arg is the InvokeCompletedEventArgs built by the base
        ''' class for this call.
        ''' </summary>
        Private Sub OnSetActiveInvoiceAccountingNotesOperationCompleted(ByVal arg As Object)
            ' SetActiveInvoiceAccountingNotesCompletedEvent is the hidden delegate field VB
            ' creates for the event. When no handler is attached it is Nothing, and the result,
            ' including any error, is dropped.
            If (Not (Me.SetActiveInvoiceAccountingNotesCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback signature only offers Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results array together with Error, Cancelled and UserState to the
                ' typed args. A handler should check Error and Cancelled before reading any
                ' result.
                RaiseEvent SetActiveInvoiceAccountingNotesCompleted(Me, New SetActiveInvoiceAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the accounting-notes call. The second child element is named request, so
        ''' the server must expect that name rather than param.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAttachment(ByVal paramAuth As Auth, ByVal request As AttachmentRequest) As StandardResponse
            ' Arguments go in the order paramAuth then request, matching the declared parameters.
            Dim results() As Object = Me.Invoke("SetAttachment", New Object() {paramAuth, request})
            ' Returns the same StandardResponse type as the accounting-notes call, so callers can
            ' inspect both outcomes the same way.
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub SetAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentRequest)
            Me.SetAttachmentAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and InvokeAsync sequence as the accounting-notes call,
        ''' with its own delegate field and event.
        ''' </summary>
        Public Overloads Sub SetAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentRequest, ByVal userState As Object)
            If (Me.SetAttachmentOperationCompleted Is Nothing) Then
                Me.SetAttachmentOperationCompleted = AddressOf Me.OnSetAttachmentOperationCompleted
            End If
            ' The method name string here must match SetAttachment, or InvokeAsync cannot find the
            ' serialization metadata.
            Me.InvokeAsync("SetAttachment", New Object() {paramAuth, request}, Me.SetAttachmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the SetAttachment call finishes; it does nothing if SetAttachmentCompleted has
        ''' no subscriber.
        ''' </summary>
        Private Sub OnSetAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SetAttachmentCompletedEventArgs from the base-class completion data
                ' without touching the results.
                RaiseEvent SetAttachmentCompleted(Me, New SetAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request wrapper holds paramAuth and an AttachmentDescriptionRequest child named
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAttachmentDescription", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAttachmentDescription(ByVal paramAuth As Auth, ByVal request As AttachmentDescriptionRequest) As StandardResponse
            ' Blocking call; a server fault is thrown instead of returning a StandardResponse.
            Dim results() As Object = Me.Invoke("UpdateAttachmentDescription", New Object() {paramAuth, request})
            ' Explicit cast required under Option Strict; a Nothing return value stays Nothing.
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as user state to the three-argument overload.
        ''' </summary>
        Public Overloads Sub UpdateAttachmentDescriptionAsync(ByVal paramAuth As Auth, ByVal request As AttachmentDescriptionRequest)
            Me.UpdateAttachmentDescriptionAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation keeps its own delegate field, so completions of different operations
        ''' never share a callback.
        ''' </summary>
        Public Overloads Sub UpdateAttachmentDescriptionAsync(ByVal paramAuth As Auth, ByVal request As AttachmentDescriptionRequest, ByVal userState As Object)
            If (Me.UpdateAttachmentDescriptionOperationCompleted Is Nothing) Then
                Me.UpdateAttachmentDescriptionOperationCompleted = AddressOf Me.OnUpdateAttachmentDescriptionOperationCompleted
            End If
            ' The argument order matches the blocking UpdateAttachmentDescription call.
            Me.InvokeAsync("UpdateAttachmentDescription", New Object() {paramAuth, request}, Me.UpdateAttachmentDescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAttachmentDescriptionOperationCompleted(ByVal arg As Object)
            ' A missing handler means the completion of UpdateAttachmentDescription is silently
            ' ignored.
            If (Not (Me.UpdateAttachmentDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAttachmentDescriptionCompleted(Me, New UpdateAttachmentDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns GenericStandardResponseOfListOfAttachmentsResponse instead of the plain
        ''' StandardResponse used by the write operations above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListAttachments", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListAttachments(ByVal paramAuth As Auth, ByVal request As AttachmentsRequest) As GenericStandardResponseOfListOfAttachmentsResponse
            ' Sends paramAuth and an AttachmentsRequest; the listing criteria travel inside that
            ' request object.
            Dim results() As Object = Me.Invoke("GetListAttachments", New Object() {paramAuth, request})
            ' The cast must name the generic response type exactly; casting to StandardResponse
            ' would throw InvalidCastException.
            Return CType(results(0),GenericStandardResponseOfListOfAttachmentsResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetListAttachmentsAsync(ByVal paramAuth As Auth, ByVal request As AttachmentsRequest)
            Me.GetListAttachmentsAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the listing asynchronously; the list is reachable only through
        ''' GetListAttachmentsCompleted.
        ''' </summary>
        Public Overloads Sub GetListAttachmentsAsync(ByVal paramAuth As Auth, ByVal request As AttachmentsRequest, ByVal userState As Object)
            If (Me.GetListAttachmentsOperationCompleted Is Nothing) Then
                Me.GetListAttachmentsOperationCompleted = AddressOf Me.OnGetListAttachmentsOperationCompleted
            End If
            Me.InvokeAsync("GetListAttachments", New Object() {paramAuth, request}, Me.GetListAttachmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetListAttachmentsOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so that no args object is built when nobody
            ' listens.
            If (Not (Me.GetListAttachmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the untyped response array; turning it into the typed
                ' listing is left to GetListAttachmentsCompletedEventArgs.
                RaiseEvent GetListAttachmentsCompleted(Me, New GetListAttachmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an AttachmentIdentifier, the same request type DeleteFileAttachment uses, so one
        ''' identifier value can serve both calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileAttachment(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier) As GenericStandardResponseOfElectronicInvoiceResponseFile
            ' Blocking download request; the whole response is deserialized before this line
            ' returns.
            Dim results() As Object = Me.Invoke("GetFileAttachment", New Object() {paramAuth, request})
            ' Returns GenericStandardResponseOfElectronicInvoiceResponseFile, not an
            ' attachment-specific type.
            Return CType(results(0),GenericStandardResponseOfElectronicInvoiceResponseFile)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetFileAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier)
            Me.GetFileAttachmentAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of the file download, following the same delegate-reuse sequence.
        ''' </summary>
        Public Overloads Sub GetFileAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier, ByVal userState As Object)
            If (Me.GetFileAttachmentOperationCompleted Is Nothing) Then
                Me.GetFileAttachmentOperationCompleted = AddressOf Me.OnGetFileAttachmentOperationCompleted
            End If
            ' InvokeAsync receives the identical one-identifier argument array.
            Me.InvokeAsync("GetFileAttachment", New Object() {paramAuth, request}, Me.GetFileAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileAttachmentOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when GetFileAttachmentCompleted has no handler.
            If (Not (Me.GetFileAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileAttachmentCompleted(Me, New GetFileAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the AttachmentIdentifier request type with GetFileAttachment but returns only a
        ''' StandardResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteFileAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteFileAttachment(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier) As StandardResponse
            ' The arguments are serialized as paramAuth then request.
            Dim results() As Object = Me.Invoke("DeleteFileAttachment", New Object() {paramAuth, request})
            ' A Nothing element yields Nothing; a fault has already been thrown by Invoke.
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub DeleteFileAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier)
            Me.DeleteFileAttachmentAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async delete; the outcome is reported only through DeleteFileAttachmentCompleted.
        ''' </summary>
        Public Overloads Sub DeleteFileAttachmentAsync(ByVal paramAuth As Auth, ByVal request As AttachmentIdentifier, ByVal userState As Object)
            If (Me.DeleteFileAttachmentOperationCompleted Is Nothing) Then
                Me.DeleteFileAttachmentOperationCompleted = AddressOf Me.OnDeleteFileAttachmentOperationCompleted
            End If
            Me.InvokeAsync("DeleteFileAttachment", New Object() {paramAuth, request}, Me.DeleteFileAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFileAttachmentOperationCompleted(ByVal arg As Object)
            ' The hidden backing field is Nothing until a handler is added with AddHandler or
            ' Handles.
            If (Not (Me.DeleteFileAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteFileAttachmentCompleted(Me, New DeleteFileAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' An operation without parameters, so the request wrapper element has no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ContattoHub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ContattoHub() As String
            ' New Object(-1) {} is an empty array: VB array bounds are upper bounds, so -1 gives
            ' zero elements. This matches the empty parameter list.
            Dim results() As Object = Me.Invoke("ContattoHub", New Object(-1) {})
            ' The response element is read back as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state to the one-argument overload.
        ''' </summary>
        Public Overloads Sub ContattoHubAsync()
            Me.ContattoHubAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Only the user state is needed, since the operation sends no data.
        ''' </summary>
        Public Overloads Sub ContattoHubAsync(ByVal userState As Object)
            If (Me.ContattoHubOperationCompleted Is Nothing) Then
                Me.ContattoHubOperationCompleted = AddressOf Me.OnContattoHubOperationCompleted
            End If
            ' The empty argument array must stay empty; adding elements without matching
            ' parameters would break the lookup of the method's metadata.
            Me.InvokeAsync("ContattoHub", New Object(-1) {}, Me.ContattoHubOperationCompleted, userState)
        End Sub
        
        Private Sub OnContattoHubOperationCompleted(ByVal arg As Object)
            ' Raises ContattoHubCompleted only when a handler exists.
            If (Not (Me.ContattoHubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ContattoHubCompleted(Me, New ContattoHubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the calls above, this one takes no Auth object. The base64Binary data type makes
        ''' XmlSerializer write passwordServizi as base64 text; for example, the bytes 1, 2, 3
        ''' travel as AQID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckClienteFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckClienteFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte) As String
            ' The client code and byte array are sent in parameter order; a Nothing array is
            ' passed to the serializer as is.
            Dim results() As Object = Me.Invoke("CheckClienteFatturaPA", New Object() {codiceCliente, passwordServizi})
            ' The reply is a plain String rather than a response object, so any status has to be
            ' read from its text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async parameters carry no XmlElement attribute. Serialization follows the blocking
        ''' method's metadata, found through the name string, so the array is still sent as base64.
        ''' </summary>
        Public Overloads Sub CheckClienteFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            Me.CheckClienteFatturaPAAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate creation and InvokeAsync sequence as every other
        ''' operation here.
        ''' </summary>
        Public Overloads Sub CheckClienteFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            If (Me.CheckClienteFatturaPAOperationCompleted Is Nothing) Then
                Me.CheckClienteFatturaPAOperationCompleted = AddressOf Me.OnCheckClienteFatturaPAOperationCompleted
            End If
            ' The argument order must match the blocking method: client code first, then the byte
            ' array.
            Me.InvokeAsync("CheckClienteFatturaPA", New Object() {codiceCliente, passwordServizi}, Me.CheckClienteFatturaPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckClienteFatturaPAOperationCompleted(ByVal arg As Object)
            ' Skips the event when CheckClienteFatturaPACompleted has no subscriber.
            If (Not (Me.CheckClienteFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckClienteFatturaPACompleted(Me, New CheckClienteFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A second parameterless operation that returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVersionHub", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionHub() As String
            ' Sends a zero-length argument array, as ContattoHub does.
            Dim results() As Object = Me.Invoke("GetVersionHub", New Object(-1) {})
            ' Casts the single response part to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetVersionHubAsync()
            Me.GetVersionHubAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form; the string result reaches callers only through the event args.
        ''' </summary>
        Public Overloads Sub GetVersionHubAsync(ByVal userState As Object)
            If (Me.GetVersionHubOperationCompleted Is Nothing) Then
                Me.GetVersionHubOperationCompleted = AddressOf Me.OnGetVersionHubOperationCompleted
            End If
            ' The empty argument array is sent asynchronously here.
            Me.InvokeAsync("GetVersionHub", New Object(-1) {}, Me.GetVersionHubOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionHubOperationCompleted(ByVal arg As Object)
            ' The result is dropped when GetVersionHubCompleted has no handler.
            If (Not (Me.GetVersionHubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionHubCompleted(Me, New GetVersionHubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five wrapped children in this exact order. The two byte-array parameters are each
        ''' written as base64 text; the strings urlClient and username are written as plain text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUrlLoginUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUrlLoginUser(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal urlClient As String, ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte) As String
            ' Argument order mirrors the signature: client code, service password bytes, client
            ' URL, username, password bytes. Swapping the two byte arrays would still compile.
            Dim results() As Object = Me.Invoke("GetUrlLoginUser", New Object() {codiceCliente, passwordServizi, urlClient, username, password})
            ' The result is a String returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all five values plus Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetUrlLoginUserAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal urlClient As String, ByVal username As String, ByVal password() As Byte)
            Me.GetUrlLoginUserAsync(codiceCliente, passwordServizi, urlClient, username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six-argument shape as the blocking call plus userState; the arrays are serialized
        ''' using the blocking method's metadata.
        ''' </summary>
        Public Overloads Sub GetUrlLoginUserAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal urlClient As String, ByVal username As String, ByVal password() As Byte, ByVal userState As Object)
            If (Me.GetUrlLoginUserOperationCompleted Is Nothing) Then
                Me.GetUrlLoginUserOperationCompleted = AddressOf Me.OnGetUrlLoginUserOperationCompleted
            End If
            ' The array order here must stay in step with the blocking call.
            Me.InvokeAsync("GetUrlLoginUser", New Object() {codiceCliente, passwordServizi, urlClient, username, password}, Me.GetUrlLoginUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUrlLoginUserOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed to GetUrlLoginUserCompleted.
            If (Not (Me.GetUrlLoginUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUrlLoginUserCompleted(Me, New GetUrlLoginUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only request data is the Auth object. The return is an array of
        ''' ElectronicInvoiceState, unlike the single response objects elsewhere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatesDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesDraftElectronicInvoice(ByVal paramAuth As Auth) As ElectronicInvoiceState()
            ' Sends a one-element argument array holding paramAuth.
            Dim results() As Object = Me.Invoke("GetStatesDraftElectronicInvoice", New Object() {paramAuth})
            ' Casts to an array type; a Nothing part stays Nothing, so callers should check before
            ' iterating.
            Return CType(results(0),ElectronicInvoiceState())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetStatesDraftElectronicInvoiceAsync(ByVal paramAuth As Auth)
            Me.GetStatesDraftElectronicInvoiceAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async variant of the draft-state query.
        ''' </summary>
        Public Overloads Sub GetStatesDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetStatesDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesDraftElectronicInvoiceOperationCompleted
            End If
            ' Sends the single-element argument array asynchronously.
            Me.InvokeAsync("GetStatesDraftElectronicInvoice", New Object() {paramAuth}, Me.GetStatesDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Raises the event only when it has subscribers.
            If (Not (Me.GetStatesDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatesDraftElectronicInvoiceCompleted(Me, New GetStatesDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature shape as the draft-state query but a different SOAP action, so the two
        ''' cannot be told apart by their types alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatesActiveElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesActiveElectronicInvoice(ByVal paramAuth As Auth) As ElectronicInvoiceState()
            ' Sends paramAuth only.
            Dim results() As Object = Me.Invoke("GetStatesActiveElectronicInvoice", New Object() {paramAuth})
            ' The result is an array that may be Nothing.
            Return CType(results(0),ElectronicInvoiceState())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetStatesActiveElectronicInvoiceAsync(ByVal paramAuth As Auth)
            Me.GetStatesActiveElectronicInvoiceAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field, separate from the draft and passive variants.
        ''' </summary>
        Public Overloads Sub GetStatesActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetStatesActiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesActiveElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesActiveElectronicInvoiceOperationCompleted
            End If
            ' Sends the single Auth argument asynchronously.
            Me.InvokeAsync("GetStatesActiveElectronicInvoice", New Object() {paramAuth}, Me.GetStatesActiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesActiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is listening.
            If (Not (Me.GetStatesActiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatesActiveElectronicInvoiceCompleted(Me, New GetStatesActiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third state query, for passive invoices, with the same Auth-only request and array
        ''' return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatesPassiveElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesPassiveElectronicInvoice(ByVal paramAuth As Auth) As ElectronicInvoiceState()
            ' One-element argument array holding paramAuth.
            Dim results() As Object = Me.Invoke("GetStatesPassiveElectronicInvoice", New Object() {paramAuth})
            ' Guard against a Nothing array before use.
            Return CType(results(0),ElectronicInvoiceState())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetStatesPassiveElectronicInvoiceAsync(ByVal paramAuth As Auth)
            Me.GetStatesPassiveElectronicInvoiceAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of the passive-state query.
        ''' </summary>
        Public Overloads Sub GetStatesPassiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetStatesPassiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesPassiveElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesPassiveElectronicInvoiceOperationCompleted
            End If
            ' Sends the single Auth argument asynchronously.
            Me.InvokeAsync("GetStatesPassiveElectronicInvoice", New Object() {paramAuth}, Me.GetStatesPassiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesPassiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Does nothing when GetStatesPassiveElectronicInvoiceCompleted has no handler.
            If (Not (Me.GetStatesPassiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatesPassiveElectronicInvoiceCompleted(Me, New GetStatesPassiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three wrapped children: paramAuth, then transactionId and state as plain strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetStateDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStateDraftElectronicInvoice(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal state As String) As StandardResponse
            ' The argument order must match the signature; swapping transactionId and state would
            ' still compile but send the wrong values.
            Dim results() As Object = Me.Invoke("SetStateDraftElectronicInvoice", New Object() {paramAuth, transactionId, state})
            ' Returns the same StandardResponse as the other write operations.
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload for setting a draft's state without a user state.
        ''' </summary>
        Public Overloads Sub SetStateDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal state As String)
            ' Forwards to the overload that also takes a user state, passing Nothing for it.
            Me.SetStateDraftElectronicInvoiceAsync(paramAuth, transactionId, state, Nothing)
        End Sub
        
    End Class
    
End Namespace
