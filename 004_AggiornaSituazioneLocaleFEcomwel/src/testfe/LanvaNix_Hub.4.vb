' Wraps a set of remote SOAP operations on electronic invoices as client calls, and offers each
' one three ways: a blocking method, an asynchronous starter without user state, and an
' asynchronous starter with user state. The blocking path packs its arguments, in declared order,
' into an Object array and passes it with the operation name to the base protocol's Invoke. It
' then casts the first element of the returned array to the result type. The asynchronous path
' stores one callback delegate per operation the first time it is needed and passes it to
' InvokeAsync; that callback turns the base completion arguments into the operation's own
' Completed event. The earlier operations authenticate with a client code and a byte-array
' password, and the later ones take an Auth object plus a filter or a file descriptor.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Document/literal wrapped style: each parameter becomes a child element of a wrapper
        ''' element named after the operation, in parameter order, and the first string is sent as
        ''' the SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLogFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLogFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeServizio As String, ByVal messaggio As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Data_Da As System.Nullable(Of Date), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Data_A As System.Nullable(Of Date)) As System.Data.DataSet
            ' Invoke finds this method's serialization attributes by the name string, so the
            ' string must match the method name exactly, and the array order must match the
            ' parameter list. A Nothing date is sent as an element marked nil, because IsNullable
            ' is True. A SOAP fault comes back as a SoapException, and a transport failure as a
            ' WebException, both thrown here.
            Dim results() As Object = Me.Invoke("GetLogFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeServizio, messaggio, Data_Da, Data_A})
            ' Element 0 holds the deserialized return element; if the service returned none it is
            ' Nothing and so is the result, while a non-DataSet value throws InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so completion events from overlapping calls made through
        ''' this overload cannot be told apart by UserState.
        ''' </summary>
        Public Overloads Sub GetLogFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeServizio As String, ByVal messaggio As String, ByVal Data_Da As System.Nullable(Of Date), ByVal Data_A As System.Nullable(Of Date))
            Me.GetLogFatturaPAAsync(codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeServizio, messaggio, Data_Da, Data_A, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The outcome arrives only through the
        ''' GetLogFatturaPACompleted event, so handlers must be attached before the call.
        ''' </summary>
        Public Overloads Sub GetLogFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeServizio As String, ByVal messaggio As String, ByVal Data_Da As System.Nullable(Of Date), ByVal Data_A As System.Nullable(Of Date), ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and reused afterward. Without
            ' it InvokeAsync would get no callback and the Completed event would never be raised.
            If (Me.GetLogFatturaPAOperationCompleted Is Nothing) Then
                Me.GetLogFatturaPAOperationCompleted = AddressOf Me.OnGetLogFatturaPAOperationCompleted
            End If
            ' The same argument order as the blocking call is required. The callback is posted
            ' through the synchronization context captured at this call, so in a UI application
            ' the event handlers run on the calling UI thread. userState is also the token that
            ' CancelAsync uses to cancel this particular call.
            Me.InvokeAsync("GetLogFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeServizio, messaggio, Data_Da, Data_A}, Me.GetLogFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetLogFatturaPAOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate. With no handler attached, the result, including
            ' any error, is dropped without notice.
            If (Not (Me.GetLogFatturaPACompletedEvent) Is Nothing) Then
                ' The cast holds because the base protocol always hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over, so picking element 0 as the return value
                ' is left to the event-args type; Error and Cancelled are forwarded unchanged.
                RaiseEvent GetLogFatturaPACompleted(Me, New GetLogFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style as the other operations. Here the invoice is addressed by a numeric
        ''' identifier rather than the string one used by GetFileFatturaPA.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileFatturaPAbyIdSdi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileFatturaPAbyIdSdi(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal idSdi As Long, ByVal estrazioneP7M As Boolean) As Object()
            ' passwordServizi is sent as base64 text: 3 bytes become 4 characters, and 10 bytes
            ' become 16 characters with padding. idSdi is written as an XML long and estrazioneP7M
            ' as an XML boolean.
            Dim results() As Object = Me.Invoke("GetFileFatturaPAbyIdSdi", New Object() {codiceCliente, passwordServizi, idSdi, estrazioneP7M})
            ' The result is cast to a plain Object array, so the element types are whatever the
            ' serializer inferred from the reply. Callers must test each element's type before
            ' using it.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state to the full overload.
        ''' </summary>
        Public Overloads Sub GetFileFatturaPAbyIdSdiAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idSdi As Long, ByVal estrazioneP7M As Boolean)
            Me.GetFileFatturaPAbyIdSdiAsync(codiceCliente, passwordServizi, idSdi, estrazioneP7M, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking counterpart of GetFileFatturaPAbyIdSdi; the reply is delivered only through
        ''' GetFileFatturaPAbyIdSdiCompleted.
        ''' </summary>
        Public Overloads Sub GetFileFatturaPAbyIdSdiAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idSdi As Long, ByVal estrazioneP7M As Boolean, ByVal userState As Object)
            ' Creates the callback delegate once and reuses it for every later call of this
            ' operation.
            If (Me.GetFileFatturaPAbyIdSdiOperationCompleted Is Nothing) Then
                Me.GetFileFatturaPAbyIdSdiOperationCompleted = AddressOf Me.OnGetFileFatturaPAbyIdSdiOperationCompleted
            End If
            ' Four arguments in the order the blocking method uses. Reordering them here without
            ' also changing the method signature would send values under the wrong element names.
            Me.InvokeAsync("GetFileFatturaPAbyIdSdi", New Object() {codiceCliente, passwordServizi, idSdi, estrazioneP7M}, Me.GetFileFatturaPAbyIdSdiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetFileFatturaPAbyIdSdi; it does nothing unless a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetFileFatturaPAbyIdSdiOperationCompleted(ByVal arg As Object)
            ' If no one listens, failures of this call are not reported anywhere.
            If (Not (Me.GetFileFatturaPAbyIdSdiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged for the handler to inspect before it
                ' reads any result.
                RaiseEvent GetFileFatturaPAbyIdSdiCompleted(Me, New GetFileFatturaPAbyIdSdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract as the numeric-identifier variant, but the file is selected by
        ''' idTransazione, a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal estrazioneP7M As Boolean) As Object()
            ' idTransazione is sent as a string element. A Nothing string is omitted from the
            ' request, because this parameter has no IsNullable setting.
            Dim results() As Object = Me.Invoke("GetFileFatturaPA", New Object() {codiceCliente, passwordServizi, idTransazione, estrazioneP7M})
            ' A reply whose first element is not an array throws InvalidCastException here.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub GetFileFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal estrazioneP7M As Boolean)
            Me.GetFileFatturaPAAsync(codiceCliente, passwordServizi, idTransazione, estrazioneP7M, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result reaches the caller only via GetFileFatturaPACompleted.
        ''' </summary>
        Public Overloads Sub GetFileFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal estrazioneP7M As Boolean, ByVal userState As Object)
            ' Lazy, one-time setup of the delegate shared by every asynchronous call of this
            ' operation.
            If (Me.GetFileFatturaPAOperationCompleted Is Nothing) Then
                Me.GetFileFatturaPAOperationCompleted = AddressOf Me.OnGetFileFatturaPAOperationCompleted
            End If
            ' The operation name string must match the blocking method name so that the same
            ' serialization metadata is used.
            Me.InvokeAsync("GetFileFatturaPA", New Object() {codiceCliente, passwordServizi, idTransazione, estrazioneP7M}, Me.GetFileFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the generic completion arguments into this operation's event arguments.
        ''' </summary>
        Private Sub OnGetFileFatturaPAOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetFileFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context, after the reply or failure is
                ' known.
                RaiseEvent GetFileFatturaPACompleted(Me, New GetFileFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Retrieves an outcome file, addressed by idEsito, using the same client-code-and-password
        ''' pair as the earlier calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileEsitoFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileEsitoFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal idEsito As String) As Object()
            ' Three arguments only; leaving one out of the array would make Invoke fail, because
            ' the count must match the method's parameters.
            Dim results() As Object = Me.Invoke("GetFileEsitoFatturaPA", New Object() {codiceCliente, passwordServizi, idEsito})
            ' Returns the first reply element as an Object array; as elsewhere, a Nothing element
            ' yields Nothing.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Delegates with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetFileEsitoFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idEsito As String)
            Me.GetFileEsitoFatturaPAAsync(codiceCliente, passwordServizi, idEsito, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the outcome-file request without blocking the caller.
        ''' </summary>
        Public Overloads Sub GetFileEsitoFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idEsito As String, ByVal userState As Object)
            ' Creates the delegate on the first use only.
            If (Me.GetFileEsitoFatturaPAOperationCompleted Is Nothing) Then
                Me.GetFileEsitoFatturaPAOperationCompleted = AddressOf Me.OnGetFileEsitoFatturaPAOperationCompleted
            End If
            ' The arguments are passed in the same order as in the blocking call.
            Me.InvokeAsync("GetFileEsitoFatturaPA", New Object() {codiceCliente, passwordServizi, idEsito}, Me.GetFileEsitoFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for GetFileEsitoFatturaPA completions.
        ''' </summary>
        Private Sub OnGetFileEsitoFatturaPAOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply is discarded.
            If (Not (Me.GetFileEsitoFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the raw Results array together with error, cancellation and
                ' user state.
                RaiseEvent GetFileEsitoFatturaPACompleted(Me, New GetFileEsitoFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, which the serializer rebuilds from the schema and data carried in the
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatoProcessoConservazione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatoProcessoConservazione(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal identificativoSdi As String) As System.Data.DataSet
            ' identificativoSdi is a string here, unlike the Long identifier in
            ' GetFileFatturaPAbyIdSdi.
            Dim results() As Object = Me.Invoke("GetStatoProcessoConservazione", New Object() {codiceCliente, passwordServizi, identificativoSdi})
            ' An empty reply gives Nothing, so callers must check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub GetStatoProcessoConservazioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String)
            Me.GetStatoProcessoConservazioneAsync(codiceCliente, passwordServizi, identificativoSdi, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form; its result arrives through GetStatoProcessoConservazioneCompleted.
        ''' </summary>
        Public Overloads Sub GetStatoProcessoConservazioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal userState As Object)
            ' Creates and caches the delegate on the first call.
            If (Me.GetStatoProcessoConservazioneOperationCompleted Is Nothing) Then
                Me.GetStatoProcessoConservazioneOperationCompleted = AddressOf Me.OnGetStatoProcessoConservazioneOperationCompleted
            End If
            ' The argument order must match the blocking method's parameter list.
            Me.InvokeAsync("GetStatoProcessoConservazione", New Object() {codiceCliente, passwordServizi, identificativoSdi}, Me.GetStatoProcessoConservazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the storage-status query.
        ''' </summary>
        Private Sub OnGetStatoProcessoConservazioneOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there are no listeners.
            If (Not (Me.GetStatoProcessoConservazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base arguments in the operation's own event-args type.
                RaiseEvent GetStatoProcessoConservazioneCompleted(Me, New GetStatoProcessoConservazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Begins the operations that take an Auth object and a filter object; both are serialized
        ''' through their public members rather than passed as separate fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoices(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilter) As ElectronicInvoiceResponse
            ' A Nothing paramAuth or paramFilter is simply omitted from the request, because
            ' neither parameter is marked IsNullable.
            Dim results() As Object = Me.Invoke("GetElectronicInvoices", New Object() {paramAuth, paramFilter})
            ' The reply element is deserialized straight into an ElectronicInvoiceResponse, so no
            ' further parsing is needed here.
            Return CType(results(0),ElectronicInvoiceResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilter)
            Me.GetElectronicInvoicesAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply arrives only through GetElectronicInvoicesCompleted.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilter, ByVal userState As Object)
            ' The delegate is built once and then kept for later calls.
            If (Me.GetElectronicInvoicesOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesOperationCompleted = AddressOf Me.OnGetElectronicInvoicesOperationCompleted
            End If
            ' Auth comes first and the filter second, matching the wrapped request element order.
            Me.InvokeAsync("GetElectronicInvoices", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for GetElectronicInvoices completions.
        ''' </summary>
        Private Sub OnGetElectronicInvoicesOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completed call leaves no trace.
            If (Not (Me.GetElectronicInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the result array on unchanged, so selecting element 0 is left to the
                ' event-args type.
                RaiseEvent GetElectronicInvoicesCompleted(Me, New GetElectronicInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetElectronicInvoices, with an outcome filter and an outcome response
        ''' type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceOutcomes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceOutcomes(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceOutcomeFilter) As ElectronicInvoiceOutcomeResponse
            ' Auth and filter are packed in that fixed order.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceOutcomes", New Object() {paramAuth, paramFilter})
            ' The cast to ElectronicInvoiceOutcomeResponse fails if the reply element has any
            ' other type.
            Return CType(results(0),ElectronicInvoiceOutcomeResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceOutcomesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceOutcomeFilter)
            Me.GetElectronicInvoiceOutcomesAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the outcome query.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceOutcomesAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceOutcomeFilter, ByVal userState As Object)
            ' Creates the delegate once per client instance.
            If (Me.GetElectronicInvoiceOutcomesOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceOutcomesOperationCompleted = AddressOf Me.OnGetElectronicInvoiceOutcomesOperationCompleted
            End If
            ' Uses the same operation name string as the blocking method.
            Me.InvokeAsync("GetElectronicInvoiceOutcomes", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceOutcomesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for outcome queries.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceOutcomesOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody has subscribed.
            If (Not (Me.GetElectronicInvoiceOutcomesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded, so a handler must check it before it trusts the results.
                RaiseEvent GetElectronicInvoiceOutcomesCompleted(Me, New GetElectronicInvoiceOutcomesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Queries email records with an email filter, using the same Auth pattern.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceEmails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceEmails(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceEmailFilter) As ElectronicInvoiceEmailResponse
            ' Two-element argument array, Auth first and filter second.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceEmails", New Object() {paramAuth, paramFilter})
            ' Returns the typed email response, or Nothing if the reply carried no element.
            Return CType(results(0),ElectronicInvoiceEmailResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceEmailsAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceEmailFilter)
            Me.GetElectronicInvoiceEmailsAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply arrives through GetElectronicInvoiceEmailsCompleted.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceEmailsAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceEmailFilter, ByVal userState As Object)
            ' Creates the callback delegate on the first asynchronous call only.
            If (Me.GetElectronicInvoiceEmailsOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceEmailsOperationCompleted = AddressOf Me.OnGetElectronicInvoiceEmailsOperationCompleted
            End If
            ' Queued without blocking; a distinct userState per call lets handlers match replies
            ' to requests.
            Me.InvokeAsync("GetElectronicInvoiceEmails", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceEmailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for email-query completions.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceEmailsOperationCompleted(ByVal arg As Object)
            ' The result is dropped when there are no handlers.
            If (Not (Me.GetElectronicInvoiceEmailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event arguments from the four base values.
                RaiseEvent GetElectronicInvoiceEmailsCompleted(Me, New GetElectronicInvoiceEmailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Log query with a log-specific filter and response type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceLogs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceLogs(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLogFilter) As ElectronicInvoiceLogResponse
            ' Argument order: Auth, then filter.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceLogs", New Object() {paramAuth, paramFilter})
            ' An InvalidCastException here means the reply element did not deserialize as
            ' ElectronicInvoiceLogResponse.
            Return CType(results(0),ElectronicInvoiceLogResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceLogsAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLogFilter)
            Me.GetElectronicInvoiceLogsAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the log query.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceLogsAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLogFilter, ByVal userState As Object)
            ' The delegate is initialized once and reused.
            If (Me.GetElectronicInvoiceLogsOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceLogsOperationCompleted = AddressOf Me.OnGetElectronicInvoiceLogsOperationCompleted
            End If
            ' The operation name must stay identical to the blocking method's name.
            Me.InvokeAsync("GetElectronicInvoiceLogs", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceLogsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for log queries.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceLogsOperationCompleted(ByVal arg As Object)
            ' No event without subscribers.
            If (Not (Me.GetElectronicInvoiceLogsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured when the call was started.
                RaiseEvent GetElectronicInvoiceLogsCompleted(Me, New GetElectronicInvoiceLogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Storage-status query in the Auth-and-filter style, separate from the older
        ''' identifier-based GetStatoProcessoConservazione.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoicesLegalStorageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesLegalStorageStatus(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLegalStorageStatusFilter) As ElectronicInvoiceLegalStorageStatusResponse
            ' Auth first and filter second, as the wrapped request expects.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesLegalStorageStatus", New Object() {paramAuth, paramFilter})
            ' Typed cast of the single return element.
            Return CType(results(0),ElectronicInvoiceLegalStorageStatusResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesLegalStorageStatusAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLegalStorageStatusFilter)
            Me.GetElectronicInvoicesLegalStorageStatusAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply is delivered via GetElectronicInvoicesLegalStorageStatusCompleted.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoicesLegalStorageStatusAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceLegalStorageStatusFilter, ByVal userState As Object)
            ' Creates the delegate once per instance.
            If (Me.GetElectronicInvoicesLegalStorageStatusOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesLegalStorageStatusOperationCompleted = AddressOf Me.OnGetElectronicInvoicesLegalStorageStatusOperationCompleted
            End If
            ' Argument array order mirrors the blocking signature.
            Me.InvokeAsync("GetElectronicInvoicesLegalStorageStatus", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoicesLegalStorageStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for storage-status queries.
        ''' </summary>
        Private Sub OnGetElectronicInvoicesLegalStorageStatusOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetElectronicInvoicesLegalStorageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards error, cancellation and user state unchanged.
                RaiseEvent GetElectronicInvoicesLegalStorageStatusCompleted(Me, New GetElectronicInvoicesLegalStorageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Downloads an invoice file described by a FileInvoice object, rather than by the separate
        ''' identifier strings of the earlier file calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileElectronicInvoice(ByVal paramAuth As Auth, ByVal paramFileInvoice As FileInvoice) As FileResponse
            ' The FileInvoice object is serialized member by member as the second wrapped element.
            Dim results() As Object = Me.Invoke("GetFileElectronicInvoice", New Object() {paramAuth, paramFileInvoice})
            ' The same FileResponse type is returned by the outcome-file call below.
            Return CType(results(0),FileResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetFileElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal paramFileInvoice As FileInvoice)
            Me.GetFileElectronicInvoiceAsync(paramAuth, paramFileInvoice, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous file download; the reply arrives through GetFileElectronicInvoiceCompleted.
        ''' </summary>
        Public Overloads Sub GetFileElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal paramFileInvoice As FileInvoice, ByVal userState As Object)
            ' The delegate is set up once and shared by later calls.
            If (Me.GetFileElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetFileElectronicInvoiceOperationCompleted = AddressOf Me.OnGetFileElectronicInvoiceOperationCompleted
            End If
            ' Auth first and file descriptor second.
            Me.InvokeAsync("GetFileElectronicInvoice", New Object() {paramAuth, paramFileInvoice}, Me.GetFileElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for invoice-file downloads.
        ''' </summary>
        Private Sub OnGetFileElectronicInvoiceOperationCompleted(ByVal arg As Object)
            ' Without handlers, the downloaded content is lost.
            If (Not (Me.GetFileElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw results array along with error, cancellation and
                ' user state.
                RaiseEvent GetFileElectronicInvoiceCompleted(Me, New GetFileElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Downloads an outcome file described by a FileOutcome object and returns a FileResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFileElectronicInvoiceOutcome", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileElectronicInvoiceOutcome(ByVal paramAuth As Auth, ByVal paramFileOutcome As FileOutcome) As FileResponse
            ' Auth and the FileOutcome descriptor are packed in that order.
            Dim results() As Object = Me.Invoke("GetFileElectronicInvoiceOutcome", New Object() {paramAuth, paramFileOutcome})
            ' The cast fails if the reply is not a FileResponse.
            Return CType(results(0),FileResponse)
        End Function
        
        ''' <summary>
        ''' Asynchronous entry point without user state for the outcome-file download.
        ''' </summary>
        Public Overloads Sub GetFileElectronicInvoiceOutcomeAsync(ByVal paramAuth As Auth, ByVal paramFileOutcome As FileOutcome)
            ' Passes Nothing as user state, so completions of overlapping downloads cannot be told
            ' apart by UserState.
            Me.GetFileElectronicInvoiceOutcomeAsync(paramAuth, paramFileOutcome, Nothing)
        End Sub
        
    End Class
    
End Namespace
