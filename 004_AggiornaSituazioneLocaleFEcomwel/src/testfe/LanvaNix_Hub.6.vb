' Calls the remote SOAP operations of an invoicing and archiving service, each in two forms: a
' blocking method that passes its arguments to the inherited Invoke and casts the first element of
' the returned array to the declared type, and a pair of Async overloads that queue the same call
' through InvokeAsync. Each asynchronous request ends in one private On...OperationCompleted
' handler per operation. The proxy stores that handler in a per-instance callback field the first
' time it is needed and reuses it afterwards. When the request finishes, the handler repackages
' the framework's InvokeCompletedEventArgs into the operation's own completed-event arguments and
' raises the matching public event. The object arrays given to Invoke and InvokeAsync must keep
' the same count and order as the method's parameters, because the base class matches them by
' position when it serializes the wrapped request body.
Option Strict Off
Option Explicit On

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
        ''' Callback given to InvokeAsync for the delete-signer operation. The base class calls it
        ''' once a response, an error or a cancellation is available, and passes an
        ''' InvokeCompletedEventArgs boxed as Object.
        ''' </summary>
        Private Sub OnDeleteSoggettoFirmatarioFatturaPAOperationCompleted(ByVal arg As Object)
            ' The event's backing delegate stays Nothing while no handler is attached, so in that
            ' case the reply is dropped without allocating any argument objects.
            If (Not (Me.DeleteSoggettoFirmatarioFatturaPACompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its callback an InvokeCompletedEventArgs;
                ' any other object would raise InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. Handlers can
                ' then tell a fault or cancellation from a successful reply and match the reply to
                ' the userState given when the call started.
                RaiseEvent DeleteSoggettoFirmatarioFatturaPACompleted(Me, New DeleteSoggettoFirmatarioFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProcessoPdVAttivo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProcessoPdVAttivo(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal tipologia As TipologiaEnum) As Long()
            ' Invoke blocks the calling thread until the reply arrives, and a SOAP fault from the
            ' server surfaces as a SoapException rather than a return value. The string must match
            ' this method's name so the base class can find its SOAP attributes.
            Dim results() As Object = Me.Invoke("GetProcessoPdVAttivo", New Object() {username, password, tipologia})
            ' Element 0 holds the deserialized return value. A Nothing result passes through CType
            ' as Nothing, so callers should allow a null array as well as an empty one.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProcessoPdVAttivoAsync(ByVal username As String, ByVal password() As Byte, ByVal tipologia As TipologiaEnum)
            ' Delegates to the full overload with a Nothing userState. The completed event then
            ' reports Nothing as UserState, and concurrent calls made this way cannot be told
            ' apart.
            Me.GetProcessoPdVAttivoAsync(username, password, tipologia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProcessoPdVAttivoAsync(ByVal username As String, ByVal password() As Byte, ByVal tipologia As TipologiaEnum, ByVal userState As Object)
            ' The callback field is filled lazily and kept for the life of the proxy instance, so
            ' repeated calls reuse one delegate instead of building a new one each time.
            If (Me.GetProcessoPdVAttivoOperationCompleted Is Nothing) Then
                Me.GetProcessoPdVAttivoOperationCompleted = AddressOf Me.OnGetProcessoPdVAttivoOperationCompleted
            End If
            ' InvokeAsync returns at once, and the reply reaches
            ' OnGetProcessoPdVAttivoOperationCompleted later. userState is returned in the event
            ' arguments and is also the key that CancelAsync accepts to abort this particular
            ' call.
            Me.InvokeAsync("GetProcessoPdVAttivo", New Object() {username, password, tipologia}, Me.GetProcessoPdVAttivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous process-status query ends, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnGetProcessoPdVAttivoOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is subscribed to GetProcessoPdVAttivoCompleted.
            If (Not (Me.GetProcessoPdVAttivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments expose the Long array taken from Results; reading it
                ' after an error or cancellation is the handler's concern, not this method's.
                RaiseEvent GetProcessoPdVAttivoCompleted(Me, New GetProcessoPdVAttivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetProcessoPdVAttivo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetProcessoPdVAttivo(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal tipologia As TipologiaEnum, ByVal idProcesso As String, ByVal idCliente As String, ByVal numeroFile As String, ByVal numeroPdV As String, ByVal messaggio As String, ByVal isFinished As Boolean) As String
            ' Nine values go out in signature order. The enum tipologia is serialized by its XML
            ' name and isFinished as an XML boolean, so reordering this array would send values
            ' under the wrong element names.
            Dim results() As Object = Me.Invoke("SetProcessoPdVAttivo", New Object() {username, password, tipologia, idProcesso, idCliente, numeroFile, numeroPdV, messaggio, isFinished})
            ' The server's reply is a single String; a missing value arrives as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetProcessoPdVAttivoAsync(ByVal username As String, ByVal password() As Byte, ByVal tipologia As TipologiaEnum, ByVal idProcesso As String, ByVal idCliente As String, ByVal numeroFile As String, ByVal numeroPdV As String, ByVal messaggio As String, ByVal isFinished As Boolean)
            ' Same call with no userState, for callers that track at most one pending request.
            Me.SetProcessoPdVAttivoAsync(username, password, tipologia, idProcesso, idCliente, numeroFile, numeroPdV, messaggio, isFinished, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetProcessoPdVAttivoAsync(ByVal username As String, ByVal password() As Byte, ByVal tipologia As TipologiaEnum, ByVal idProcesso As String, ByVal idCliente As String, ByVal numeroFile As String, ByVal numeroPdV As String, ByVal messaggio As String, ByVal isFinished As Boolean, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate, shared by every later
            ' SetProcessoPdVAttivoAsync call on this instance.
            If (Me.SetProcessoPdVAttivoOperationCompleted Is Nothing) Then
                Me.SetProcessoPdVAttivoOperationCompleted = AddressOf Me.OnSetProcessoPdVAttivoOperationCompleted
            End If
            ' The argument array here must stay identical in content and order to the one in the
            ' blocking SetProcessoPdVAttivo, otherwise the two paths would send different
            ' requests.
            Me.InvokeAsync("SetProcessoPdVAttivo", New Object() {username, password, tipologia, idProcesso, idCliente, numeroFile, numeroPdV, messaggio, isFinished}, Me.SetProcessoPdVAttivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous process-status update.
        ''' </summary>
        Private Sub OnSetProcessoPdVAttivoOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the reply of the update is ignored.
            If (Not (Me.SetProcessoPdVAttivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework results in SetProcessoPdVAttivoCompletedEventArgs so
                ' subscribers read a typed String result.
                RaiseEvent SetProcessoPdVAttivoCompleted(Me, New SetProcessoPdVAttivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetParametriServizioSdC", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParametriServizioSdC(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal idCliente As String) As ParametriServizioConservazione
            ' Sends the credentials and idCliente; password is a byte array that the XmlElement
            ' attribute marks for base64 text encoding in the request.
            Dim results() As Object = Me.Invoke("GetParametriServizioSdC", New Object() {username, password, idCliente})
            ' Returns the deserialized ParametriServizioConservazione object, or Nothing when the
            ' reply holds no value.
            Return CType(results(0),ParametriServizioConservazione)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParametriServizioSdCAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String)
            ' Convenience overload that starts the request with a Nothing userState.
            Me.GetParametriServizioSdCAsync(username, password, idCliente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParametriServizioSdCAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first asynchronous call.
            If (Me.GetParametriServizioSdCOperationCompleted Is Nothing) Then
                Me.GetParametriServizioSdCOperationCompleted = AddressOf Me.OnGetParametriServizioSdCOperationCompleted
            End If
            ' The three arguments are queued in the same order as in the blocking
            ' GetParametriServizioSdC.
            Me.InvokeAsync("GetParametriServizioSdC", New Object() {username, password, idCliente}, Me.GetParametriServizioSdCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of the asynchronous service-parameters request.
        ''' </summary>
        Private Sub OnGetParametriServizioSdCOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event arguments are built.
            If (Not (Me.GetParametriServizioSdCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the error, cancellation flag and userState along with the result
                ' object.
                RaiseEvent GetParametriServizioSdCCompleted(Me, New GetParametriServizioSdCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTipologieFatturaPA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipologieFatturaPA(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte, ByVal idCliente As String) As DataSet
            ' Returns a DataSet, which XmlSerializer reads from the schema and data carried inline
            ' in the response.
            Dim results() As Object = Me.Invoke("GetTipologieFatturaPA", New Object() {username, password, idCliente})
            ' The cast yields Nothing when the server returns no DataSet, so callers should check
            ' before reading tables.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTipologieFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String)
            ' Starts the invoice-types request without a userState.
            Me.GetTipologieFatturaPAAsync(username, password, idCliente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTipologieFatturaPAAsync(ByVal username As String, ByVal password() As Byte, ByVal idCliente As String, ByVal userState As Object)
            ' The delegate is reused across calls; clearing this field would only cause it to be
            ' rebuilt on the next call.
            If (Me.GetTipologieFatturaPAOperationCompleted Is Nothing) Then
                Me.GetTipologieFatturaPAOperationCompleted = AddressOf Me.OnGetTipologieFatturaPAOperationCompleted
            End If
            ' Queues the request; the reply is routed through
            ' OnGetTipologieFatturaPAOperationCompleted.
            Me.InvokeAsync("GetTipologieFatturaPA", New Object() {username, password, idCliente}, Me.GetTipologieFatturaPAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous invoice-types request.
        ''' </summary>
        Private Sub OnGetTipologieFatturaPAOperationCompleted(ByVal arg As Object)
            ' Only raises the event when at least one handler is attached.
            If (Not (Me.GetTipologieFatturaPACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet travels inside Results and is exposed by the typed arguments.
                RaiseEvent GetTipologieFatturaPACompleted(Me, New GetTipologieFatturaPACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCodiciUfficioAccreditati", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCodiciUfficioAccreditati(ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal password() As Byte) As CodiciUfficioResponse
            ' Takes only the two credential values; the office codes are looked up from them on
            ' the server side.
            Dim results() As Object = Me.Invoke("GetCodiciUfficioAccreditati", New Object() {username, password})
            ' Returns the CodiciUfficioResponse object built from the reply body.
            Return CType(results(0),CodiciUfficioResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCodiciUfficioAccreditatiAsync(ByVal username As String, ByVal password() As Byte)
            ' Delegates with a Nothing userState.
            Me.GetCodiciUfficioAccreditatiAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCodiciUfficioAccreditatiAsync(ByVal username As String, ByVal password() As Byte, ByVal userState As Object)
            ' One-time setup of the callback for this operation.
            If (Me.GetCodiciUfficioAccreditatiOperationCompleted Is Nothing) Then
                Me.GetCodiciUfficioAccreditatiOperationCompleted = AddressOf Me.OnGetCodiciUfficioAccreditatiOperationCompleted
            End If
            ' Arguments match the blocking version exactly: username followed by password.
            Me.InvokeAsync("GetCodiciUfficioAccreditati", New Object() {username, password}, Me.GetCodiciUfficioAccreditatiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous office-codes request.
        ''' </summary>
        Private Sub OnGetCodiciUfficioAccreditatiOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody is listening.
            If (Not (Me.GetCodiciUfficioAccreditatiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the CodiciUfficioResponse result.
                RaiseEvent GetCodiciUfficioAccreditatiCompleted(Me, New GetCodiciUfficioAccreditatiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFolderS3StorageReplica", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderS3StorageReplica(ByVal paramAuth As AuthUser, ByVal paramFilter As AwsS3StorageReplicaFilter) As FolderS3StorageReplicaResponse
            ' From here on, credentials are sent as a single AuthUser object instead of separate
            ' username and password values. The filter object is serialized as its own element
            ' next to it.
            Dim results() As Object = Me.Invoke("GetFolderS3StorageReplica", New Object() {paramAuth, paramFilter})
            ' Casts the first result to FolderS3StorageReplicaResponse.
            Return CType(results(0),FolderS3StorageReplicaResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFolderS3StorageReplicaAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As AwsS3StorageReplicaFilter)
            ' Starts the folder query with no userState.
            Me.GetFolderS3StorageReplicaAsync(paramAuth, paramFilter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFolderS3StorageReplicaAsync(ByVal paramAuth As AuthUser, ByVal paramFilter As AwsS3StorageReplicaFilter, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance.
            If (Me.GetFolderS3StorageReplicaOperationCompleted Is Nothing) Then
                Me.GetFolderS3StorageReplicaOperationCompleted = AddressOf Me.OnGetFolderS3StorageReplicaOperationCompleted
            End If
            ' Both objects are queued in the same order as in the synchronous call.
            Me.InvokeAsync("GetFolderS3StorageReplica", New Object() {paramAuth, paramFilter}, Me.GetFolderS3StorageReplicaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of the asynchronous folder query.
        ''' </summary>
        Private Sub OnGetFolderS3StorageReplicaOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed.
            If (Not (Me.GetFolderS3StorageReplicaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and userState in one typed object.
                RaiseEvent GetFolderS3StorageReplicaCompleted(Me, New GetFolderS3StorageReplicaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetRecipientCodeChecklists", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecipientCodeChecklists(ByVal paramAuth As AuthUser) As RecipientCodeChecklistsResponse
            ' The authentication object is the only argument this operation sends.
            Dim results() As Object = Me.Invoke("GetRecipientCodeChecklists", New Object() {paramAuth})
            ' Returns the RecipientCodeChecklistsResponse from element 0.
            Return CType(results(0),RecipientCodeChecklistsResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRecipientCodeChecklistsAsync(ByVal paramAuth As AuthUser)
            ' Convenience overload passing Nothing as userState.
            Me.GetRecipientCodeChecklistsAsync(paramAuth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRecipientCodeChecklistsAsync(ByVal paramAuth As AuthUser, ByVal userState As Object)
            ' Lazily creates and caches the callback delegate.
            If (Me.GetRecipientCodeChecklistsOperationCompleted Is Nothing) Then
                Me.GetRecipientCodeChecklistsOperationCompleted = AddressOf Me.OnGetRecipientCodeChecklistsOperationCompleted
            End If
            ' The argument array holds just paramAuth, mirroring the blocking method.
            Me.InvokeAsync("GetRecipientCodeChecklists", New Object() {paramAuth}, Me.GetRecipientCodeChecklistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous checklist request.
        ''' </summary>
        Private Sub OnGetRecipientCodeChecklistsOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is discarded here.
            If (Not (Me.GetRecipientCodeChecklistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the typed checklist result or the error that ended the call.
                RaiseEvent GetRecipientCodeChecklistsCompleted(Me, New GetRecipientCodeChecklistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetElectronicInvoicesWithoutCoworker", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetElectronicInvoicesWithoutCoworker(ByVal paramAuth As AuthUser, ByVal customerID As Integer) As ElectronicInvoiceResponse
            ' customerID is an Integer and is boxed into the Object array, then serialized as an
            ' XML int element.
            Dim results() As Object = Me.Invoke("GetElectronicInvoicesWithoutCoworker", New Object() {paramAuth, customerID})
            ' Returns the ElectronicInvoiceResponse deserialized from the reply.
            Return CType(results(0),ElectronicInvoiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesWithoutCoworkerAsync(ByVal paramAuth As AuthUser, ByVal customerID As Integer)
            ' Starts the invoice query without a userState.
            Me.GetElectronicInvoicesWithoutCoworkerAsync(paramAuth, customerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetElectronicInvoicesWithoutCoworkerAsync(ByVal paramAuth As AuthUser, ByVal customerID As Integer, ByVal userState As Object)
            ' Creates the callback only once and reuses it for later calls.
            If (Me.GetElectronicInvoicesWithoutCoworkerOperationCompleted Is Nothing) Then
                Me.GetElectronicInvoicesWithoutCoworkerOperationCompleted = AddressOf Me.OnGetElectronicInvoicesWithoutCoworkerOperationCompleted
            End If
            ' Keeps the order paramAuth then customerID, as the blocking version does.
            Me.InvokeAsync("GetElectronicInvoicesWithoutCoworker", New Object() {paramAuth, customerID}, Me.GetElectronicInvoicesWithoutCoworkerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous invoice query.
        ''' </summary>
        Private Sub OnGetElectronicInvoicesWithoutCoworkerOperationCompleted(ByVal arg As Object)
            ' The event is raised only if a handler is present.
            If (Not (Me.GetElectronicInvoicesWithoutCoworkerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments give access to the ElectronicInvoiceResponse.
                RaiseEvent GetElectronicInvoicesWithoutCoworkerCompleted(Me, New GetElectronicInvoicesWithoutCoworkerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCoworkerIdForInvoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetCoworkerIdForInvoice(ByVal paramAuth As AuthUser, ByVal param As SetCoworkerIdForInvoiceParam) As StandardResponse
            ' Sends the authentication object and the SetCoworkerIdForInvoiceParam describing the
            ' invoice update.
            Dim results() As Object = Me.Invoke("SetCoworkerIdForInvoice", New Object() {paramAuth, param})
            ' The reply is a StandardResponse, a type this proxy shares with
            ' SetConfigurationAccountingNotes.
            Return CType(results(0),StandardResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetCoworkerIdForInvoiceAsync(ByVal paramAuth As AuthUser, ByVal param As SetCoworkerIdForInvoiceParam)
            ' Delegates with a Nothing userState.
            Me.SetCoworkerIdForInvoiceAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetCoworkerIdForInvoiceAsync(ByVal paramAuth As AuthUser, ByVal param As SetCoworkerIdForInvoiceParam, ByVal userState As Object)
            ' One-time creation of the completion delegate for this operation.
            If (Me.SetCoworkerIdForInvoiceOperationCompleted Is Nothing) Then
                Me.SetCoworkerIdForInvoiceOperationCompleted = AddressOf Me.OnSetCoworkerIdForInvoiceOperationCompleted
            End If
            ' Queues the update; the result is reported through SetCoworkerIdForInvoiceCompleted.
            Me.InvokeAsync("SetCoworkerIdForInvoice", New Object() {paramAuth, param}, Me.SetCoworkerIdForInvoiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous invoice update.
        ''' </summary>
        Private Sub OnSetCoworkerIdForInvoiceOperationCompleted(ByVal arg As Object)
            ' Nothing happens when no handler is attached.
            If (Not (Me.SetCoworkerIdForInvoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the StandardResponse result and status in the typed event arguments.
                RaiseEvent SetCoworkerIdForInvoiceCompleted(Me, New SetCoworkerIdForInvoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAuthorizationAccountingNotes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthorizationAccountingNotes(ByVal paramAuth As Auth) As GenericStandardResponseOfBoolean
            ' This operation and the two below take an Auth object, a different type from the
            ' AuthUser used by the operations above, so the two are not interchangeable.
            Dim results() As Object = Me.Invoke("GetAuthorizationAccountingNotes", New Object() {paramAuth})
            ' Returns the GenericStandardResponseOfBoolean wrapper rather than a bare Boolean, so
            ' callers read the flag from that object.
            Return CType(results(0),GenericStandardResponseOfBoolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAuthorizationAccountingNotesAsync(ByVal paramAuth As Auth)
            ' Starts the authorization check with no userState.
            Me.GetAuthorizationAccountingNotesAsync(paramAuth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAuthorizationAccountingNotesAsync(ByVal paramAuth As Auth, ByVal userState As Object)
            ' The callback delegate is built once and then reused.
            If (Me.GetAuthorizationAccountingNotesOperationCompleted Is Nothing) Then
                Me.GetAuthorizationAccountingNotesOperationCompleted = AddressOf Me.OnGetAuthorizationAccountingNotesOperationCompleted
            End If
            ' Sends only paramAuth, the same as the blocking version.
            Me.InvokeAsync("GetAuthorizationAccountingNotes", New Object() {paramAuth}, Me.GetAuthorizationAccountingNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous authorization check.
        ''' </summary>
        Private Sub OnGetAuthorizationAccountingNotesOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the result is not wrapped or raised.
            If (Not (Me.GetAuthorizationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments expose the Boolean wrapper response.
                RaiseEvent GetAuthorizationAccountingNotesCompleted(Me, New GetAuthorizationAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConfigurationAccountingNotes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigurationAccountingNotes(ByVal paramAuth As Auth, ByVal invoiceType As TipoFattura) As ConfigurationAccountingNotesResponse
            ' invoiceType is a TipoFattura enum, sent by its XML enum name next to the Auth
            ' object.
            Dim results() As Object = Me.Invoke("GetConfigurationAccountingNotes", New Object() {paramAuth, invoiceType})
            ' Returns the ConfigurationAccountingNotesResponse from element 0.
            Return CType(results(0),ConfigurationAccountingNotesResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetConfigurationAccountingNotesAsync(ByVal paramAuth As Auth, ByVal invoiceType As TipoFattura)
            ' Convenience overload with a Nothing userState.
            Me.GetConfigurationAccountingNotesAsync(paramAuth, invoiceType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetConfigurationAccountingNotesAsync(ByVal paramAuth As Auth, ByVal invoiceType As TipoFattura, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation.
            If (Me.GetConfigurationAccountingNotesOperationCompleted Is Nothing) Then
                Me.GetConfigurationAccountingNotesOperationCompleted = AddressOf Me.OnGetConfigurationAccountingNotesOperationCompleted
            End If
            ' Queues paramAuth and invoiceType in signature order.
            Me.InvokeAsync("GetConfigurationAccountingNotes", New Object() {paramAuth, invoiceType}, Me.GetConfigurationAccountingNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous configuration read.
        ''' </summary>
        Private Sub OnGetConfigurationAccountingNotesOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetConfigurationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the configuration response along with the error and cancellation
                ' state.
                RaiseEvent GetConfigurationAccountingNotesCompleted(Me, New GetConfigurationAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetConfigurationAccountingNotes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetConfigurationAccountingNotes(ByVal paramAuth As Auth, ByVal param As ConfigurationAccountingNotesRequest) As StandardResponse
            ' Writes the configuration carried by the ConfigurationAccountingNotesRequest and
            ' returns the server's StandardResponse.
            Dim results() As Object = Me.Invoke("SetConfigurationAccountingNotes", New Object() {paramAuth, param})
            ' The cast gives Nothing if the reply carried no response element.
            Return CType(results(0),StandardResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetConfigurationAccountingNotesAsync(ByVal paramAuth As Auth, ByVal param As ConfigurationAccountingNotesRequest)
            ' Starts the configuration write with a Nothing userState.
            Me.SetConfigurationAccountingNotesAsync(paramAuth, param, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetConfigurationAccountingNotesAsync(ByVal paramAuth As Auth, ByVal param As ConfigurationAccountingNotesRequest, ByVal userState As Object)
            ' One delegate per proxy instance handles every asynchronous call of this operation.
            If (Me.SetConfigurationAccountingNotesOperationCompleted Is Nothing) Then
                Me.SetConfigurationAccountingNotesOperationCompleted = AddressOf Me.OnSetConfigurationAccountingNotesOperationCompleted
            End If
            ' Queues the write; userState is handed back unchanged in the completed event.
            Me.InvokeAsync("SetConfigurationAccountingNotes", New Object() {paramAuth, param}, Me.SetConfigurationAccountingNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous configuration write.
        ''' </summary>
        Private Sub OnSetConfigurationAccountingNotesOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is subscribed.
            If (Not (Me.SetConfigurationAccountingNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the StandardResponse result and the call's outcome to subscribers.
                RaiseEvent SetConfigurationAccountingNotesCompleted(Me, New SetConfigurationAccountingNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
