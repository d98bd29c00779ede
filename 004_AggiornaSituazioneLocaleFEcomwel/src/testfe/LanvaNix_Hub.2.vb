' Calls a SOAP web service over HTTP, offering each remote operation both as a blocking call and
' as an event-based asynchronous call. A blocking call hands the method name and an ordered
' argument array to Invoke and casts the first returned element to the typed response. An
' asynchronous call goes through two overloads: the shorter one forwards with no user state, and
' the longer one starts InvokeAsync with a completion callback that is created once and then
' cached in a field. That callback converts the library's InvokeCompletedEventArgs into an
' operation-specific args object and raises the matching Completed event, but only when a handler
' is attached. Every operation repeats this same trio of members, so a change to one pattern
' should be applied to all of them.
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
        Public Event GetStatesDraftElectronicInvoiceCompleted As GetStatesDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStatesActiveElectronicInvoiceCompleted As GetStatesActiveElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStatesPassiveElectronicInvoiceCompleted As GetStatesPassiveElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event SetStateDraftElectronicInvoiceCompleted As SetStateDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertDraftElectronicInvoiceCompleted As InsertDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateDraftElectronicInvoiceCompleted As UpdateDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDraftElectronicInvoiceCompleted As DeleteDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadDraftElectronicInvoiceCompleted As DownloadDraftElectronicInvoiceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDraftElectronicInvoicesCompleted As GetDraftElectronicInvoicesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDraftElectronicInvoiceByIdCompleted As GetDraftElectronicInvoiceByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNomeFileZipFatturaPACompleted As GetNomeFileZipFatturaPACompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileFatturaPACompleted As UploadFileFatturaPACompletedEventHandler
        
        '''<remarks/>
        Public Event ImportaFatturaPACompleted As ImportaFatturaPACompletedEventHandler
        
        '''<remarks/>
        Public Event ImportaParamFatturaPACompleted As ImportaParamFatturaPACompletedEventHandler
        
        '''<remarks/>
        Public Event GetIdUnivocoFatturaPACompleted As GetIdUnivocoFatturaPACompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetTemplateEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetTemplateEmail(ByVal paramAuth As Auth, ByVal paramPersonalization As Personalization) As StandardResponse
            ' Invoke uses the string to find the method of this name in this class and reads its
            ' SoapDocumentMethodAttribute, so the string must match the method name exactly. The
            ' array must also list the arguments in the same order as the method's parameters,
            ' because they are serialized by position into the wrapped request element. A SOAP
            ' fault or transport error is thrown here to the caller rather than returned.
            Dim results() As Object = Me.Invoke("SetTemplateEmail", New Object() {paramAuth, paramPersonalization})
            ' Invoke returns one element per return value and out parameter, and the single return
            ' value comes first. The element is cast to StandardResponse, so a service reply that
            ' deserializes to another type fails at this cast.
            Return CType(results(0),StandardResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetTemplateEmailAsync(ByVal paramAuth As Auth, ByVal paramPersonalization As Personalization)
            ' Passing Nothing as userState means the completion event cannot tell this call apart
            ' from other calls that are in flight at the same time. Callers who start overlapping
            ' requests should use the three-argument overload instead.
            Me.SetTemplateEmailAsync(paramAuth, paramPersonalization, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetTemplateEmailAsync(ByVal paramAuth As Auth, ByVal paramPersonalization As Personalization, ByVal userState As Object)
            ' The callback delegate is created on the first async call and reused afterwards, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.SetTemplateEmailOperationCompleted Is Nothing) Then
                Me.SetTemplateEmailOperationCompleted = AddressOf Me.OnSetTemplateEmailOperationCompleted
            End If
            ' InvokeAsync returns at once, and the callback runs when the call ends. The call may
            ' end with a result, an error or a cancellation, and in each case the outcome arrives
            ' in the callback's argument instead of being thrown here.
            Me.InvokeAsync("SetTemplateEmail", New Object() {paramAuth, paramPersonalization}, Me.SetTemplateEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the Object that InvokeAsync passes to the callback and turns it into a typed
        ''' event, so subscribers get StandardResponse results without casting them themselves.
        ''' </summary>
        Private Sub OnSetTemplateEmailOperationCompleted(ByVal arg As Object)
            ' SetTemplateEmailCompletedEvent is the backing delegate of the
            ' SetTemplateEmailCompleted event, and it is Nothing while no handler is attached.
            ' With no handler, the completed result is simply dropped.
            If (Not (Me.SetTemplateEmailCompletedEvent) Is Nothing) Then
                ' The argument is always an InvokeCompletedEventArgs here, because this method is
                ' only ever wired as the InvokeAsync callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are passed through unchanged, so a handler must check Error and
                ' Cancelled before reading the result. The UserState it receives is the object
                ' that was given to the three-argument overload.
                RaiseEvent SetTemplateEmailCompleted(Me, New SetTemplateEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTemplateViewer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateViewer(ByVal paramAuth As AuthUser, ByVal paramFilter As TemplateFilter) As TemplateViewerResponse
            ' Unlike the template e-mail call, this operation takes an AuthUser rather than an
            ' Auth as its credential argument. The argument order, credential first and then the
            ' filter, must match the method's parameter order.
            Dim results() As Object = Me.Invoke("GetTemplateViewer", New Object() {paramAuth, paramFilter})
            Return CType(results(0),TemplateViewerResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTemplateViewerAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As TemplateFilter)
            ' Forwards with a Nothing user state, exactly as the other two-argument async
            ' overloads do.
            Me.GetTemplateViewerAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTemplateViewerAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As TemplateFilter, ByVal userState As Object)
            ' The delegate is created lazily here and stored in the field for later calls.
            If (Me.GetTemplateViewerOperationCompleted Is Nothing) Then
                Me.GetTemplateViewerOperationCompleted = AddressOf Me.OnGetTemplateViewerOperationCompleted
            End If
            ' The result reaches OnGetTemplateViewerOperationCompleted instead of being returned
            ' to the caller.
            Me.InvokeAsync("GetTemplateViewer", New Object() {paramAuth, paramFilter}, Me.GetTemplateViewerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateViewerOperationCompleted(ByVal arg As Object)
            ' The event is raised only if GetTemplateViewerCompleted has a subscriber. Otherwise
            ' the outcome, including any error, is discarded silently.
            If (Not (Me.GetTemplateViewerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTemplateViewerCompleted(Me, New GetTemplateViewerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomerTemplateViewer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerTemplateViewer(ByVal paramAuth As Auth) As TemplateViewerResponse
            ' This operation sends a single Auth argument and no filter, so the array holds
            ' exactly one element. It returns the same TemplateViewerResponse type that
            ' GetTemplateViewer returns.
            Dim results() As Object = Me.Invoke("GetCustomerTemplateViewer", New Object() {paramAuth})
            Return CType(results(0),TemplateViewerResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerTemplateViewerAsync(ByVal paramAuth As Auth)
            ' Forwards to the overload below with Nothing as the user state.
            Me.GetCustomerTemplateViewerAsync(paramAuth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerTemplateViewerAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            ' The completion delegate is cached after the first call, so its creation cost is paid
            ' only once.
            If (Me.GetCustomerTemplateViewerOperationCompleted Is Nothing) Then
                Me.GetCustomerTemplateViewerOperationCompleted = AddressOf Me.OnGetCustomerTemplateViewerOperationCompleted
            End If
            Me.InvokeAsync("GetCustomerTemplateViewer", New Object() {paramAuth}, Me.GetCustomerTemplateViewerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data in GetCustomerTemplateViewerCompletedEventArgs and raises
        ''' the event, but only when a handler is attached.
        ''' </summary>
        Private Sub OnGetCustomerTemplateViewerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerTemplateViewerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerTemplateViewerCompleted(Me, New GetCustomerTemplateViewerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetTemplateViewer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetTemplateViewer(ByVal paramAuth As Auth, ByVal template As TemplateViewer) As StandardResponse
            ' The TemplateViewer object is serialized as the second element of the wrapped
            ' request. Swapping the array order would send each argument under the wrong
            ' parameter.
            Dim results() As Object = Me.Invoke("SetTemplateViewer", New Object() {paramAuth, template})
            Return CType(results(0),StandardResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetTemplateViewerAsync(ByVal paramAuth As Auth, ByVal template As TemplateViewer)
            ' Forwards with Nothing as the user state, so callers of this overload cannot
            ' correlate concurrent requests.
            Me.SetTemplateViewerAsync(paramAuth, template, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetTemplateViewerAsync(ByVal paramAuth As Auth, ByVal template As TemplateViewer, ByVal userState As Object)
            ' The callback is created lazily on first use, as in every other async operation of
            ' this class.
            If (Me.SetTemplateViewerOperationCompleted Is Nothing) Then
                Me.SetTemplateViewerOperationCompleted = AddressOf Me.OnSetTemplateViewerOperationCompleted
            End If
            Me.InvokeAsync("SetTemplateViewer", New Object() {paramAuth, template}, Me.SetTemplateViewerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data into SetTemplateViewerCompletedEventArgs and raises
        ''' SetTemplateViewerCompleted. The conversion is skipped entirely when nobody has
        ''' subscribed.
        ''' </summary>
        Private Sub OnSetTemplateViewerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetTemplateViewerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetTemplateViewerCompleted(Me, New SetTemplateViewerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAuthorizationVatGroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthorizationVatGroup(ByVal paramAuth As Auth) As AuthorizationResponse
            ' A single-argument call whose first result element is cast to AuthorizationResponse.
            Dim results() As Object = Me.Invoke("GetAuthorizationVatGroup", New Object() {paramAuth})
            Return CType(results(0),AuthorizationResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAuthorizationVatGroupAsync(ByVal paramAuth As Auth)
            ' Forwards to the three-argument overload with no user state.
            Me.GetAuthorizationVatGroupAsync(paramAuth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAuthorizationVatGroupAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            ' The callback field is set only once, so later calls reuse the same delegate.
            If (Me.GetAuthorizationVatGroupOperationCompleted Is Nothing) Then
                Me.GetAuthorizationVatGroupOperationCompleted = AddressOf Me.OnGetAuthorizationVatGroupOperationCompleted
            End If
            Me.InvokeAsync("GetAuthorizationVatGroup", New Object() {paramAuth}, Me.GetAuthorizationVatGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes Results, Error, Cancelled and UserState on unchanged to the typed event args for
        ''' subscribers of GetAuthorizationVatGroupCompleted.
        ''' </summary>
        Private Sub OnGetAuthorizationVatGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizationVatGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuthorizationVatGroupCompleted(Me, New GetAuthorizationVatGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceCounters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceCounters(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceCountersFilter) As ElectronicInvoiceCountersResponse
            ' Sends the credentials together with an ElectronicInvoiceCountersFilter and casts the
            ' reply to ElectronicInvoiceCountersResponse.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceCounters", New Object() {paramAuth, paramFilter})
            Return CType(results(0),ElectronicInvoiceCountersResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoiceCountersAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceCountersFilter)
            ' Forwards with Nothing as the user state.
            Me.GetElectronicInvoiceCountersAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoiceCountersAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceCountersFilter, ByVal userState As Object)
            ' The delegate is created lazily and cached in its field.
            If (Me.GetElectronicInvoiceCountersOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceCountersOperationCompleted = AddressOf Me.OnGetElectronicInvoiceCountersOperationCompleted
            End If
            Me.InvokeAsync("GetElectronicInvoiceCounters", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceCountersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This completion handler follows the same pattern as the others, so a handler must check
        ''' Error and Cancelled on the event args before it reads the result.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceCountersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoiceCountersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised through the callback that InvokeAsync supplied, on the
                ' synchronization context that was current when the call started.
                RaiseEvent GetElectronicInvoiceCountersCompleted(Me, New GetElectronicInvoiceCountersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceCounterAnomalies", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceCounterAnomalies(ByVal paramAuth As AuthUser, ByVal paramFilter As ElectronicInvoiceCounterAnomaliesFilter) As ElectronicInvoiceCounterAnomaliesResponse
            ' Takes an AuthUser credential, like GetTemplateViewer, rather than the Auth used by
            ' most other operations in this class.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceCounterAnomalies", New Object() {paramAuth, paramFilter})
            ' The first element of results is cast to ElectronicInvoiceCounterAnomaliesResponse,
            ' and any other return type fails at this cast.
            Return CType(results(0),ElectronicInvoiceCounterAnomaliesResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoiceCounterAnomaliesAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As ElectronicInvoiceCounterAnomaliesFilter)
            ' Delegates to the overload that takes a userState, passing Nothing in its place.
            Me.GetElectronicInvoiceCounterAnomaliesAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
    End Class
    
End Namespace
