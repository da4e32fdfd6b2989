Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WS_FE
    
    ''' <summary>
    ''' Event data for one asynchronous lookup. Result is usable only when Error is Nothing and
    ''' Cancelled is False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result array of the completed call; element 0 is the deserialized response.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' This is Friend, so only this assembly builds these objects, always from the
        ''' InvokeCompletedEventArgs of a finished call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState. They become the
            ' Error, Cancelled and UserState properties, which RaiseExceptionIfNecessary reads
            ' before Result can return anything.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept exactly as passed. Result reads only index 0, so any later
            ' elements are never looked at.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' If element 0 is Nothing, CType yields Nothing and Result returns Nothing without an
        ''' error. A non-null element of another type throws InvalidCastException instead.
        ''' </summary>
        Public ReadOnly Property Result() As MonedaResponse
            Get
                ' This throws before the array is touched if the call failed or was cancelled: a
                ' TargetInvocationException wrapping Error, or an InvalidOperationException on
                ' cancel. Read Result only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MonedaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as FEParamGetTiposMonedasCompletedEventArgs. Only the type that Result casts
    ''' element 0 to differs, here IvaTipoResponse. Error, Cancelled and UserState come unchanged
    ''' from the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' On a failed or cancelled call, reading Result throws instead of returning Nothing.
        ''' Handlers that want to avoid exceptions should test Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As IvaTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IvaTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data whose Result is cast to OpcionalTipoResponse; everything else is inherited from
    ''' AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposOpcionalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpcionalTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpcionalTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of one asynchronous call whose payload is a ConceptoTipoResponse. The
    ''' constructor is Friend, so code outside this assembly can read instances but not create them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposConceptoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConceptoTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConceptoTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Element 0 is expected to be an FEPtoVentaResponse. Any other non-null object there makes
    ''' Result throw InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetPtosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPtoVentaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPtoVentaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is typed as CbteTipoResponse. UserState returns whatever object was given when the
    ''' call started, so one handler can tell several pending calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposCbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CbteTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CbteTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is typed as DocTipoResponse; the failure and cancel checks are the same as in the
    ''' classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposDocCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DocTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is cast to FEPaisResponse; nothing is validated beyond the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPaisResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPaisResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result throws for a failed or cancelled call, just as the other classes in this namespace
    ''' do. No FECAEResponse is available in those cases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAESolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The Result type name does not follow the operation name: FECompTotXRequest yields
    ''' FERegXReqResponse, so search by the Result type when tracing the response model.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompTotXRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FERegXReqResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERegXReqResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is cast to the DummyResponse type visible from this namespace; the failure rules
    ''' match the other classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Another name mismatch: FECompUltimoAutorizado yields FERecuperaLastCbteResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompUltimoAutorizadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FERecuperaLastCbteResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERecuperaLastCbteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is cast to FECompConsultaResponse; UserState passes through untouched from the call
    ''' that started the lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECompConsultaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECompConsultaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is typed as FECotizacionResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetCotizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECotizacionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECotizacionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' FECAEARegInformativo yields FECAEAResponse. This is a different type from the
    ''' FECAEAGetResponse returned by the two classes that follow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEARegInformativoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' FECAEASolicitarCompletedEventArgs and FECAEAConsultarCompletedEventArgs both expose a
    ''' FECAEAGetResponse. They are still unrelated sibling types, so an instance of one cannot be
    ''' cast to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is cast to FECAEASinMovConsResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovConsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovConsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is cast to FECAEASinMovResponse. The similar name to the class above does not mean
    ''' the same Result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoInformarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same Result type as FECAEASolicitarCompletedEventArgs; see the note there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEAConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
End Namespace

Namespace WS_Verifica_CPB
    
    ''' <summary>
    ''' SOAP client for the receipt-check service. Each operation appears in three forms: a blocking
    ''' call through Invoke, two Async overloads through InvokeAsync, and a private callback that
    ''' turns the completed call into a public event. The binding name and namespace in the
    ''' attribute must match the service description, or the calls are routed or serialized wrongly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field caches the completion delegate for one operation. It stays
        ''' Nothing until that operation's first asynchronous call and is then reused.
        ''' </summary>
        Private ComprobantesModalidadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobantesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentosTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpcionalesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteConstatarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteDummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether a caller chose UseDefaultCredentials. The Url setter reads it to decide
        ''' whether it may reset credentials. As a Boolean field it starts False before the
        ''' constructor body runs.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint is read from application settings here, once per proxy. Editing the setting
        ''' affects only proxies created afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs through the Shadows Url setter. If MyBase.Url is still Nothing
            ' or empty at this point, the setter's local-service test is False and credentials are
            ' left alone.
            Me.Url = My.MySettings.Default.Web_Service_FE_WS_Verifica_CPB_Service
            ' A local endpoint gets default credentials with the flag left false, so a later
            ' switch to a remote Url can turn them off again. A remote endpoint sets the flag
            ' true, so later Url changes never touch the credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The assignment above went through the Shadows setter, which has just set the
                ' flag to True. Resetting it here keeps the automatic credentials removable by a
                ' later Url change.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: an https URL on a named host resolves to port 443, which is below 1024,
                ' so it is treated as remote and no credentials are set automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides. Code that holds this object through a
        ''' SoapHttpClientProtocol variable sets the base Url and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value, so the getter agrees with what the base class uses for
                ' requests.
                Return MyBase.Url
            End Get
            Set
                ' This reads the old value from MyBase.Url before it is replaced; if the
                ' assignment came first, the test would compare the new URL with itself. Default
                ' credentials are turned off only when moving from a local service to a remote one
                ' while no caller has set them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored unconditionally. The credential check above only decides whether to clear
                ' credentials; it never blocks the change.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Shadows caveat: only assignments made through this type mark the value as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base class, so the getter also reflects values set
                ' through a base-typed variable.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the flag is never cleared, so the Url setter never again changes the
                ' caller's choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised only from its matching private completion method. With InvokeAsync,
        ''' that happens on the synchronization context captured when the call started, such as a
        ''' Windows Forms UI thread.
        ''' </summary>
        Public Event ComprobantesModalidadConsultarCompleted As ComprobantesModalidadConsultarCompletedEventHandler
        
        Public Event ComprobantesTipoConsultarCompleted As ComprobantesTipoConsultarCompletedEventHandler
        
        Public Event DocumentosTipoConsultarCompleted As DocumentosTipoConsultarCompletedEventHandler
        
        Public Event OpcionalesTipoConsultarCompleted As OpcionalesTipoConsultarCompletedEventHandler
        
        ''' <summary>
        ''' The only event for an operation taking two arguments; its handler receives data built
        ''' from the same InvokeCompletedEventArgs fields as the others.
        ''' </summary>
        Public Event ComprobanteConstatarCompleted As ComprobanteConstatarCompletedEventHandler
        
        Public Event ComprobanteDummyCompleted As ComprobanteDummyCompletedEventHandler
        
        ''' <summary>
        ''' With Literal and Wrapped, the parameters travel inside one element named after the
        ''' operation in the given namespace, and the reply is unwrapped the same way. The action
        ''' and namespace strings must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesModalidadConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesModalidadConsultar(ByVal Auth As CmpAuthRequest) As FacModTipoResponse
            ' The first argument must equal this method's own name, because the base class finds
            ' the SOAP attributes by looking up the method with that name. Renaming one without
            ' the other fails at run time. Arguments go in declaration order.
            Dim results() As Object = Me.Invoke("ComprobantesModalidadConsultar", New Object() {Auth})
            ' The response is element 0. A reply of another type throws InvalidCastException here.
            Return CType(results(0),FacModTipoResponse)
        End Function
        
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest)
            ' Passes Nothing as userState, so handlers of this call get Nothing back from
            ' UserState.
            Me.ComprobantesModalidadConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback delegate is built on first use and reused by later calls. A non-null
        ''' userState must differ from that of any call still pending, or InvokeAsync throws. Pass
        ''' the same object to CancelAsync to cancel that call.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.ComprobantesModalidadConsultarOperationCompleted Is Nothing) Then
                ' AddressOf builds the delegate once. Later calls reuse the cached field instead
                ' of creating a new delegate each time.
                Me.ComprobantesModalidadConsultarOperationCompleted = AddressOf Me.OnComprobantesModalidadConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesModalidadConsultar", New Object() {Auth}, Me.ComprobantesModalidadConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobantesModalidadConsultarOperationCompleted(ByVal arg As Object)
            ' ComprobantesModalidadConsultarCompletedEvent is the backing field VB creates for the
            ' event. It is Nothing when no handler is attached, and then the result is dropped
            ' silently.
            If (Not (Me.ComprobantesModalidadConsultarCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, and its Results,
                ' Error, Cancelled and UserState are copied into the event data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesModalidadConsultarCompleted(Me, New ComprobantesModalidadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same Literal and Wrapped layout as ComprobantesModalidadConsultar. Only the last segment
        ''' of the action differs, and the reply is read as CbteTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesTipoConsultar(ByVal Auth As CmpAuthRequest) As CbteTipoResponse
            ' The operation name string must match this method's own name, as in the first
            ' operation.
            Dim results() As Object = Me.Invoke("ComprobantesTipoConsultar", New Object() {Auth})
            ' Element 0 is the deserialized reply. A reply element of another type throws
            ' InvalidCastException here.
            Return CType(results(0),CbteTipoResponse)
        End Function
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            ' Nothing as userState again, so this call cannot be told apart by UserState in the
            ' completed handler.
            Me.ComprobantesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            ' Lazy delegate creation, as for the other operations; the field is never reset to
            ' Nothing.
            If (Me.ComprobantesTipoConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesTipoConsultarOperationCompleted = AddressOf Me.OnComprobantesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesTipoConsultar", New Object() {Auth}, Me.ComprobantesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobantesTipoConsultarOperationCompleted(ByVal arg As Object)
            ' With no handler attached the result is discarded, including any Error, so failures
            ' of an unobserved async call go unreported.
            If (Not (Me.ComprobantesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesTipoConsultarCompleted(Me, New ComprobantesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third single-argument lookup; the Auth block travels wrapped in an element named
        ''' DocumentosTipoConsultar.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/DocumentosTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentosTipoConsultar(ByVal Auth As CmpAuthRequest) As DocTipoResponse
            Dim results() As Object = Me.Invoke("DocumentosTipoConsultar", New Object() {Auth})
            ' Cast to DocTipoResponse; a missing reply element leaves element 0 as Nothing and the
            ' method returns Nothing.
            Return CType(results(0),DocTipoResponse)
        End Function
        
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.DocumentosTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.DocumentosTipoConsultarOperationCompleted Is Nothing) Then
                ' Creates the cached delegate on first use only.
                Me.DocumentosTipoConsultarOperationCompleted = AddressOf Me.OnDocumentosTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("DocumentosTipoConsultar", New Object() {Auth}, Me.DocumentosTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnDocumentosTipoConsultarOperationCompleted(ByVal arg As Object)
            ' The handler test uses the event's hidden backing field, so it sees only handlers
            ' added through the event on this instance.
            If (Not (Me.DocumentosTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocumentosTipoConsultarCompleted(Me, New DocumentosTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Auth block is the only parameter, and the reply is read as OpcionalTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/OpcionalesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpcionalesTipoConsultar(ByVal Auth As CmpAuthRequest) As OpcionalTipoResponse
            Dim results() As Object = Me.Invoke("OpcionalesTipoConsultar", New Object() {Auth})
            ' Same cast rule as the other synchronous methods: any type other than
            ' OpcionalTipoResponse fails here.
            Return CType(results(0),OpcionalTipoResponse)
        End Function
        
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.OpcionalesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.OpcionalesTipoConsultarOperationCompleted Is Nothing) Then
                Me.OpcionalesTipoConsultarOperationCompleted = AddressOf Me.OnOpcionalesTipoConsultarOperationCompleted
            End If
            ' The argument array must list parameters in the same order as the synchronous method
            ' so the serializer maps them to the right elements.
            Me.InvokeAsync("OpcionalesTipoConsultar", New Object() {Auth}, Me.OpcionalesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpcionalesTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpcionalesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpcionalesTipoConsultarCompleted(Me, New OpcionalesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with two parameters. Auth and CmpReq become child elements of the
        ''' wrapper in declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteConstatar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteConstatar(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos) As CmpResponse
            ' The order in the array must follow the parameter list, Auth then CmpReq. Swapping
            ' them would pair each value with the wrong element.
            Dim results() As Object = Me.Invoke("ComprobanteConstatar", New Object() {Auth, CmpReq})
            ' The returned CmpResponse can have Nothing in any field the reply omits; see the
            ' notes on that class.
            Return CType(results(0),CmpResponse)
        End Function
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos)
            ' Passes Nothing as userState; both request arguments go through unchanged.
            Me.ComprobanteConstatarAsync(Auth, CmpReq, Nothing)
        End Sub
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos, ByVal userState As Object)
            If (Me.ComprobanteConstatarOperationCompleted Is Nothing) Then
                Me.ComprobanteConstatarOperationCompleted = AddressOf Me.OnComprobanteConstatarOperationCompleted
            End If
            ' Both arguments go into the array in the same order as in the synchronous call.
            Me.InvokeAsync("ComprobanteConstatar", New Object() {Auth, CmpReq}, Me.ComprobanteConstatarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteConstatarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteConstatarCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class's InvokeCompletedEventArgs, which is what
                ' InvokeAsync supplies to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteConstatarCompleted(Me, New ComprobanteConstatarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteDummy", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteDummy() As DummyResponse
            ' New Object(-1) {} is an empty array. This operation takes no parameters, not even
            ' the authentication block.
            Dim results() As Object = Me.Invoke("ComprobanteDummy", New Object(-1) {})
            ' Cast to the DummyResponse declared in this namespace; its three strings are Nothing
            ' for any element the reply leaves out.
            Return CType(results(0),DummyResponse)
        End Function
        
        Public Overloads Sub ComprobanteDummyAsync()
            ' Nothing as userState; overlapping calls started this way can't be told apart in the
            ' handler.
            Me.ComprobanteDummyAsync(Nothing)
        End Sub
        
        Public Overloads Sub ComprobanteDummyAsync(ByVal userState As Object)
            If (Me.ComprobanteDummyOperationCompleted Is Nothing) Then
                Me.ComprobanteDummyOperationCompleted = AddressOf Me.OnComprobanteDummyOperationCompleted
            End If
            ' Same empty argument list as the synchronous call; only userState tells concurrent
            ' calls apart.
            Me.InvokeAsync("ComprobanteDummy", New Object(-1) {}, Me.ComprobanteDummyOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteDummyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event data carries the same four values as in the other operations; only the
                ' event type differs.
                RaiseEvent ComprobanteDummyCompleted(Me, New ComprobanteDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which cancels the pending call started with this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                ' A missing URL counts as not local, so the constructor then marks credentials as
                ' explicit.
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, so a
            ' bad value can make both the constructor and the Url setter throw.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            ' Uri.Port gives the scheme's default port when none is written, so http yields 80 and
            ' https yields 443, both below the limit.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host or a low port falls through to False.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Property names become element names in the service namespace, so renaming a property changes
    ''' the XML that is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpAuthRequest
        
        ''' <summary>
        ''' Token and Sign are not checked here. A property left as Nothing is omitted from the
        ''' request element.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Same serialization rule as Token: Nothing leaves the Sign element out of the request.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' This is Long rather than Integer, so values above 2,147,483,647 fit. Left unset, it is
        ''' sent as 0.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' XmlSerializer reads and writes through these public properties, not the private fields,
        ''' so a property's name fixes its XML element.
        ''' </summary>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long is a value type, so the element is always written, with 0 when never set.
        ''' </summary>
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to ComprobanteDummy. It has no request data; it only carries the three strings the
    ''' service sends back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DummyResponse
        
        ''' <summary>
        ''' Each property holds the status text the service reports for one server; nothing here
        ''' interprets it.
        ''' </summary>
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
        ''' <summary>
        ''' Each getter returns Nothing when the reply did not contain that element.
        ''' </summary>
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set
                Me.appServerField = value
            End Set
        End Property
        
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set
                Me.dbServerField = value
            End Set
        End Property
        
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set
                Me.authServerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of CmpResponse.Observaciones, pairing a numeric code with its message text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Obs
        
        ''' <summary>
        ''' Code and Msg come straight from the reply. Code is 0 when its element is missing.
        ''' </summary>
        Private codeField As Integer
        
        Private msgField As String
        
        ''' <summary>
        ''' Integer field: element text that is not a valid integer makes deserialization fail, and
        ''' the calling Invoke throws instead of returning a response.
        ''' </summary>
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Msg is passed through as received, with no trimming or translation.
        ''' </summary>
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to ComprobanteConstatar. It bundles the returned data, the outcome text, observations,
    ''' processing time text, and the Events and Errors arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpResponse
        
        ''' <summary>
        ''' A field whose element is absent from the reply stays Nothing. In particular,
        ''' Observaciones, Events and Errors are Nothing rather than empty arrays when the service
        ''' sends none, so check them before looping.
        ''' </summary>
        Private cmpRespField As CmpDatos
        
        ''' <summary>
        ''' Outcome text exactly as returned; no value is produced locally.
        ''' </summary>
        Private resultadoField As String
        
        Private observacionesField() As Obs
        
        ''' <summary>
        ''' Kept as the text the service sent; no date parsing happens here.
        ''' </summary>
        Private fchProcesoField As String
        
        Private eventsField() As Evt
        
        Private errorsField() As Err
        
        ''' <summary>
        ''' CmpResp shares the CmpDatos type with the CmpReq argument of ComprobanteConstatar, so
        ''' request and reply data can be compared with the same members.
        ''' </summary>
        Public Property CmpResp() As CmpDatos
            Get
                Return Me.cmpRespField
            End Get
            Set
                Me.cmpRespField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Resultado is Nothing if the reply has no such element; compare it with a null check
        ''' rather than calling members on it.
        ''' </summary>
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With the default XmlSerializer mapping, this array is read from a wrapper element named
        ''' Observaciones whose children are named Obs.
        ''' </summary>
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any date logic must parse this text itself. Nothing here checks its format.
        ''' </summary>
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same array mapping as Observaciones: a wrapper element named Events with child items
        ''' named after the Evt type.
        ''' </summary>
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A wrapper element named Errors holding Err items. It is Nothing when the reply sends no
        ''' such wrapper, so test for Nothing before looping.
        ''' </summary>
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
End Namespace
