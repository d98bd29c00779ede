' Client calls to a SOAP web service that handles electronic invoice outcomes, PDF rendering,
' legal storage packages, storage status and signatory records. Each operation comes in three
' forms: a blocking call, an async call without state, and an async call with a caller-chosen
' state object. The blocking form passes the operation name and an ordered argument array to the
' inherited Invoke, which sends a wrapped, literal SOAP body and returns the reply values; element
' 0 is cast to the declared return type. The async forms all end in the userState overload, which
' lazily stores a callback delegate in a per-operation field and passes it to InvokeAsync. When
' the reply arrives, the matching private handler turns the generic InvokeCompletedEventArgs into
' an operation-specific EventArgs and raises the Completed event, so callers must attach a handler
' before starting the call to see the outcome.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    Partial Public Class LanvaNix_Hub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetFileElectronicInvoiceOutcomeAsync(ByVal paramAuth As Auth, ByVal paramFileOutcome As FileOutcome, ByVal userState As Object)
            ' The callback delegate is built only on the first async call of this operation and
            ' then kept in the field, so every later call passes the same instance to InvokeAsync.
            If (Me.GetFileElectronicInvoiceOutcomeOperationCompleted Is Nothing) Then
                Me.GetFileElectronicInvoiceOutcomeOperationCompleted = AddressOf Me.OnGetFileElectronicInvoiceOutcomeOperationCompleted
            End If
            ' The first argument names a method on this class whose SOAP attributes Invoke reads.
            ' The array must list values in that method's parameter order, auth first and then the
            ' outcome request, because each value is serialized under the parameter name at the
            ' same position.
            Me.InvokeAsync("GetFileElectronicInvoiceOutcome", New Object() {paramAuth, paramFileOutcome}, Me.GetFileElectronicInvoiceOutcomeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. It is posted through the synchronization context
        ''' captured when the call started, so in a UI application the event handlers run on the
        ''' thread that began the call.
        ''' </summary>
        Private Sub OnGetFileElectronicInvoiceOutcomeOperationCompleted(ByVal arg As Object)
            ' GetFileElectronicInvoiceOutcomeCompletedEvent is the hidden backing field Visual
            ' Basic creates for the event. Nothing means no handler is attached, and then the
            ' reply, including any error, is discarded without notice.
            If (Not (Me.GetFileElectronicInvoiceOutcomeCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands its completion callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. Subscribers
                ' should check Error and Cancelled before reading the result, since Results holds
                ' no reply when the call failed or was cancelled.
                RaiseEvent GetFileElectronicInvoiceOutcomeCompleted(Me, New GetFileElectronicInvoiceOutcomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoiceToPdf", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoiceToPdf(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilterPdf) As ElectronicInvoicePdfResponse
            ' Blocks the calling thread until the reply arrives. A SOAP fault returned by the
            ' service surfaces here as a SoapException, not as a return value, so callers handle
            ' failures with Try rather than by testing the result.
            Dim results() As Object = Me.Invoke("GetElectronicInvoiceToPdf", New Object() {paramAuth, paramFilter})
            ' Element 0 of the reply array is the operation's return value. If the response
            ' element is empty, it is Nothing and so is the result; a value of another type would
            ' make the cast throw InvalidCastException.
            Return CType(results(0),ElectronicInvoicePdfResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoiceToPdfAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilterPdf)
            ' Nothing as userState means the call carries no token, so completion handlers cannot
            ' tell apart concurrent PDF requests by UserState, and CancelAsync cannot single this
            ' call out.
            Me.GetElectronicInvoiceToPdfAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoiceToPdfAsync(ByVal paramAuth As Auth, ByVal paramFilter As ElectronicInvoiceFilterPdf, ByVal userState As Object)
            ' Same lazy setup as the other operations: the field stays Nothing until the first
            ' async PDF request, which fills it once for this instance.
            If (Me.GetElectronicInvoiceToPdfOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoiceToPdfOperationCompleted = AddressOf Me.OnGetElectronicInvoiceToPdfOperationCompleted
            End If
            ' userState travels with the request and comes back in the completed event's
            ' UserState. It is also the key HttpWebClientProtocol.CancelAsync uses to cancel this
            ' one pending call.
            Me.InvokeAsync("GetElectronicInvoiceToPdf", New Object() {paramAuth, paramFilter}, Me.GetElectronicInvoiceToPdfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the PDF request. It does nothing unless
        ''' GetElectronicInvoiceToPdfCompleted has at least one handler.
        ''' </summary>
        Private Sub OnGetElectronicInvoiceToPdfOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoiceToPdfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed EventArgs wraps the same Results array the blocking call reads, so its
                ' result corresponds to element 0 cast to ElectronicInvoicePdfResponse.
                RaiseEvent GetElectronicInvoiceToPdfCompleted(Me, New GetElectronicInvoiceToPdfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoicesLegalStorageRdV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesLegalStorageRdV(ByVal paramAuth As Auth, ByVal param As LegalStorageRdV) As FileResponse
            ' A call with an auth record and an RdV request yields a one-element results array
            ' whose element 0 is the deserialized FileResponse.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesLegalStorageRdV", New Object() {paramAuth, param})
            ' The returned FileResponse is the same type the PdD request yields, so code reading
            ' either storage reply can share handling of it.
            Return CType(results(0),FileResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesLegalStorageRdVAsync(ByVal paramAuth As Auth, ByVal param As LegalStorageRdV)
            ' Forwards both arguments unchanged with Nothing as state.
            Me.GetElectronicInvoicesLegalStorageRdVAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesLegalStorageRdVAsync(ByVal paramAuth As Auth, ByVal param As LegalStorageRdV, ByVal userState As Object)
            ' Each operation has its own delegate field, so starting this operation never replaces
            ' the callback of another.
            If (Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted = AddressOf Me.OnGetElectronicInvoicesLegalStorageRdVOperationCompleted
            End If
            ' The name string must match both the method's name and the event wiring below.
            ' Renaming one without the others breaks the binding Invoke and InvokeAsync rely on.
            Me.InvokeAsync("GetElectronicInvoicesLegalStorageRdV", New Object() {paramAuth, param}, Me.GetElectronicInvoicesLegalStorageRdVOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arg parameter is typed Object because the callback is a SendOrPostCallback; the real
        ''' payload is the InvokeCompletedEventArgs cast below.
        ''' </summary>
        Private Sub OnGetElectronicInvoicesLegalStorageRdVOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoicesLegalStorageRdVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler attached to several client
                ' instances can tell which one finished.
                RaiseEvent GetElectronicInvoicesLegalStorageRdVCompleted(Me, New GetElectronicInvoicesLegalStorageRdVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoicesLegalStoragePdD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesLegalStoragePdD(ByVal paramAuth As Auth, ByVal param As LegalStoragePdD) As FileResponse
            ' Same shape as the RdV call, but with a LegalStoragePdD request; both return a
            ' FileResponse taken from element 0.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesLegalStoragePdD", New Object() {paramAuth, param})
            Return CType(results(0),FileResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesLegalStoragePdDAsync(ByVal paramAuth As Auth, ByVal param As LegalStoragePdD)
            ' Convenience overload: equivalent to passing Nothing as userState.
            Me.GetElectronicInvoicesLegalStoragePdDAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesLegalStoragePdDAsync(ByVal paramAuth As Auth, ByVal param As LegalStoragePdD, ByVal userState As Object)
            ' The check prevents building a new delegate on every call; the field keeps pointing
            ' at the handler below for the life of the instance.
            If (Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted = AddressOf Me.OnGetElectronicInvoicesLegalStoragePdDOperationCompleted
            End If
            ' The request array has two entries, auth then the PdD parameters, matching the
            ' blocking method's parameter order.
            Me.InvokeAsync("GetElectronicInvoicesLegalStoragePdD", New Object() {paramAuth, param}, Me.GetElectronicInvoicesLegalStoragePdDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetElectronicInvoicesLegalStoragePdDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetElectronicInvoicesLegalStoragePdDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A subscriber receives Error set and no usable result when the service fault or
                ' transport failure ended the call.
                RaiseEvent GetElectronicInvoicesLegalStoragePdDCompleted(Me, New GetElectronicInvoicesLegalStoragePdDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetPacchettoDiVersamentoFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetPacchettoDiVersamentoFatturaPA(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal isFattura As Boolean, ByVal intervalloRdV As String, ByVal intervalloPdA As String, ByVal numPacchettiRdV As Integer, ByVal numPacchettiPdA As Integer, ByVal sendEmail As Boolean, ByVal idCliente As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numMaxFiles As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal numGiorni As System.Nullable(Of Integer)) As Object()
            ' Eleven values are sent in parameter order. The password bytes are written as base64
            ' text, and numMaxFiles and numGiorni, when Nothing, are sent as nil elements rather
            ' than left out, because of their IsNullable attributes.
            Dim results() As Object = Me.Invoke("SetPacchettoDiVersamentoFatturaPA", New Object() {username, password, isFattura, intervalloRdV, intervalloPdA, numPacchettiRdV, numPacchettiPdA, sendEmail, idCliente, numMaxFiles, numGiorni})
            ' The operation itself returns an Object array, so element 0 of results is unwrapped
            ' into that array; its items stay untyped for the caller to inspect.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetPacchettoDiVersamentoFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal isFattura As Boolean, ByVal intervalloRdV As String, ByVal intervalloPdA As String, ByVal numPacchettiRdV As Integer, ByVal numPacchettiPdA As Integer, ByVal sendEmail As Boolean, ByVal idCliente As String, ByVal numMaxFiles As System.Nullable(Of Integer), ByVal numGiorni As System.Nullable(Of Integer))
            ' Forwards all eleven arguments unchanged, adding Nothing as the state.
            Me.SetPacchettoDiVersamentoFatturaPAAsync(username, password, isFattura, intervalloRdV, intervalloPdA, numPacchettiRdV, numPacchettiPdA, sendEmail, idCliente, numMaxFiles, numGiorni, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetPacchettoDiVersamentoFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal isFattura As Boolean, ByVal intervalloRdV As String, ByVal intervalloPdA As String, ByVal numPacchettiRdV As Integer, ByVal numPacchettiPdA As Integer, ByVal sendEmail As Boolean, ByVal idCliente As String, ByVal numMaxFiles As System.Nullable(Of Integer), ByVal numGiorni As System.Nullable(Of Integer), ByVal userState As Object)
            ' Lazily binds the completion callback for this operation the first time any async
            ' overload of it runs.
            If (Me.SetPacchettoDiVersamentoFatturaPAOperationCompleted Is Nothing) Then
                Me.SetPacchettoDiVersamentoFatturaPAOperationCompleted = AddressOf Me.OnSetPacchettoDiVersamentoFatturaPAOperationCompleted
            End If
            ' The array repeats the blocking method's eleven-parameter order; a value out of place
            ' would be serialized under the wrong element name and reach the service as the wrong
            ' setting.
            Me.InvokeAsync("SetPacchettoDiVersamentoFatturaPA", New Object() {username, password, isFattura, intervalloRdV, intervalloPdA, numPacchettiRdV, numPacchettiPdA, sendEmail, idCliente, numMaxFiles, numGiorni}, Me.SetPacchettoDiVersamentoFatturaPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetPacchettoDiVersamentoFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetPacchettoDiVersamentoFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion event carries the same Object array reply the blocking call
                ' returns, still inside the Results array.
                RaiseEvent SetPacchettoDiVersamentoFatturaPACompleted(Me, New SetPacchettoDiVersamentoFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetLegalStoragePdV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetLegalStoragePdV(ByVal paramAuth As AuthUser, ByVal param As LegalStoragePdV) As ElectronicInvoicesLegalStoragePdVResponse
            ' Unlike the invoice retrieval calls, this operation authenticates with AuthUser
            ' rather than Auth. The two types are not interchangeable in the argument list.
            Dim results() As Object = Me.Invoke("SetLegalStoragePdV", New Object() {paramAuth, param})
            ' Element 0 is cast to ElectronicInvoicesLegalStoragePdVResponse; any other reply type
            ' raises InvalidCastException here.
            Return CType(results(0),ElectronicInvoicesLegalStoragePdVResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetLegalStoragePdVAsync(ByVal paramAuth As AuthUser, ByVal param As LegalStoragePdV)
            ' Starts the PdV submission in the background without a state token.
            Me.SetLegalStoragePdVAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetLegalStoragePdVAsync(ByVal paramAuth As AuthUser, ByVal param As LegalStoragePdV, ByVal userState As Object)
            If (Me.SetLegalStoragePdVOperationCompleted Is Nothing) Then
                Me.SetLegalStoragePdVOperationCompleted = AddressOf Me.OnSetLegalStoragePdVOperationCompleted
            End If
            ' Control returns at once; the outcome arrives only through
            ' SetLegalStoragePdVCompleted.
            Me.InvokeAsync("SetLegalStoragePdV", New Object() {paramAuth, param}, Me.SetLegalStoragePdVOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetLegalStoragePdVOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the PdV reply is dropped, so callers that need the response
            ' must attach before calling the async overload.
            If (Not (Me.SetLegalStoragePdVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetLegalStoragePdVCompleted(Me, New SetLegalStoragePdVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetStatoProcessoConservazione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStatoProcessoConservazione(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal idCliente As String) As String
            ' Sends username, base64 password bytes and client id, in that order, and waits for a
            ' plain string reply.
            Dim results() As Object = Me.Invoke("SetStatoProcessoConservazione", New Object() {username, password, idCliente})
            ' A string reply that is absent comes back as Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetStatoProcessoConservazioneAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String)
            ' Passes Nothing as userState; completion handlers then see UserState as Nothing.
            Me.SetStatoProcessoConservazioneAsync(username, password, idCliente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetStatoProcessoConservazioneAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String, ByVal userState As Object)
            If (Me.SetStatoProcessoConservazioneOperationCompleted Is Nothing) Then
                Me.SetStatoProcessoConservazioneOperationCompleted = AddressOf Me.OnSetStatoProcessoConservazioneOperationCompleted
            End If
            ' Three values go out in the same order as the blocking overload, so both paths build
            ' identical SOAP requests.
            Me.InvokeAsync("SetStatoProcessoConservazione", New Object() {username, password, idCliente}, Me.SetStatoProcessoConservazioneOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetStatoProcessoConservazioneOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetStatoProcessoConservazioneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed EventArgs exposes the string reply that the blocking call would have
                ' returned.
                RaiseEvent SetStatoProcessoConservazioneCompleted(Me, New SetStatoProcessoConservazioneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetElectronicInvoicesLegalStorageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetElectronicInvoicesLegalStorageStatus(ByVal paramAuth As AuthUser, ByVal param As ElectronicInvoicesLegalStorageStatus) As ElectronicInvoicesLegalStorageStatusResponse
            ' Takes AuthUser plus a status record and returns a typed status response from element
            ' 0.
            Dim results() As Object = Me.Invoke("SetElectronicInvoicesLegalStorageStatus", New Object() {paramAuth, param})
            Return CType(results(0),ElectronicInvoicesLegalStorageStatusResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetElectronicInvoicesLegalStorageStatusAsync(ByVal paramAuth As AuthUser, ByVal param As ElectronicInvoicesLegalStorageStatus)
            ' Delegates to the state-taking overload, so every async status update follows one
            ' code path.
            Me.SetElectronicInvoicesLegalStorageStatusAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetElectronicInvoicesLegalStorageStatusAsync(ByVal paramAuth As AuthUser, ByVal param As ElectronicInvoicesLegalStorageStatus, ByVal userState As Object)
            If (Me.SetElectronicInvoicesLegalStorageStatusOperationCompleted Is Nothing) Then
                Me.SetElectronicInvoicesLegalStorageStatusOperationCompleted = AddressOf Me.OnSetElectronicInvoicesLegalStorageStatusOperationCompleted
            End If
            ' The delegate passed here is the one stored by the check above, never Nothing by this
            ' point.
            Me.InvokeAsync("SetElectronicInvoicesLegalStorageStatus", New Object() {paramAuth, param}, Me.SetElectronicInvoicesLegalStorageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetElectronicInvoicesLegalStorageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetElectronicInvoicesLegalStorageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new EventArgs carries the same Error and Cancelled flags InvokeAsync
                ' reported, unchanged.
                RaiseEvent SetElectronicInvoicesLegalStorageStatusCompleted(Me, New SetElectronicInvoicesLegalStorageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetFirmatario", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetFirmatario(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal firmatario As Firmatario) As FirmatarioResponse
            ' Username and base64 password come first, then the Firmatario record; the reply is
            ' unwrapped from element 0 as a FirmatarioResponse.
            Dim results() As Object = Me.Invoke("SetFirmatario", New Object() {username, password, firmatario})
            Return CType(results(0),FirmatarioResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetFirmatarioAsync(ByVal username As String, ByVal password() As Byte, ByVal firmatario As Firmatario)
            ' Forwards the signatory record with Nothing as state.
            Me.SetFirmatarioAsync(username, password, firmatario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetFirmatarioAsync(ByVal username As String, ByVal password() As Byte, ByVal firmatario As Firmatario, ByVal userState As Object)
            If (Me.SetFirmatarioOperationCompleted Is Nothing) Then
                Me.SetFirmatarioOperationCompleted = AddressOf Me.OnSetFirmatarioOperationCompleted
            End If
            ' Starts the signatory update without blocking; the result comes through
            ' SetFirmatarioCompleted.
            Me.InvokeAsync("SetFirmatario", New Object() {username, password, firmatario}, Me.SetFirmatarioOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetFirmatarioOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetFirmatarioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the FirmatarioResponse inside the same Results array the
                ' blocking call reads.
                RaiseEvent SetFirmatarioCompleted(Me, New SetFirmatarioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSoggettiFirmatarioFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSoggettiFirmatarioFatturaPA(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal idFirmatario As String) As System.Data.DataSet
            ' Looks up signatory subjects by id. The reply is a DataSet, which the service sends
            ' as schema plus diffgram XML and the serializer rebuilds before the cast.
            Dim results() As Object = Me.Invoke("GetSoggettiFirmatarioFatturaPA", New Object() {username, password, idFirmatario})
            ' The cast yields Nothing when the response carries no DataSet element, so callers
            ' should test before reading its tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSoggettiFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idFirmatario As String)
            ' State-free form of the lookup; handlers see UserState as Nothing.
            Me.GetSoggettiFirmatarioFatturaPAAsync(username, password, idFirmatario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSoggettiFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idFirmatario As String, ByVal userState As Object)
            If (Me.GetSoggettiFirmatarioFatturaPAOperationCompleted Is Nothing) Then
                Me.GetSoggettiFirmatarioFatturaPAOperationCompleted = AddressOf Me.OnGetSoggettiFirmatarioFatturaPAOperationCompleted
            End If
            ' Same three-value order as the blocking lookup: username, password bytes, signatory
            ' id.
            Me.InvokeAsync("GetSoggettiFirmatarioFatturaPA", New Object() {username, password, idFirmatario}, Me.GetSoggettiFirmatarioFatturaPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSoggettiFirmatarioFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSoggettiFirmatarioFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet travels in Results and is exposed by the typed EventArgs.
                RaiseEvent GetSoggettiFirmatarioFatturaPACompleted(Me, New GetSoggettiFirmatarioFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PutSoggettiFirmatarioFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PutSoggettiFirmatarioFatturaPA(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal soggetto As ParametriSoggettoFirmatario) As String
            ' Sends a ParametriSoggettoFirmatario record and returns the service's string reply
            ' from element 0.
            Dim results() As Object = Me.Invoke("PutSoggettiFirmatarioFatturaPA", New Object() {username, password, soggetto})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PutSoggettiFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal soggetto As ParametriSoggettoFirmatario)
            ' Forwards the subject record unchanged with Nothing as state.
            Me.PutSoggettiFirmatarioFatturaPAAsync(username, password, soggetto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PutSoggettiFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal soggetto As ParametriSoggettoFirmatario, ByVal userState As Object)
            If (Me.PutSoggettiFirmatarioFatturaPAOperationCompleted Is Nothing) Then
                Me.PutSoggettiFirmatarioFatturaPAOperationCompleted = AddressOf Me.OnPutSoggettiFirmatarioFatturaPAOperationCompleted
            End If
            ' The array order must match the blocking overload: username, password, then soggetto.
            Me.InvokeAsync("PutSoggettiFirmatarioFatturaPA", New Object() {username, password, soggetto}, Me.PutSoggettiFirmatarioFatturaPAOperationCompleted, userState)
        End Sub
        
        Private Sub OnPutSoggettiFirmatarioFatturaPAOperationCompleted(ByVal arg As Object)
            If (Not (Me.PutSoggettiFirmatarioFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context, like every completion event in
                ' this class.
                RaiseEvent PutSoggettiFirmatarioFatturaPACompleted(Me, New PutSoggettiFirmatarioFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteSoggettoFirmatarioFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSoggettoFirmatarioFatturaPA(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal idSoggettoFirmatario As String) As String
            ' Removes one signatory subject identified by idSoggettoFirmatario and returns the
            ' service's string reply.
            Dim results() As Object = Me.Invoke("DeleteSoggettoFirmatarioFatturaPA", New Object() {username, password, idSoggettoFirmatario})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteSoggettoFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idSoggettoFirmatario As String)
            ' Starts the delete without a state token, so concurrent deletes cannot be told apart
            ' by UserState in the completed event.
            Me.DeleteSoggettoFirmatarioFatturaPAAsync(username, password, idSoggettoFirmatario, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteSoggettoFirmatarioFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idSoggettoFirmatario As String, ByVal userState As Object)
            ' Binds this operation's completion handler the first time, following the same lazy
            ' pattern as every other operation.
            If (Me.DeleteSoggettoFirmatarioFatturaPAOperationCompleted Is Nothing) Then
                Me.DeleteSoggettoFirmatarioFatturaPAOperationCompleted = AddressOf Me.OnDeleteSoggettoFirmatarioFatturaPAOperationCompleted
            End If
            ' Sends username, password bytes and subject id in the blocking overload's order,
            ' passing the stored callback and the caller's state to InvokeAsync.
            Me.InvokeAsync("DeleteSoggettoFirmatarioFatturaPA", New Object() {username, password, idSoggettoFirmatario}, Me.DeleteSoggettoFirmatarioFatturaPAOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
