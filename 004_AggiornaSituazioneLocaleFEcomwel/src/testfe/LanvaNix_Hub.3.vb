' Calls the operations of a remote SOAP service over HTTP, offering each one in two ways: a
' blocking call that returns the typed result, and a call that returns at once and reports back
' through an event. A blocking call passes its arguments, in declared order, to the inherited
' Invoke and casts the first element of the returned array to the declared type. The non-blocking
' path runs Async overload, then InvokeAsync, then a private completion callback, then RaiseEvent.
' Each operation has a delegate field that is created the first time it is needed and then reused,
' so later non-blocking calls share the same callback.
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
        
        ''' <summary>
        ''' Makes the delegate on first use and stores it, so repeated calls do not allocate a new
        ''' delegate each time. The userState object is not sent to the server. It only comes back
        ''' in the completed event, where it tells apart overlapping calls.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceCounterAnomaliesAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As ElectronicInvoiceCounterAnomaliesFilter, ByVal userState As Object)
            ' The field stays Nothing until the first non-blocking call of this operation. After
            ' that it keeps pointing at the same private handler for the life of the proxy.
            If (Me.GetElectronicInvoiceCounterAnomaliesOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceCounterAnomaliesOperationCompleted = AddressOf Me.OnGetElectronicInvoiceCounterAnomaliesOperationCompleted
            End If
            ' The two values fill the request in this order. Invoke and InvokeAsync match values
            ' to the operation's parameters by position, so swapping paramAuth and paramFilter
            ' here would serialize each value under the wrong element name.
            Me.InvokeAsync("GetElectronicInvoiceCounterAnomalies", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceCounterAnomaliesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this back when the request finishes, whether it succeeded, failed or
        ''' was cancelled. The arg is the library's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceCounterAnomaliesOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of the event is Nothing when no handler is attached. In
            ' that case the result is dropped and no event args object is built.
            If (Not (Me.GetElectronicInvoiceCounterAnomaliesCompletedEvent) Is Nothing) Then
                ' The cast cannot fail in normal use, because InvokeAsync always hands this
                ' callback an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, the error, the cancelled flag and the caller's userState are
                ' passed on unchanged. A server fault or transport failure arrives as Error here
                ' rather than being thrown to the caller.
                RaiseEvent GetElectronicInvoiceCounterAnomaliesCompleted(Me, New GetElectronicInvoiceCounterAnomaliesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute sets the SOAP action, the request and response namespaces, literal use and
        ''' wrapped parameters. Changing any of these changes the XML on the wire and must match the
        ''' service description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceStateCounters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceStateCounters(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceStateCountersFilter) As ElectronicInvoiceStateCountersResponse
            ' Blocks until the response arrives. A SOAP fault is thrown as an exception here
            ' rather than returned. The string must equal this method's own name, because Invoke
            ' finds the operation's metadata by that name.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceStateCounters", New Object() {paramAuth, paramFilter})
            ' Element 0 of the results array is the operation's return value. If the response
            ' carries no value, results(0) is Nothing and the cast returns Nothing, so callers
            ' must check for it.
            Return CType(results(0),ElectronicInvoiceStateCountersResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Only one such call at a time can
        ''' then be told apart by its state in the completed event.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceStateCountersAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceStateCountersFilter)
            Me.GetElectronicInvoiceStateCountersAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other non-blocking overloads: set up the callback lazily, then queue
        ''' the request with the two values in declared order.
        ''' </summary>
        Public Overloads Sub GetElectronicInvoiceStateCountersAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceStateCountersFilter, ByVal userState As Object)
            If (Me.GetElectronicInvoiceStateCountersOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceStateCountersOperationCompleted = AddressOf Me.OnGetElectronicInvoiceStateCountersOperationCompleted
            End If
            ' Returns at once. The outcome reaches the caller only through
            ' GetElectronicInvoiceStateCountersCompleted, never as a return value or a thrown
            ' exception.
            Me.InvokeAsync("GetElectronicInvoiceStateCounters", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceStateCountersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoiceStateCountersOperationCompleted(ByVal arg As Object)
            ' Without a handler attached at completion time, the response of this call is silently
            ' discarded.
            If (Not (Me.GetElectronicInvoiceStateCountersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the library's completion data in this operation's own event args type, so
                ' handlers receive a result typed for ElectronicInvoiceStateCounters.
                RaiseEvent GetElectronicInvoiceStateCountersCompleted(Me, New GetElectronicInvoiceStateCountersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style as the other operations. Only the action name differs, and that name
        ''' is also what the server dispatches on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetStateActiveElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStateActiveElectronicInvoice(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceUpdateParams) As StandardResponse
            ' Sends paramAuth first and request second. A StandardResponse is expected as the
            ' single return element.
            Dim results() As Object = Me.Invoke("SetStateActiveElectronicInvoice", New Object() {paramAuth, request})
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetStateActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceUpdateParams)
            Me.SetStateActiveElectronicInvoiceAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate field for this operation is separate from the others, so each
        ''' operation raises only its own completed event.
        ''' </summary>
        Public Overloads Sub SetStateActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceUpdateParams, ByVal userState As Object)
            If (Me.SetStateActiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SetStateActiveElectronicInvoiceOperationCompleted = AddressOf Me.OnSetStateActiveElectronicInvoiceOperationCompleted
            End If
            ' The argument array is built fresh on each call. Changes the caller makes to request
            ' after this line may still show up if serialization happens later on the background
            ' request.
            Me.InvokeAsync("SetStateActiveElectronicInvoice", New Object() {paramAuth, request}, Me.SetStateActiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SetStateActiveElectronicInvoice request, including failed and
        ''' cancelled ones.
        ''' </summary>
        Private Sub OnSetStateActiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetStateActiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState come straight from InvokeAsync. Handlers should
                ' check Error and Cancelled before reading the result.
                RaiseEvent SetStateActiveElectronicInvoiceCompleted(Me, New SetStateActiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation takes only the auth value and returns an array of
        ''' ElectronicInvoiceStateDataProcessing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatesDataProcessingActiveElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatesDataProcessingActiveElectronicInvoice(ByVal paramAuth As Auth) As ElectronicInvoiceStateDataProcessing()
            Dim results() As Object = Me.Invoke("GetStatesDataProcessingActiveElectronicInvoice", New Object() {paramAuth})
            ' The cast is to an array type. An empty response element gives Nothing or an empty
            ' array depending on what the serializer reads, so callers should handle both.
            Return CType(results(0),ElectronicInvoiceStateDataProcessing())
        End Function
        
        ''' <summary>
        ''' Single-argument form. userState defaults to Nothing.
        ''' </summary>
        Public Overloads Sub GetStatesDataProcessingActiveElectronicInvoiceAsync(ByVal paramAuth As Auth)
            Me.GetStatesDataProcessingActiveElectronicInvoiceAsync(paramAuth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the private completion handler, then sends a one-element argument array.
        ''' </summary>
        Public Overloads Sub GetStatesDataProcessingActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            If (Me.GetStatesDataProcessingActiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.GetStatesDataProcessingActiveElectronicInvoiceOperationCompleted = AddressOf Me.OnGetStatesDataProcessingActiveElectronicInvoiceOperationCompleted
            End If
            ' The argument array has exactly one element, matching the single declared parameter,
            ' paramAuth.
            Me.InvokeAsync("GetStatesDataProcessingActiveElectronicInvoice", New Object() {paramAuth}, Me.GetStatesDataProcessingActiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the states-data-processing read.
        ''' </summary>
        Private Sub OnGetStatesDataProcessingActiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatesDataProcessingActiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the array result through the typed event args. Nothing is
                ' raised when no handler is attached.
                RaiseEvent GetStatesDataProcessingActiveElectronicInvoiceCompleted(Me, New GetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Write counterpart of the previous operation. It takes an
        ''' ElectronicInvoiceStatesDateProcessingParams and returns a StandardResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetStatesDataProcessingActiveElectronicInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStatesDataProcessingActiveElectronicInvoice(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceStatesDateProcessingParams) As StandardResponse
            ' Order is paramAuth then request, as declared. Invoke serializes each value under its
            ' parameter's element name.
            Dim results() As Object = Me.Invoke("SetStatesDataProcessingActiveElectronicInvoice", New Object() {paramAuth, request})
            Return CType(results(0),StandardResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub SetStatesDataProcessingActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceStatesDateProcessingParams)
            Me.SetStatesDataProcessingActiveElectronicInvoiceAsync(paramAuth, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern. The field check means only the first call pays for creating
        ''' the delegate.
        ''' </summary>
        Public Overloads Sub SetStatesDataProcessingActiveElectronicInvoiceAsync(ByVal paramAuth As Auth, ByVal request As ElectronicInvoiceStatesDateProcessingParams, ByVal userState As Object)
            If (Me.SetStatesDataProcessingActiveElectronicInvoiceOperationCompleted Is Nothing) Then
                Me.SetStatesDataProcessingActiveElectronicInvoiceOperationCompleted = AddressOf Me.OnSetStatesDataProcessingActiveElectronicInvoiceOperationCompleted
            End If
            ' Queues the request and returns. The result is delivered through
            ' SetStatesDataProcessingActiveElectronicInvoiceCompleted.
            Me.InvokeAsync("SetStatesDataProcessingActiveElectronicInvoice", New Object() {paramAuth, request}, Me.SetStatesDataProcessingActiveElectronicInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the states-data-processing write.
        ''' </summary>
        Private Sub OnSetStatesDataProcessingActiveElectronicInvoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetStatesDataProcessingActiveElectronicInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged to any subscribed handlers.
                RaiseEvent SetStatesDataProcessingActiveElectronicInvoiceCompleted(Me, New SetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the earlier operations, credentials travel as two plain parameters instead of an
        ''' auth object. The XmlElement attribute marks the byte arrays as base64Binary, so they are
        ''' written and read as base64 text, and the reply also arrives as raw bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetRapportoVersamento", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRapportoVersamento(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal listaIdRdV() As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Three values in declared order: codiceCliente, passwordServizi, listaIdRdV. A
            ' Nothing array is serialized by the library's rules rather than being checked here.
            Dim results() As Object = Me.Invoke("GetRapportoVersamento", New Object() {codiceCliente, passwordServizi, listaIdRdV})
            ' The base64 text of the response is already decoded into a Byte array by the
            ' serializer. This line only casts it.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the four-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetRapportoVersamentoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdRdV() As String)
            Me.GetRapportoVersamentoAsync(codiceCliente, passwordServizi, listaIdRdV, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async overloads have no base64Binary attribute on their parameters. They still reuse
        ''' the blocking method's metadata, found by the operation name, so the encoding is the
        ''' same.
        ''' </summary>
        Public Overloads Sub GetRapportoVersamentoAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdRdV() As String, ByVal userState As Object)
            If (Me.GetRapportoVersamentoOperationCompleted Is Nothing) Then
                Me.GetRapportoVersamentoOperationCompleted = AddressOf Me.OnGetRapportoVersamentoOperationCompleted
            End If
            ' Three arguments are sent. userState stays local and comes back only in the completed
            ' event.
            Me.InvokeAsync("GetRapportoVersamento", New Object() {codiceCliente, passwordServizi, listaIdRdV}, Me.GetRapportoVersamentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetRapportoVersamento.
        ''' </summary>
        Private Sub OnGetRapportoVersamentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRapportoVersamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRapportoVersamentoCompleted(Me, New GetRapportoVersamentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes ten parameters: credentials, two string arrays and six user or tax
        ''' strings. Since matching is by position, the order in every argument array below must
        ''' stay exactly as declared here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPacchettoDistribuzione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPacchettoDistribuzione(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal listaIdFattura() As String, ByVal listaIdEsito() As String, ByVal nomeUtente As String, ByVal cognomeUtente As String, ByVal codiceFiscalePaese As String, ByVal codiceFiscale As String, ByVal partitaIvaPaese As String, ByVal partitaIva As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Ten values, indices 0 to 9. For example, partitaIva is element 9 and must remain
            ' last, or it would be sent under the partitaIvaPaese element.
            Dim results() As Object = Me.Invoke("GetPacchettoDistribuzione", New Object() {codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva})
            ' Returns the decoded base64 reply as bytes, or Nothing when the response has no
            ' value.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Eleven-argument forward: the same ten values plus Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPacchettoDistribuzioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdFattura() As String, ByVal listaIdEsito() As String, ByVal nomeUtente As String, ByVal cognomeUtente As String, ByVal codiceFiscalePaese As String, ByVal codiceFiscale As String, ByVal partitaIvaPaese As String, ByVal partitaIva As String)
            Me.GetPacchettoDistribuzioneAsync(codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the eleventh parameter and is kept apart from the ten values sent to the
        ''' server.
        ''' </summary>
        Public Overloads Sub GetPacchettoDistribuzioneAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal listaIdFattura() As String, ByVal listaIdEsito() As String, ByVal nomeUtente As String, ByVal cognomeUtente As String, ByVal codiceFiscalePaese As String, ByVal codiceFiscale As String, ByVal partitaIvaPaese As String, ByVal partitaIva As String, ByVal userState As Object)
            If (Me.GetPacchettoDistribuzioneOperationCompleted Is Nothing) Then
                Me.GetPacchettoDistribuzioneOperationCompleted = AddressOf Me.OnGetPacchettoDistribuzioneOperationCompleted
            End If
            ' The argument array repeats the ten values in the same order as the blocking call.
            ' Keep the two lists in step when editing.
            Me.InvokeAsync("GetPacchettoDistribuzione", New Object() {codiceCliente, passwordServizi, listaIdFattura, listaIdEsito, nomeUtente, cognomeUtente, codiceFiscalePaese, codiceFiscale, partitaIvaPaese, partitaIva}, Me.GetPacchettoDistribuzioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetPacchettoDistribuzione.
        ''' </summary>
        Private Sub OnGetPacchettoDistribuzioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPacchettoDistribuzioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPacchettoDistribuzioneCompleted(Me, New GetPacchettoDistribuzioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return type is a plain Object array, so the reply's element types are decided by the
        ''' serializer from the response XML, not by this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInfoCodiceIPAFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoCodiceIPAFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal codiceUnivocoUfficio As String) As Object()
            Dim results() As Object = Me.Invoke("GetInfoCodiceIPAFatturaPA", New Object() {codiceCliente, passwordServizi, codiceUnivocoUfficio})
            ' Callers must inspect and cast each element themselves. Nothing here checks element
            ' types.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetInfoCodiceIPAFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUnivocoUfficio As String)
            Me.GetInfoCodiceIPAFatturaPAAsync(codiceCliente, passwordServizi, codiceUnivocoUfficio, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup, followed by a three-value request.
        ''' </summary>
        Public Overloads Sub GetInfoCodiceIPAFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceUnivocoUfficio As String, ByVal userState As Object)
            If (Me.GetInfoCodiceIPAFatturaPAOperationCompleted Is Nothing) Then
                Me.GetInfoCodiceIPAFatturaPAOperationCompleted = AddressOf Me.OnGetInfoCodiceIPAFatturaPAOperationCompleted
            End If
            Me.InvokeAsync("GetInfoCodiceIPAFatturaPA", New Object() {codiceCliente, passwordServizi, codiceUnivocoUfficio}, Me.GetInfoCodiceIPAFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetInfoCodiceIPAFatturaPA. Its result is the same untyped Object
        ''' array as the blocking call.
        ''' </summary>
        Private Sub OnGetInfoCodiceIPAFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInfoCodiceIPAFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInfoCodiceIPAFatturaPACompleted(Me, New GetInfoCodiceIPAFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetInfoCodiceIPAFatturaPA, except that the third value is codiceFiscale.
        ''' It also returns an untyped Object array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInfoUfficiDestinatariFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoUfficiDestinatariFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal codiceFiscale As String) As Object()
            Dim results() As Object = Me.Invoke("GetInfoUfficiDestinatariFatturaPA", New Object() {codiceCliente, passwordServizi, codiceFiscale})
            ' Each element of the returned array must be cast by the caller. Nothing is returned
            ' when the response has no value.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetInfoUfficiDestinatariFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceFiscale As String)
            Me.GetInfoUfficiDestinatariFatturaPAAsync(codiceCliente, passwordServizi, codiceFiscale, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the three values and registers the completion handler on first use.
        ''' </summary>
        Public Overloads Sub GetInfoUfficiDestinatariFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal codiceFiscale As String, ByVal userState As Object)
            If (Me.GetInfoUfficiDestinatariFatturaPAOperationCompleted Is Nothing) Then
                Me.GetInfoUfficiDestinatariFatturaPAOperationCompleted = AddressOf Me.OnGetInfoUfficiDestinatariFatturaPAOperationCompleted
            End If
            Me.InvokeAsync("GetInfoUfficiDestinatariFatturaPA", New Object() {codiceCliente, passwordServizi, codiceFiscale}, Me.GetInfoUfficiDestinatariFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetInfoUfficiDestinatariFatturaPA.
        ''' </summary>
        Private Sub OnGetInfoUfficiDestinatariFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInfoUfficiDestinatariFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInfoUfficiDestinatariFatturaPACompleted(Me, New GetInfoUfficiDestinatariFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Data_Da and Data_A are nullable and marked IsNullable, so a missing date is sent as an
        ''' element flagged nil rather than being left out. The result comes back as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTransazioniSdiFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransazioniSdiFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeFileFatturaPA As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Data_Da As System.Nullable(Of Date), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Data_A As System.Nullable(Of Date)) As System.Data.DataSet
            ' Seven values in declared order. For example, a call with both dates Nothing still
            ' sends seven elements, the last two as nil.
            Dim results() As Object = Me.Invoke("GetTransazioniSdiFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeFileFatturaPA, Data_Da, Data_A})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing after the seven request values.
        ''' </summary>
        Public Overloads Sub GetTransazioniSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeFileFatturaPA As String, ByVal Data_Da As System.Nullable(Of Date), ByVal Data_A As System.Nullable(Of Date))
            Me.GetTransazioniSdiFatturaPAAsync(codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeFileFatturaPA, Data_Da, Data_A, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the eighth parameter and is not part of the request.
        ''' </summary>
        Public Overloads Sub GetTransazioniSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal identificativoSdi As String, ByVal nomeFileZip As String, ByVal nomeFileFatturaPA As String, ByVal Data_Da As System.Nullable(Of Date), ByVal Data_A As System.Nullable(Of Date), ByVal userState As Object)
            If (Me.GetTransazioniSdiFatturaPAOperationCompleted Is Nothing) Then
                Me.GetTransazioniSdiFatturaPAOperationCompleted = AddressOf Me.OnGetTransazioniSdiFatturaPAOperationCompleted
            End If
            ' Keep this seven-element list identical in order to the blocking call's list, because
            ' both are matched to the same operation metadata by position.
            Me.InvokeAsync("GetTransazioniSdiFatturaPA", New Object() {codiceCliente, passwordServizi, identificativoSdi, nomeFileZip, nomeFileFatturaPA, Data_Da, Data_A}, Me.GetTransazioniSdiFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetTransazioniSdiFatturaPA. Handlers receive the DataSet through
        ''' the typed event args.
        ''' </summary>
        Private Sub OnGetTransazioniSdiFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransazioniSdiFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransazioniSdiFatturaPACompleted(Me, New GetTransazioniSdiFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by three string keys plus credentials and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetEsitiSdiFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEsitiSdiFatturaPA(ByVal codiceCliente As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String) As System.Data.DataSet
            ' Five values in declared order: codiceCliente, passwordServizi, idTransazione,
            ' identificativoSdi, nomeFileFatturaPA.
            Dim results() As Object = Me.Invoke("GetEsitiSdiFatturaPA", New Object() {codiceCliente, passwordServizi, idTransazione, identificativoSdi, nomeFileFatturaPA})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetEsitiSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String)
            Me.GetEsitiSdiFatturaPAAsync(codiceCliente, passwordServizi, idTransazione, identificativoSdi, nomeFileFatturaPA, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the completion handler on first use, then queues the five-value request.
        ''' </summary>
        Public Overloads Sub GetEsitiSdiFatturaPAAsync(ByVal codiceCliente As String, ByVal passwordServizi() As Byte, ByVal idTransazione As String, ByVal identificativoSdi As String, ByVal nomeFileFatturaPA As String, ByVal userState As Object)
            If (Me.GetEsitiSdiFatturaPAOperationCompleted Is Nothing) Then
                Me.GetEsitiSdiFatturaPAOperationCompleted = AddressOf Me.OnGetEsitiSdiFatturaPAOperationCompleted
            End If
            ' Returns at once. Any fault appears later as Error in GetEsitiSdiFatturaPACompleted,
            ' not as an exception here.
            Me.InvokeAsync("GetEsitiSdiFatturaPA", New Object() {codiceCliente, passwordServizi, idTransazione, identificativoSdi, nomeFileFatturaPA}, Me.GetEsitiSdiFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetEsitiSdiFatturaPA. It raises the event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetEsitiSdiFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEsitiSdiFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEsitiSdiFatturaPACompleted(Me, New GetEsitiSdiFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
