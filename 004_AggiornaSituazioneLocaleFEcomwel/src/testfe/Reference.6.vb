' Provides the completion types for the event-based asynchronous pattern of a SOAP client. For
' each service operation there is a delegate for its Completed event and an
' AsyncCompletedEventArgs subclass carrying the outcome. Only code inside this assembly can create
' these args objects. They receive the array of decoded return values, the exception if the call
' failed, the cancelled flag and the caller's user state. Reading Result first calls
' RaiseExceptionIfNecessary, which throws when the call failed or was cancelled, and only then
' casts element 0 to the operation's return type. Handlers should therefore check Error and
' Cancelled, or catch, before touching Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfe
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetTemplateEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SetTemplateEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetTemplateEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array of decoded return values given to the constructor. Only element 0, the
        ''' operation's return value, is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args. The exception, cancelled and
        ''' userState arguments go to AsyncCompletedEventArgs, which exposes them as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                ' Runs before the array is touched. If Error is set it throws
                ' TargetInvocationException wrapping that error; if the call was cancelled it
                ' throws InvalidOperationException. A failed call therefore never reaches the cast
                ' below, where results may not hold a value.
                Me.RaiseExceptionIfNecessary
                ' Returns the bare StandardResponse. A failure the service reports in the body
                ' arrives here as a normal value, so callers still test ResultCode for Failure.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetTemplateViewerCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateViewerCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTemplateViewerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot convention as every args class here: index 0 holds the return value,
        ''' and nothing else in the array is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference only. Element 0 is read each time Result is fetched, so
            ' every access repeats the error check first.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TemplateViewerResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to TemplateViewerResponse. CType on a reference type passes Nothing
                ' through, so a missing return value yields Nothing, while an object of another
                ' type throws InvalidCastException.
                Return CType(Me.results(0),TemplateViewerResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetCustomerTemplateViewerCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerTemplateViewerCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerTemplateViewerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Mirrors the GetTemplateViewer args exactly. Only the event and class names differ, so a
        ''' handler written for one works for the other once its signature is adjusted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TemplateViewerResponse
            Get
                ' Throwing here rather than returning Nothing keeps a failed or cancelled call
                ' from looking like a successful response that simply had no viewer.
                Me.RaiseExceptionIfNecessary
                ' Shares TemplateViewerResponse with GetTemplateViewer, so code that reads the
                ' TemplateViewer property can serve both events.
                Return CType(Me.results(0),TemplateViewerResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetTemplateViewerCompletedEventHandler(ByVal sender As Object, ByVal e As SetTemplateViewerCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetTemplateViewerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The arguments arrive in the order results, exception, cancelled, userState. The last
        ''' three are passed unchanged to the base constructor, which stores them for the public
        ''' Error, Cancelled and UserState properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Only ResultCode and ResultMessage are available on this result. An exception
                ' comes only from transport failure or cancellation, never from ResultCode being
                ' Failure.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetAuthorizationVatGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizationVatGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthorizationVatGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Every Completed event for this operation builds one of these. When several calls are
        ''' pending at once, the UserState kept by the base class is how a handler tells them apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AuthorizationResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The Authorization property on the result is a nullable Boolean, so a handler
                ' must cover True, False and Nothing. Test HasValue before reading Value, which
                ' throws when there is no value.
                Return CType(Me.results(0),AuthorizationResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceCountersCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceCountersCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceCountersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' If the call failed, results may carry no usable value. That is harmless as long as the
        ''' only access goes through Result and its error check.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceCountersResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The ElectronicInvoiceCounters array on the result can be Nothing when the
                ' response had no counters element, so check it before iterating.
                Return CType(Me.results(0),ElectronicInvoiceCountersResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceCounterAnomaliesCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceCounterAnomaliesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceCounterAnomaliesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Like the other args classes, this keeps no copy of Error or Cancelled itself; those live
        ''' in AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceCounterAnomaliesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The payload property is ElectronicInvoiceCounterAnomalies. It follows the same
                ' rule: Nothing when absent, a zero-length array when present but empty.
                Return CType(Me.results(0),ElectronicInvoiceCounterAnomaliesResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceStateCountersCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceStateCountersCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceStateCountersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built once per completed call. The object is not reused, so reading Result repeatedly
        ''' returns the same element 0 every time.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceStateCountersResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The payload on this response is named Results rather than after its data type,
                ' which matters when handling several counter events in one place.
                Return CType(Me.results(0),ElectronicInvoiceStateCountersResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetStateActiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetStateActiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStateActiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is stored by reference. The args object does not validate its length,
        ''' so anything built outside this pattern must put the return value at index 0.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A plain StandardResponse acknowledges the state change. Success is known only
                ' from ResultCode, because a normal return just means the call completed.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetStatesDataProcessingActiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same storage pattern. The difference in this class lies only in the result type, which
        ''' is a bare array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceStateDataProcessing()
            Get
                ' Any failure of the call surfaces here as a thrown exception. Because this result
                ' has no status wrapper, an exception is the only failure signal besides the array
                ' contents.
                Me.RaiseExceptionIfNecessary
                ' Casts straight to an ElectronicInvoiceStateDataProcessing array, with no
                ' StandardResponse around it, so there is no ResultCode to inspect. An array cast
                ' converts no elements, so the stored object must already be exactly that array
                ' type.
                Return CType(Me.results(0),ElectronicInvoiceStateDataProcessing())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetStatesDataProcessingActiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStatesDataProcessingActiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Constructor shared in shape with all other args classes. Its result slot holds a
        ''' StandardResponse for this operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns only a status. Compare with the matching Get operation above, which
                ' returns an array without any status field.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetRapportoVersamentoCompletedEventHandler(ByVal sender As Object, ByVal e As GetRapportoVersamentoCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRapportoVersamentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The return value for this operation is raw bytes, held as the first element of the
        ''' object array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the byte array itself, not a copy, so changing its contents affects
                ' every later read of Result. Nothing means no bytes were returned; a zero-length
                ' array means an empty payload.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetPacchettoDistribuzioneCompletedEventHandler(ByVal sender As Object, ByVal e As GetPacchettoDistribuzioneCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPacchettoDistribuzioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores results as given. Since the payload is a byte array inside it, large downloads
        ''' stay in memory for as long as this args object is referenced.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same byte-array return as GetRapportoVersamento. The cast fails with
                ' InvalidCastException if element 0 holds anything other than a Byte array or
                ' Nothing.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetInfoCodiceIPAFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetInfoCodiceIPAFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInfoCodiceIPAFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Return slot holds an Object array whose element types are decided by the response, not
        ''' by this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns an untyped Object array, so each element must be cast by the caller.
                ' Indexing past its end throws IndexOutOfRangeException, so read Length first.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetInfoUfficiDestinatariFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetInfoUfficiDestinatariFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInfoUfficiDestinatariFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Untyped return again. Callers need to know the service's element order, because nothing
        ''' here names the entries.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to Object array only. The elements are passed through as they are and are
                ' not converted.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetTransazioniSdiFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetTransazioniSdiFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransazioniSdiFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The result slot here holds a System.Data.DataSet built from the response.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet reference. Its tables and columns are whatever the response
                ' described, so look tables up by name and check they exist before reading rows.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetEsitiSdiFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetEsitiSdiFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEsitiSdiFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same DataSet-returning layout as the transactions query above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Result may be Nothing when no DataSet came back. A DataSet whose Tables.Count is
                ' 0 is a separate, empty case.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetLogFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetLogFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLogFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Constructor identical in form to the others. The base class decides what Error and
        ''' Cancelled report.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The DataSet is returned, not cloned, so rows a handler edits or deletes are
                ' changed in the only copy this args object holds.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileFatturaPAbyIdSdiCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileFatturaPAbyIdSdiCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileFatturaPAbyIdSdiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The result is again an untyped Object array for this file lookup.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The elements of this array are not typed. A handler must cast each one knowing
                ' what the service put at each position.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetFileFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the return array. Reading Result after a failed call throws before this array is
        ''' indexed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Object array unchanged. An empty array and Nothing are different
                ' outcomes and need separate checks.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileEsitoFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetFileEsitoFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileEsitoFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Mirrors the other file-retrieval args. The payload again arrives as an untyped array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast is only to Object array. Any conversion of the contents, such as to
                ' Byte arrays or strings, is left to the caller.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetStatoProcessoConservazioneCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatoProcessoConservazioneCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatoProcessoConservazioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Holds the DataSet result for the status query on the storage process.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet as received. Check for Nothing and for the expected table
                ' before reading status rows.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an ElectronicInvoiceResponse, the type that pairs an invoice array
        ''' with consumption data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' On the returned object, ElectronicInvoices and CustomerDataConsumption are
                ' filled independently, so either may be Nothing while the other is set.
                Return CType(Me.results(0),ElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceOutcomesCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceOutcomesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceOutcomesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the others. The operation's value sits at index 0 of results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceOutcomeResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns an ElectronicInvoiceOutcomeResponse. Check ResultCode before reading its
                ' ElectronicInvoiceOutcomes array.
                Return CType(Me.results(0),ElectronicInvoiceOutcomeResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceEmailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceEmailsCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceEmailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the decoded return values. Error, Cancelled and UserState are stored by the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceEmailResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The ElectronicInvoiceEmails array inside the result may be Nothing or empty.
                ' These are distinct states for the caller.
                Return CType(Me.results(0),ElectronicInvoiceEmailResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceLogsCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceLogsCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceLogsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an ElectronicInvoiceLogResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceLogResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the log response after the error check. Its ElectronicInvoiceLogs array
                ' stays Nothing if the response had no logs element.
                Return CType(Me.results(0),ElectronicInvoiceLogResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoicesLegalStorageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesLegalStorageStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesLegalStorageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the return values for the legal-storage status query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceLegalStorageStatusResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Note the return type: ElectronicInvoiceLegalStorageStatusResponse (singular)
                ' carries per-invoice status records. The Set operation below returns the
                ' plural-named type, which only holds a count.
                Return CType(Me.results(0),ElectronicInvoiceLegalStorageStatusResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The result is a FileResponse holding raw bytes and a file name.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The File bytes on the result may be Nothing even when ResultCode is Success, so
                ' test before writing them to disk.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileElectronicInvoiceOutcomeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileElectronicInvoiceOutcomeCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileElectronicInvoiceOutcomeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same FileResponse return type as GetFileElectronicInvoice. Only the requested document
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the response object itself. Its Filename is set separately from File and
                ' may be Nothing.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoiceToPdfCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoiceToPdfCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoiceToPdfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an ElectronicInvoicePdfResponse, whose payload is a Files array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoicePdfResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The Files array on this result is a list of ElectronicInvoiceResponseFile, not a
                ' single file. Loop over it, or check Length before indexing.
                Return CType(Me.results(0),ElectronicInvoicePdfResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoicesLegalStorageRdVCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesLegalStorageRdVCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesLegalStorageRdVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Another FileResponse-returning operation. Storage is the same single-element convention.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns a FileResponse. Callers must check both ResultCode and whether File
                ' holds bytes.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoicesLegalStoragePdDCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesLegalStoragePdDCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesLegalStoragePdDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same layout as the RdV args above, for a different storage document.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' FileResponse again. An empty but successful download shows up as File being
                ' Nothing or zero-length.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetPacchettoDiVersamentoFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As SetPacchettoDiVersamentoFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetPacchettoDiVersamentoFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an untyped Object array for the package-submission operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Object array as sent. The meaning of each position is not described
                ' by this class.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetLegalStoragePdVCompletedEventHandler(ByVal sender As Object, ByVal e As SetLegalStoragePdVCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetLegalStoragePdVCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the return values for the PdV storage call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoicesLegalStoragePdVResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned ElectronicInvoicesLegalStoragePdVResponse exposes IdsPdV, an array
                ' of strings that may be Nothing when the response had none.
                Return CType(Me.results(0),ElectronicInvoicesLegalStoragePdVResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetStatoProcessoConservazioneCompletedEventHandler(ByVal sender As Object, ByVal e As SetStatoProcessoConservazioneCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStatoProcessoConservazioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a plain String for this operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to String uses Visual Basic's runtime conversion rather than a strict
                ' cast. A non-string value such as the Integer 5 would come back as the text 5
                ' instead of throwing, while Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetElectronicInvoicesLegalStorageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SetElectronicInvoicesLegalStorageStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetElectronicInvoicesLegalStorageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores results for the status-update call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoicesLegalStorageStatusResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned type, with plural Invoices, carries only the
                ' ElectronicInvoicesUpdated count. That count defaults to 0 when absent, so 0 can
                ' mean either no updates or no value.
                Return CType(Me.results(0),ElectronicInvoicesLegalStorageStatusResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetFirmatarioCompletedEventHandler(ByVal sender As Object, ByVal e As SetFirmatarioCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetFirmatarioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a FirmatarioResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FirmatarioResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Read IdFirmatario from the result only after checking ResultCode, since it is
                ' Nothing when the response omits it.
                Return CType(Me.results(0),FirmatarioResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetSoggettiFirmatarioFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetSoggettiFirmatarioFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSoggettiFirmatarioFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Holds the DataSet describing signers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet reference without validation. Tables may be missing or
                ' empty.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub PutSoggettiFirmatarioFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As PutSoggettiFirmatarioFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PutSoggettiFirmatarioFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The operation's reply is a single string in slot 0.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String conversion goes through Visual Basic's CType rules, so Nothing comes back
                ' as Nothing, not as an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub DeleteSoggettoFirmatarioFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As DeleteSoggettoFirmatarioFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteSoggettoFirmatarioFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same string-returning layout as the Put operation above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned text is not interpreted here. Any success or failure wording inside
                ' it must be parsed by the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetProcessoPdVAttivoCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcessoPdVAttivoCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetProcessoPdVAttivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an array of Long values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The array cast converts no elements: the stored object must already be a Long
                ' array, or InvalidCastException is thrown. Nothing passes through as Nothing.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetProcessoPdVAttivoCompletedEventHandler(ByVal sender As Object, ByVal e As SetProcessoPdVAttivoCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetProcessoPdVAttivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the set operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the reply text after the error check. An exception here means the call
                ' itself failed, not that the text reports a failure.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetParametriServizioSdCCompletedEventHandler(ByVal sender As Object, ByVal e As GetParametriServizioSdCCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetParametriServizioSdCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a ParametriServizioConservazione object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ParametriServizioConservazione
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to ParametriServizioConservazione. Nothing is passed through when the
                ' service returned no object.
                Return CType(Me.results(0),ParametriServizioConservazione)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetTipologieFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetTipologieFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTipologieFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Holds the DataSet of types for this query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The DataSet type is written without its namespace here. The cast still yields a
                ' System.Data.DataSet reference when that name resolves to it.
                Return CType(Me.results(0),DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetCodiciUfficioAccreditatiCompletedEventHandler(ByVal sender As Object, ByVal e As GetCodiciUfficioAccreditatiCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCodiciUfficioAccreditatiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a CodiciUfficioResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CodiciUfficioResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' CodiciUfficio on the result is an array that may be Nothing. Check before
                ' looping.
                Return CType(Me.results(0),CodiciUfficioResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFolderS3StorageReplicaCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderS3StorageReplicaCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFolderS3StorageReplicaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the return values for the storage-replica folder query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FolderS3StorageReplicaResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The result's Folders property is a plain string array. Nothing and zero-length
                ' are separate cases.
                Return CType(Me.results(0),FolderS3StorageReplicaResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetRecipientCodeChecklistsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecipientCodeChecklistsCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRecipientCodeChecklistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a RecipientCodeChecklistsResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RecipientCodeChecklistsResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The payload property on this result is RecipientCodeConversions, not a name
                ' echoing the class. Read ResultCode first.
                Return CType(Me.results(0),RecipientCodeChecklistsResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetElectronicInvoicesWithoutCoworkerCompletedEventHandler(ByVal sender As Object, ByVal e As GetElectronicInvoicesWithoutCoworkerCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElectronicInvoicesWithoutCoworkerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same ElectronicInvoiceResponse result as GetElectronicInvoices, so the same reading code
        ''' applies.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the invoice response. Both its invoice array and its consumption object
                ' may be Nothing.
                Return CType(Me.results(0),ElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetCoworkerIdForInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetCoworkerIdForInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetCoworkerIdForInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the status reply for the assignment call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' StandardResponse only. Check ResultCode to learn whether the assignment took
                ' effect.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetAuthorizationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizationAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthorizationAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a GenericStandardResponseOfBoolean.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GenericStandardResponseOfBoolean
            Get
                Me.RaiseExceptionIfNecessary
                ' The Boolean Result on this type defaults to False, so a response that omits it
                ' reads as not authorized. Check ResultCode alongside it.
                Return CType(Me.results(0),GenericStandardResponseOfBoolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetConfigurationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigurationAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetConfigurationAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the configuration reply.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConfigurationAccountingNotesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The Configuration property on the result is typed as the request class, so the
                ' same object can be edited and sent back through the Set operation.
                Return CType(Me.results(0),ConfigurationAccountingNotesResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetConfigurationAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As SetConfigurationAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetConfigurationAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for saving the configuration.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A normal return means the call completed, not that the configuration was saved.
                ' ResultCode tells which.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetActiveInvoiceAccountingNotesCompletedEventHandler(ByVal sender As Object, ByVal e As SetActiveInvoiceAccountingNotesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetActiveInvoiceAccountingNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for the accounting-notes update.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns only status fields. Nothing else about the update comes back.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As SetAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for adding an attachment.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' StandardResponse again. A service-side rejection appears as Failure with a
                ' ResultMessage, not as an exception.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub UpdateAttachmentDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAttachmentDescriptionCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAttachmentDescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for changing a description.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Same status-only return as the other attachment updates.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetListAttachmentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetListAttachmentsCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetListAttachmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a GenericStandardResponseOfListOfAttachmentsResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GenericStandardResponseOfListOfAttachmentsResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The result's Result property is an AttachmentsResponse array, Nothing when
                ' absent.
                Return CType(Me.results(0),GenericStandardResponseOfListOfAttachmentsResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds one file wrapped in
        ''' GenericStandardResponseOfElectronicInvoiceResponseFile.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GenericStandardResponseOfElectronicInvoiceResponseFile
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the PDF and email responses, this Result is a single
                ' ElectronicInvoiceResponseFile, not an array.
                Return CType(Me.results(0),GenericStandardResponseOfElectronicInvoiceResponseFile)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub DeleteFileAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFileAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteFileAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for removing an attachment.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Check ResultCode for Failure, since a delete the service refuses still returns
                ' normally.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub ContattoHubCompletedEventHandler(ByVal sender As Object, ByVal e As ContattoHubCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ContattoHubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a single string reply.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the string through CType. With Option Strict Off the conversion is done
                ' at run time, so a non-string value is converted to text rather than rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub CheckClienteFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As CheckClienteFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckClienteFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same string-returning pattern as the other simple queries.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The reply text is returned unparsed. Nothing is passed through unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetVersionHubCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionHubCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionHubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the version query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The version text is handed back as received. Parsing it, for example into
                ' numeric parts, is left to the caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetUrlLoginUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetUrlLoginUserCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUrlLoginUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the login URL query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the string unchanged. An empty string and Nothing are different results
                ' and need separate checks.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetStatesDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an ElectronicInvoiceState array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceState()
            Get
                Me.RaiseExceptionIfNecessary
                ' The array cast converts no elements. With no status wrapper, success is
                ' signalled only by the absence of an exception.
                Return CType(Me.results(0),ElectronicInvoiceState())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetStatesActiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesActiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesActiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same array result type as the draft-states query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceState()
            Get
                Me.RaiseExceptionIfNecessary
                ' Handlers for the draft, active and passive state queries can share code, since
                ' all three return ElectronicInvoiceState arrays.
                Return CType(Me.results(0),ElectronicInvoiceState())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetStatesPassiveElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatesPassiveElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatesPassiveElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Third of the ElectronicInvoiceState array queries, laid out identically.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceState()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array reference. Changes made to its elements are seen by later
                ' reads of Result.
                Return CType(Me.results(0),ElectronicInvoiceState())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SetStateDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SetStateDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetStateDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for the draft state change.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Status only. A rejected state change shows as ResultCode Failure.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub InsertDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As InsertDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InsertDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an UploadElectronicInvoiceResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UploadElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to UploadElectronicInvoiceResponse. Nothing passes through, and a different
                ' type throws InvalidCastException.
                Return CType(Me.results(0),UploadElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub UpdateDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same result type as the insert operation, so the same reading code applies.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UploadElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the upload response after the error check.
                Return CType(Me.results(0),UploadElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub DeleteDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for deleting a draft.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Check ResultCode to confirm the deletion, since a normal return alone does not
                ' confirm it.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub DownloadDraftElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadDraftElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DownloadDraftElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a FileResponse with the draft's bytes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The File bytes may be Nothing even with Success. Filename is filled
                ' independently.
                Return CType(Me.results(0),FileResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetDraftElectronicInvoicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDraftElectronicInvoicesCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDraftElectronicInvoicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same ElectronicInvoiceResponse result as the other invoice lists.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the invoice response. Its ElectronicInvoices array may be Nothing when
                ' no drafts matched.
                Return CType(Me.results(0),ElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetDraftElectronicInvoiceByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetDraftElectronicInvoiceByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDraftElectronicInvoiceByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Uses ElectronicInvoiceResponse even for a lookup by id, so the single draft sits inside
        ''' an array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Expect the draft in the ElectronicInvoices array. A Length of 0 or Nothing means
                ' no draft came back.
                Return CType(Me.results(0),ElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetNomeFileZipFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetNomeFileZipFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetNomeFileZipFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the zip file name.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The name is returned as text without checks on its format.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub UploadFileFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadFileFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the upload.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned text is not interpreted. Success is known only from the absence of
                ' an exception and from the reply itself.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub ImportaFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As ImportaFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportaFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an untyped Object array for the import.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Object array without element conversion. Callers cast each entry
                ' themselves.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub ImportaParamFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As ImportaParamFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportaParamFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a ResultImporta object for the parameterised import.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResultImporta
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to ResultImporta. Nothing passes through when no value was returned.
                Return CType(Me.results(0),ResultImporta)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetIdUnivocoFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As GetIdUnivocoFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetIdUnivocoFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the string reply for the identifier request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the identifier text. Nothing means no identifier was sent back.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub InvioSdiFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As InvioSdiFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InvioSdiFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds an untyped Object array for the submission.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' The Object array's layout comes from the response. Check Length before indexing.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub InvioSdiParamFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As InvioSdiParamFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InvioSdiParamFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a ResultInvio object for the parameterised submission.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ResultInvio
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to ResultInvio after the error check.
                Return CType(Me.results(0),ResultInvio)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub EsitoInvioSdiFatturaPACompletedEventHandler(ByVal sender As Object, ByVal e As EsitoInvioSdiFatturaPACompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EsitoInvioSdiFatturaPACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the Object array returned by the outcome query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the Object array unchanged. The entries are untyped.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SendElectronicInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendElectronicInvoiceCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendElectronicInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a SendInvoiceResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SendInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to SendInvoiceResponse. A failed or cancelled call throws in the line above
                ' before reaching this cast.
                Return CType(Me.results(0),SendInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the acknowledgement for sending an email.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StandardResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' StandardResponse only. A send the service rejects appears as ResultCode Failure
                ' with a ResultMessage.
                Return CType(Me.results(0),StandardResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetFileElectronicInvoiceEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileElectronicInvoiceEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileElectronicInvoiceEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a FileResponseInvoiceEmail.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FileResponseInvoiceEmail
            Get
                Me.RaiseExceptionIfNecessary
                ' The Files array on this result holds ElectronicInvoiceResponseFile items and may
                ' be Nothing or empty.
                Return CType(Me.results(0),FileResponseInvoiceEmail)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetListElectronicInvoicesEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetListElectronicInvoicesEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetListElectronicInvoicesEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Returns the same ElectronicInvoiceResponse type as the other invoice list operations.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ElectronicInvoiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The invoices are in the ElectronicInvoices array, which may be Nothing when none
                ' matched.
                Return CType(Me.results(0),ElectronicInvoiceResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetAuthorizationSendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuthorizationSendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAuthorizationSendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same AuthorizationResponse result as GetAuthorizationVatGroup.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AuthorizationResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The nullable Authorization on the result has three outcomes. Treat Nothing
                ' separately from False.
                Return CType(Me.results(0),AuthorizationResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetTemplateEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTemplateEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Result slot holds a TemplateResponse.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TemplateResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The Personalization on the result is an enum that defaults to Standard when the
                ' response omits it, so Standard may also mean no value.
                Return CType(Me.results(0),TemplateResponse)
            End Get
        End Property
    End Class
End Namespace
