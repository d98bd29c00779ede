' Declares the callback delegates and completion-argument classes through which asynchronous
' web-service calls in the testfppa namespace report their outcome. Each delegate receives the
' sender and an event-args object. Operations with no return value use the plain
' System.ComponentModel.AsyncCompletedEventArgs, and those with a return value use a subclass.
' Each subclass shown here keeps the raw results array given to its constructor, along with the
' error, the cancellation flag and the caller's state, and exposes the first array element, cast
' to the operation's return type, through Result. Reading Result first rethrows any stored error
' or reports cancellation, so handlers should check Error and Cancelled before touching it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfppa
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ContattoCompletedEventHandler(ByVal sender As Object, ByVal e As ContattoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAutorizzazioniCompletedEventHandler(ByVal sender As Object, ByVal e As GetAutorizzazioniCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFattureCompletedEventHandler(ByVal sender As Object, ByVal e As GetFattureCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFattureParamCompletedEventHandler(ByVal sender As Object, ByVal e As GetFattureParamCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFattureFilterCompletedEventHandler(ByVal sender As Object, ByVal e As GetFattureFilterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFatturaCompletedEventHandler(ByVal sender As Object, ByVal e As GetFatturaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFatturaDisinbustataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFatturaDisinbustataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetEsitoCompletedEventHandler(ByVal sender As Object, ByVal e As GetEsitoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetProtocolloCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetProtocolloSezionaleCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetDatiProtocolloCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetDatiProtocolloLottoInteroCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetDatiRegistrazioneCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub CreaEsitoCommittenteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub CreaEsitoCommittenteSingolaFatturaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ResetDataCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetStatePassiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetStatePassiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetStatesPassiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesPassiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetUploadImportCompletedEventHandler(ByVal sender As Object, ByVal e As SetUploadImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetStateImportCompletedEventHandler(ByVal sender As Object, ByVal e As GetStateImportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetUploadLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUploadLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetElectronicInvoiceToPdfCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceToPdfCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetElectronicInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetStatesDataProcessingPassiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetStatesDataProcessingPassiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetStatesDataProcessingPassiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetRapportoVersamentoUACompletedEventHandler(ByVal sender As Object, ByVal e As GetRapportoVersamentoUACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetPacchettoDistribuzioneUACompletedEventHandler(ByVal sender As Object, ByVal e As GetPacchettoDistribuzioneUACompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAuthorizationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizationAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetConfigurationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigurationAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetConfigurationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetPassiveInvoiceAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetListAttachmentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetListAttachmentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetFileAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub DeleteFileAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub UpdateAttachmentDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetInvoiceByIdSdiCompletedEventHandler(ByVal sender As Object, ByVal e As GetInvoiceByIdSdiCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInvoiceByIdSdiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the completed call, with position 0 holding the operation's result.
        ''' It is set once in the constructor and never reassigned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build these arguments. The caller passes
        ''' the results array together with the failure, the cancellation flag and the userState
        ''' supplied when the call started, which lets a handler match this completion to its
        ''' request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores exception, cancelled and userState. These back the Error,
            ' Cancelled and UserState properties and drive RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as given and its length is not checked here, so an empty
            ' array only fails later, when Result indexes element 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DatiFattura
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so a failed call never hands
                ' out a DatiFattura.
                Me.RaiseExceptionIfNecessary
                ' CType returns Nothing when the first element is Nothing, and throws
                ' InvalidCastException if the element holds some other type.
                Return CType(Me.results(0),DatiFattura)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetElectronicInvoicesLegalStorageRdVCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesLegalStorageRdVCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesLegalStorageRdVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds what the service returned for the RdV request. Only element 0 is ever read, as a
        ''' FileResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Has the same shape as the other completion-argument constructors: the results come
        ''' first, then the three values the AsyncCompletedEventArgs base needs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Runs before the results are stored, so Error and Cancelled are already fixed by the
            ' time Result can be queried.
            MyBase.New(exception, cancelled, userState)
            ' Any further elements in the array are kept but never exposed.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                ' Error is checked before cancellation, so a call that both failed and was
                ' cancelled surfaces as a TargetInvocationException whose InnerException is the
                ' original failure.
                Me.RaiseExceptionIfNecessary
                ' The property caches nothing, so each read of Result repeats the check and the
                ' cast and returns the same FileResponse object.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetElectronicInvoicesLegalStoragePdDCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesLegalStoragePdDCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesLegalStoragePdDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the RdV arguments, and Result is also typed FileResponse. The two classes
        ''' differ only in the delegate that carries them.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Any code in this assembly may construct it. Handlers outside the assembly only receive
        ''' it through GetElectronicInvoicesLegalStoragePdDCompletedEventHandler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The exception passed here becomes Error, which is what RaiseExceptionIfNecessary
            ' later wraps and throws.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given, without a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                ' If Cancelled is True and Error is Nothing, this throws InvalidOperationException
                ' rather than returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 on a successful call reaches the handler as a Nothing
                ' FileResponse, so handlers should test for it.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SetRequestLegalStoragePddCompletedEventHandler(ByVal sender As Object, ByVal e As SetRequestLegalStoragePddCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetRequestLegalStoragePddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the PdD storage request. Element 0 is read as a StandardResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The userState passed here is returned unchanged by UserState, including when the call
        ''' failed or was cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' On failure, exception carries the error and results may hold nothing useful, which
            ' is why Result guards before indexing.
            MyBase.New(exception, cancelled, userState)
            ' Stored last. The base constructor has already recorded the outcome by this point.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                ' A StandardResponse is returned only for a call that neither failed nor was
                ' cancelled. Otherwise this line throws and the cast is never reached.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is unboxed by CType into StandardResponse. Any other type raises
                ' InvalidCastException inside the handler.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetRequestLegalStoragePddHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetRequestLegalStoragePddHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRequestLegalStoragePddHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the history query's return values. Element 0 is a
        ''' GetRequestLegalStoragePddHistoryResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Parameter order matches every other completion class in this namespace: results,
        ''' exception, cancelled, userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Keeps the cancellation flag so that reading Result after a cancelled history query
            ' throws instead of casting leftover data.
            MyBase.New(exception, cancelled, userState)
            ' Ownership of the array passes to this object, and nothing here modifies it
            ' afterwards.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetRequestLegalStoragePddHistoryResponse
            Get
                ' Example: if the service raised a fault, Error holds it, and reading Result
                ' throws a TargetInvocationException whose InnerException is that fault.
                Me.RaiseExceptionIfNecessary
                ' The cast yields the whole history response object, and any list inside it is
                ' reached through that object.
                Return CType(Me.results(0),GetRequestLegalStoragePddHistoryResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub GetAuthorizationLegalStorageCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizationLegalStorageCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthorizationLegalStorageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the legal-storage authorization call. Only the first element is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The last completion-argument class here. It follows the same contract as the others, so
        ''' any change to the order of the constructor's parameters must be made in all of them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled as True makes Cancelled report True and turns every read of Result
            ' into an exception.
            MyBase.New(exception, cancelled, userState)
            ' The results become visible to handlers only through Result, because the field is
            ' Private.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAuthorizationLegalStorageResponse
            Get
                ' Guards the cast, so a handler that skips checking Error still gets the failure
                ' as an exception instead of a wrong value.
                Me.RaiseExceptionIfNecessary
                ' The value is returned as a GetAuthorizationLegalStorageResponse. If element 0 is
                ' Nothing on success, the result is Nothing.
                Return CType(Me.results(0),GetAuthorizationLegalStorageResponse)
            End Get
        End Property
    End Class
End Namespace
