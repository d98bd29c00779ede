' Client-side proxy methods that send SOAP requests over HTTP to a remote invoicing service, with
' one group of members per remote operation. Each group has a blocking function that calls the
' base class Invoke and casts the first returned value, plus two asynchronous overloads built on
' InvokeAsync. On first use the asynchronous path creates a callback delegate and keeps it in a
' per-operation field that later calls reuse. That callback turns the framework's
' InvokeCompletedEventArgs into an operation-specific event args object and raises the matching
' event. Option Strict Off allows implicit narrowing and late binding in this file, although every
' result here is converted with an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SetStateDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal state As String, ByVal userState As Object)
            ' The callback delegate is created only on the first asynchronous call for this
            ' operation and kept in the field, so every later call on the same proxy instance
            ' reuses that one instance instead of allocating a new delegate.
            If (Me.SetStateDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SetStateDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnSetStateDraftElectronicInvoiceOperationCompleted
            End If
            ' The string names the SOAP operation whose attribute metadata the base class looks up
            ' on this class, and the three arguments must appear in that operation's parameter
            ' order. InvokeAsync returns at once, and userState comes back unchanged as UserState
            ' in the completed event, so a caller can tell concurrent calls apart or cancel one
            ' through the base class CancelAsync.
            Me.InvokeAsync("SetStateDraftElectronicInvoice", New Object() {paramAuth, transactionId, state}, Me.SetStateDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the framework finishes an asynchronous SetStateDraftElectronicInvoice request,
        ''' posted to the synchronization context captured when InvokeAsync was called, such as a UI
        ''' thread.
        ''' </summary>
        Private Sub OnSetStateDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' SetStateDraftElectronicInvoiceCompletedEvent is the hidden delegate field Visual
            ' Basic generates for the event. When no handler is attached it is Nothing, and the
            ' result is dropped without building any event args.
            If (Not (Me.SetStateDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                ' The framework hands over its completion data typed as Object, so it is cast back
                ' to InvokeCompletedEventArgs; an argument of any other type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so a failed
                ' or cancelled call still raises the event, and the handler has to check Error and
                ' Cancelled before relying on Results.
                RaiseEvent SetStateDraftElectronicInvoiceCompleted(Me, New SetStateDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertDraftElectronicInvoice(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest) As UploadElectronicInvoiceResponse
            ' Invoke serializes both arguments into a wrapped, literal SOAP body, posts it and
            ' blocks until the reply arrives. A SOAP fault from the server surfaces here as an
            ' exception, not as a return value.
            Dim results() As Object = Me.Invoke("InsertDraftElectronicInvoice", New Object() {paramAuth, uploadRequest})
            ' The first element of the returned array is the operation's return value; any further
            ' elements would be out parameters. If the reply has no result element, the value is
            ' Nothing, which CType passes through as a null reference.
            Return CType(results(0),UploadElectronicInvoiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest)
            ' Passes Nothing as userState, so the completed event cannot tell this call apart from
            ' other pending ones by its state.
            Me.InsertDraftElectronicInvoiceAsync(paramAuth, uploadRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest, ByVal userState As Object)
            ' Same lazy set-up as the other operations: one delegate, created on demand and shared
            ' by all later InsertDraftElectronicInvoice calls on this instance.
            If (Me.InsertDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.InsertDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnInsertDraftElectronicInvoiceOperationCompleted
            End If
            ' Sends the same argument array as the blocking InsertDraftElectronicInvoice, so both
            ' paths produce identical requests and differ only in how the result is delivered.
            Me.InvokeAsync("InsertDraftElectronicInvoice", New Object() {paramAuth, uploadRequest}, Me.InsertDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the public InsertDraftElectronicInvoiceCompleted
        ''' event.
        ''' </summary>
        Private Sub OnInsertDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' With no subscriber, no event args object is allocated.
            If (Not (Me.InsertDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on rather than an already cast
                ' UploadElectronicInvoiceResponse, unlike the blocking path, which casts
                ' results(0) itself.
                RaiseEvent InsertDraftElectronicInvoiceCompleted(Me, New InsertDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDraftElectronicInvoice(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest) As UploadElectronicInvoiceResponse
            ' Same request shape and response type as InsertDraftElectronicInvoice, an Auth object
            ' plus an upload request; only the operation name sent to the service differs.
            Dim results() As Object = Me.Invoke("UpdateDraftElectronicInvoice", New Object() {paramAuth, uploadRequest})
            ' A reply element of another type would make this CType throw InvalidCastException.
            Return CType(results(0),UploadElectronicInvoiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest)
            ' Forwards to the three-argument overload with a null userState.
            Me.UpdateDraftElectronicInvoiceAsync(paramAuth, uploadRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal uploadRequest As UploadElectronicInvoiceRequest, ByVal userState As Object)
            ' The delegate field is tested for Nothing so that it is assigned only once per proxy
            ' instance.
            If (Me.UpdateDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.UpdateDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnUpdateDraftElectronicInvoiceOperationCompleted
            End If
            ' The operation name must exactly match the blocking method's name, because that
            ' method's SOAP attribute decides the action and namespaces of the request.
            Me.InvokeAsync("UpdateDraftElectronicInvoice", New Object() {paramAuth, uploadRequest}, Me.UpdateDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the framework, not by user code, once the UpdateDraftElectronicInvoice
        ''' request finishes or fails.
        ''' </summary>
        Private Sub OnUpdateDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Skips the work entirely when nothing listens to
            ' UpdateDraftElectronicInvoiceCompleted.
            If (Not (Me.UpdateDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState travel unchanged to the handler along with the
                ' raw results.
                RaiseEvent UpdateDraftElectronicInvoiceCompleted(Me, New UpdateDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteDraftElectronicInvoice(ByVal paramAuth As Auth, ByVal transactionId As String) As StandardResponse
            ' Besides the credentials, only the transaction identifier is sent, and the reply is
            ' read as a StandardResponse rather than an upload response.
            Dim results() As Object = Me.Invoke("DeleteDraftElectronicInvoice", New Object() {paramAuth, transactionId})
            ' A missing result element yields Nothing here, not an exception.
            Return CType(results(0),StandardResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String)
            ' Short overload with no caller state.
            Me.DeleteDraftElectronicInvoiceAsync(paramAuth, transactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal userState As Object)
            ' Lazily builds the DeleteDraftElectronicInvoice completion delegate and reuses it on
            ' later calls.
            If (Me.DeleteDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.DeleteDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnDeleteDraftElectronicInvoiceOperationCompleted
            End If
            ' The argument order, auth then transactionId, mirrors the blocking method's
            ' parameters, which the serializer relies on.
            Me.InvokeAsync("DeleteDraftElectronicInvoice", New Object() {paramAuth, transactionId}, Me.DeleteDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts the untyped framework callback to DeleteDraftElectronicInvoiceCompleted.
        ''' </summary>
        Private Sub OnDeleteDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached.
            If (Not (Me.DeleteDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                ' Cast required because the callback receives Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completion raises exactly one event, whether the call succeeded, failed or
                ' was cancelled.
                RaiseEvent DeleteDraftElectronicInvoiceCompleted(Me, New DeleteDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadDraftElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadDraftElectronicInvoice(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal compressed As Boolean) As FileResponse
            ' The Boolean compressed is serialized as an XML boolean after the identifier; the
            ' order auth, transactionId, compressed must match the method's parameters.
            Dim results() As Object = Me.Invoke("DownloadDraftElectronicInvoice", New Object() {paramAuth, transactionId, compressed})
            ' The FileResponse is deserialized from the reply, and the layout of the file content
            ' inside it is defined by that type.
            Return CType(results(0),FileResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DownloadDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal compressed As Boolean)
            ' Forwards with compressed unchanged and a null userState.
            Me.DownloadDraftElectronicInvoiceAsync(paramAuth, transactionId, compressed, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DownloadDraftElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal compressed As Boolean, ByVal userState As Object)
            ' One shared DownloadDraftElectronicInvoice delegate per proxy instance, created on
            ' first need.
            If (Me.DownloadDraftElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.DownloadDraftElectronicInvoiceOperationCompleted = AddressOf Me.OnDownloadDraftElectronicInvoiceOperationCompleted
            End If
            ' Carries the compressed flag exactly as the blocking call does, so both paths request
            ' the same form of the file.
            Me.InvokeAsync("DownloadDraftElectronicInvoice", New Object() {paramAuth, transactionId, compressed}, Me.DownloadDraftElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DownloadDraftElectronicInvoiceAsync.
        ''' </summary>
        Private Sub OnDownloadDraftElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Exits silently when DownloadDraftElectronicInvoiceCompleted has no subscribers.
            If (Not (Me.DownloadDraftElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The FileResponse stays inside the raw Results array handed to the event args.
                RaiseEvent DownloadDraftElectronicInvoiceCompleted(Me, New DownloadDraftElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDraftElectronicInvoices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDraftElectronicInvoices(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceDraftFilter) As ElectronicInvoiceResponse
            ' A filter object, rather than an identifier, selects the drafts; it is serialized as
            ' a nested element of the wrapped request.
            Dim results() As Object = Me.Invoke("GetDraftElectronicInvoices", New Object() {paramAuth, paramFilter})
            ' Uses the same ElectronicInvoiceResponse type as GetDraftElectronicInvoiceById, so
            ' both replies can go through one handling path.
            Return CType(results(0),ElectronicInvoiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDraftElectronicInvoicesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceDraftFilter)
            ' Null userState overload.
            Me.GetDraftElectronicInvoicesAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDraftElectronicInvoicesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceDraftFilter, ByVal userState As Object)
            ' Creates the GetDraftElectronicInvoices callback on demand and keeps it for later
            ' calls.
            If (Me.GetDraftElectronicInvoicesOperationCompleted Is Nothing) Then
                Me.GetDraftElectronicInvoicesOperationCompleted = AddressOf Me.OnGetDraftElectronicInvoicesOperationCompleted
            End If
            ' The filter is passed through untouched; any filtering happens on the service side.
            Me.InvokeAsync("GetDraftElectronicInvoices", New Object() {paramAuth, paramFilter}, Me.GetDraftElectronicInvoicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised back on the context that started the asynchronous call.
        ''' </summary>
        Private Sub OnGetDraftElectronicInvoicesOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.GetDraftElectronicInvoicesCompletedEvent) Is Nothing) Then
                ' Converts the Object argument to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the untouched completion data to GetDraftElectronicInvoicesCompleted.
                RaiseEvent GetDraftElectronicInvoicesCompleted(Me, New GetDraftElectronicInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDraftElectronicInvoiceById", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDraftElectronicInvoiceById(ByVal paramAuth As Auth, ByVal transactionId As String) As ElectronicInvoiceResponse
            ' Looks up a single draft by transactionId, returning the same response type as the
            ' filtered query.
            Dim results() As Object = Me.Invoke("GetDraftElectronicInvoiceById", New Object() {paramAuth, transactionId})
            ' The reply is cast to ElectronicInvoiceResponse.
            Return CType(results(0),ElectronicInvoiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDraftElectronicInvoiceByIdAsync(ByVal paramAuth As Auth, ByVal transactionId As String)
            ' Forwards with no userState.
            Me.GetDraftElectronicInvoiceByIdAsync(paramAuth, transactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDraftElectronicInvoiceByIdAsync(ByVal paramAuth As Auth, ByVal transactionId As String, ByVal userState As Object)
            ' Lazy, one-time creation of the GetDraftElectronicInvoiceById callback.
            If (Me.GetDraftElectronicInvoiceByIdOperationCompleted Is Nothing) Then
                Me.GetDraftElectronicInvoiceByIdOperationCompleted = AddressOf Me.OnGetDraftElectronicInvoiceByIdOperationCompleted
            End If
            ' The argument array must match the blocking method's parameter order.
            Me.InvokeAsync("GetDraftElectronicInvoiceById", New Object() {paramAuth, transactionId}, Me.GetDraftElectronicInvoiceByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework completion into GetDraftElectronicInvoiceByIdCompleted.
        ''' </summary>
        Private Sub OnGetDraftElectronicInvoiceByIdOperationCompleted(ByVal arg As Object)
            ' Nothing happens when no handler is attached.
            If (Not (Me.GetDraftElectronicInvoiceByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed on uncast.
                RaiseEvent GetDraftElectronicInvoiceByIdCompleted(Me, New GetDraftElectronicInvoiceByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNomeFileZipFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNomeFileZipFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte) As String
            ' From here on, operations authenticate with a customer code and a password byte array
            ' instead of an Auth object. The XmlElement attribute sends the bytes as base64 text,
            ' so a 3-byte array becomes 4 characters in the XML.
            Dim results() As Object = Me.Invoke("GetNomeFileZipFatturaPA", New Object() {codiceCliente, passwordServizi})
            ' CType from Object to String succeeds for a String or for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNomeFileZipFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte)
            ' Omits userState, which then reaches the handler as Nothing.
            Me.GetNomeFileZipFatturaPAAsync(codiceCliente, passwordServizi, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNomeFileZipFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal userState As Object)
            ' Same create-once delegate pattern as the other operations.
            If (Me.GetNomeFileZipFatturaPAOperationCompleted Is Nothing) Then
                Me.GetNomeFileZipFatturaPAOperationCompleted = AddressOf Me.OnGetNomeFileZipFatturaPAOperationCompleted
            End If
            ' This overload carries no XmlElement attribute on passwordServizi. The serializer
            ' reads parameter metadata from the GetNomeFileZipFatturaPA method named in the
            ' string, so the bytes are still sent as base64.
            Me.InvokeAsync("GetNomeFileZipFatturaPA", New Object() {codiceCliente, passwordServizi}, Me.GetNomeFileZipFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for GetNomeFileZipFatturaPAAsync.
        ''' </summary>
        Private Sub OnGetNomeFileZipFatturaPAOperationCompleted(ByVal arg As Object)
            ' Returns immediately without subscribers.
            If (Not (Me.GetNomeFileZipFatturaPACompletedEvent) Is Nothing) Then
                ' Cast of the framework's untyped argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result stays inside Results for the event args.
                RaiseEvent GetNomeFileZipFatturaPACompleted(Me, New GetNomeFileZipFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFileFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal nomeFile As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buffer() As Byte, ByVal offset As Long) As String
            ' Five values are sent: credentials, the file name, a byte buffer encoded as base64,
            ' and a Long offset. Because offset is 64-bit, positions above Int32.MaxValue
            ' (2,147,483,647) can be expressed.
            Dim results() As Object = Me.Invoke("UploadFileFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFile, buffer, offset})
            ' The service's reply is returned as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadFileFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFile As String, ByVal buffer() As Byte, ByVal offset As Long)
            ' Passes buffer and offset through unchanged with a null userState.
            Me.UploadFileFatturaPAAsync(codiceCliente, passwordServizi, nomeFile, buffer, offset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadFileFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFile As String, ByVal buffer() As Byte, ByVal offset As Long, ByVal userState As Object)
            ' Creates the UploadFileFatturaPA callback only once.
            If (Me.UploadFileFatturaPAOperationCompleted Is Nothing) Then
                Me.UploadFileFatturaPAOperationCompleted = AddressOf Me.OnUploadFileFatturaPAOperationCompleted
            End If
            ' The buffer array is passed by reference into the argument list, so changing it
            ' before serialization completes could alter what is sent.
            Me.InvokeAsync("UploadFileFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFile, buffer, offset}, Me.UploadFileFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked when the asynchronous upload ends, successfully or not.
        ''' </summary>
        Private Sub OnUploadFileFatturaPAOperationCompleted(ByVal arg As Object)
            ' Skips event creation when no one listens.
            If (Not (Me.UploadFileFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any transport or SOAP failure of the upload to the handler.
                RaiseEvent UploadFileFatturaPACompleted(Me, New UploadFileFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportaFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal nomeFileZip As String, ByVal nomeFileRiepilogo As String) As Object()
            ' Two file names follow the credentials. The operation name and the argument order
            ' must match the blocking method exactly, or the serializer cannot map them.
            Dim results() As Object = Me.Invoke("ImportaFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFileZip, nomeFileRiepilogo})
            ' Here results(0) is itself an Object array, so the caller receives elements whose
            ' concrete types come from XML deserialization and must check each one before use.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportaFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFileZip As String, ByVal nomeFileRiepilogo As String)
            ' Forwards both file names with a null userState.
            Me.ImportaFatturaPAAsync(codiceCliente, passwordServizi, nomeFileZip, nomeFileRiepilogo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImportaFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal nomeFileZip As String, ByVal nomeFileRiepilogo As String, ByVal userState As Object)
            ' Lazily creates the ImportaFatturaPA callback.
            If (Me.ImportaFatturaPAOperationCompleted Is Nothing) Then
                Me.ImportaFatturaPAOperationCompleted = AddressOf Me.OnImportaFatturaPAOperationCompleted
            End If
            ' Same argument layout as the blocking ImportaFatturaPA.
            Me.InvokeAsync("ImportaFatturaPA", New Object() {codiceCliente, passwordServizi, nomeFileZip, nomeFileRiepilogo}, Me.ImportaFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for ImportaFatturaPAAsync.
        ''' </summary>
        Private Sub OnImportaFatturaPAOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is built or raised.
            If (Not (Me.ImportaFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped array result is left inside Results.
                RaiseEvent ImportaFatturaPACompleted(Me, New ImportaFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportaParamFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportaParamFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal param As ParametriImporta) As ResultImporta
            ' A single ParametriImporta object carries the import settings instead of separate
            ' file-name strings, and the reply is a typed ResultImporta instead of an untyped
            ' array.
            Dim results() As Object = Me.Invoke("ImportaParamFatturaPA", New Object() {codiceCliente, passwordServizi, param})
            ' Casts the deserialized reply to ResultImporta.
            Return CType(results(0),ResultImporta)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportaParamFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal param As ParametriImporta)
            ' Null userState overload.
            Me.ImportaParamFatturaPAAsync(codiceCliente, passwordServizi, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImportaParamFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal param As ParametriImporta, ByVal userState As Object)
            ' One shared delegate per instance for ImportaParamFatturaPA.
            If (Me.ImportaParamFatturaPAOperationCompleted Is Nothing) Then
                Me.ImportaParamFatturaPAOperationCompleted = AddressOf Me.OnImportaParamFatturaPAOperationCompleted
            End If
            ' The argument array order is credentials, then param.
            Me.InvokeAsync("ImportaParamFatturaPA", New Object() {codiceCliente, passwordServizi, param}, Me.ImportaParamFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes completion to ImportaParamFatturaPACompleted.
        ''' </summary>
        Private Sub OnImportaParamFatturaPAOperationCompleted(ByVal arg As Object)
            ' Does nothing without subscribers.
            If (Not (Me.ImportaParamFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged.
                RaiseEvent ImportaParamFatturaPACompleted(Me, New ImportaParamFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetIdUnivocoFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdUnivocoFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal codicePaese As String, ByVal identificativoTrasmittente As String) As String
            ' The country code and the transmitter identifier are sent as separate strings after
            ' the credentials, and the service answers with a single string.
            Dim results() As Object = Me.Invoke("GetIdUnivocoFatturaPA", New Object() {codiceCliente, passwordServizi, codicePaese, identificativoTrasmittente})
            ' A missing result yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIdUnivocoFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codicePaese As String, ByVal identificativoTrasmittente As String)
            ' Forwards with no caller state.
            Me.GetIdUnivocoFatturaPAAsync(codiceCliente, passwordServizi, codicePaese, identificativoTrasmittente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIdUnivocoFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codicePaese As String, ByVal identificativoTrasmittente As String, ByVal userState As Object)
            ' The callback for GetIdUnivocoFatturaPA is created on first use only.
            If (Me.GetIdUnivocoFatturaPAOperationCompleted Is Nothing) Then
                Me.GetIdUnivocoFatturaPAOperationCompleted = AddressOf Me.OnGetIdUnivocoFatturaPAOperationCompleted
            End If
            ' The argument order must match the blocking method's four parameters.
            Me.InvokeAsync("GetIdUnivocoFatturaPA", New Object() {codiceCliente, passwordServizi, codicePaese, identificativoTrasmittente}, Me.GetIdUnivocoFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion bridge, following the same pattern as the others.
        ''' </summary>
        Private Sub OnGetIdUnivocoFatturaPAOperationCompleted(ByVal arg As Object)
            ' No event is raised when no handler is attached.
            If (Not (Me.GetIdUnivocoFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetIdUnivocoFatturaPACompleted with the raw results and status.
                RaiseEvent GetIdUnivocoFatturaPACompleted(Me, New GetIdUnivocoFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
