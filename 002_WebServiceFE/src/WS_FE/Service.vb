' Typed SOAP client built on SoapHttpClientProtocol. Each remote operation has a blocking function
' that packs its arguments, by position, into an object array for Invoke and casts the first
' element of the reply. Most operations also get a pair of Async overloads that pass the same
' array to InvokeAsync along with a cached SendOrPostCallback. On completion, a private
' On...OperationCompleted handler copies the base InvokeCompletedEventArgs into an
' operation-specific args object and raises the matching public event, but only if something
' subscribed. The endpoint is read from application settings in the constructor. Url and
' UseDefaultCredentials are shadowed and share the useDefaultCredentialsSetExplicitly flag, so
' credentials switched on automatically for a localhost endpoint are switched off again when the
' URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WS_FE

''' <summary>
''' Every operation below uses the same namespace as this binding for both request and response
''' elements, so changing one without the others breaks the wire format. XmlInclude registers
''' FEDetRequest, FECabResponse, FEDetResponse and FECabRequest with the XmlSerializer, so instances
''' whose declared type is a base type can still be written and read. DebuggerStepThrough makes the
''' debugger step over this class's code.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.FEV1/"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FEDetRequest)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FECabResponse)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FEDetResponse)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FECabRequest))>  _
Public Class Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegates, one per asynchronous operation. Each is Nothing until the first
    ''' ...Async call for its operation binds it to the matching On...OperationCompleted method, and
    ''' it is reused on every later call. The remaining fields below follow the same pattern.
    ''' </summary>
    Private FECAESolicitarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECompTotXRequestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEDummyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECompUltimoAutorizadoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECompConsultarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECAEARegInformativoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECAEASolicitarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECAEASinMovimientoConsultarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECAEASinMovimientoInformarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FECAEAConsultarOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetCotizacionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposTributosOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposMonedasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposIvaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposOpcionalOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposConceptoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetPtosVentaOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposCbteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FEParamGetTiposDocOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller has chosen UseDefaultCredentials, or whenever the constructor found a
    ''' non-local endpoint. False only while default credentials were switched on automatically for
    ''' a local endpoint. The Url setter reads it to decide whether it may undo that automatic
    ''' choice.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Ordering matters here. The URL must be assigned before the local-endpoint test, and the flag
    ''' must be cleared after UseDefaultCredentials is set, or the automatic setting would look like
    ''' a caller's choice.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' The assignment goes through the shadowed Url setter below, so its credential check runs
        ' even on this first assignment.
        Me.Url = My.MySettings.Default.Web_Service_FE_WS_FE_Service
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Going through the shadowed property sets the flag to True as a side effect, which is
            ' why the next line immediately resets it.
            Me.UseDefaultCredentials = true
            ' Marks the credentials as automatic, so a later move to a remote URL may turn them
            ' off again.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' With a remote endpoint nothing is switched on automatically, so the Url setter will
            ' never touch credentials for this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base property, so this logic runs only when the object is accessed through the
    ''' Service type; a base-typed reference sets the URL without the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' MyBase is used rather than Me so the flag stays False; moving back to a local
                ' URL afterwards does not re-enable credentials, because the old URL is then not
                ' local.
                MyBase.UseDefaultCredentials = false
            End If
            ' The URL is stored only after the check, because the condition has to test the
            ' previous value held in MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that any assignment made through the Service type counts as the
    ''' caller's explicit choice.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Once this is True, the Url setter leaves credentials alone for the life of the
            ' instance; nothing in the class resets it.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Each event is raised from its On...OperationCompleted handler once the matching ...Async
    ''' call finishes. VB backs each event with a hidden field named after the event plus "Event",
    ''' which is what those handlers test against Nothing.
    ''' </summary>
    Public Event FECAESolicitarCompleted As FECAESolicitarCompletedEventHandler
    
    Public Event FECompTotXRequestCompleted As FECompTotXRequestCompletedEventHandler
    
    Public Event FEDummyCompleted As FEDummyCompletedEventHandler
    
    Public Event FECompUltimoAutorizadoCompleted As FECompUltimoAutorizadoCompletedEventHandler
    
    Public Event FECompConsultarCompleted As FECompConsultarCompletedEventHandler
    
    Public Event FECAEARegInformativoCompleted As FECAEARegInformativoCompletedEventHandler
    
    Public Event FECAEASolicitarCompleted As FECAEASolicitarCompletedEventHandler
    
    Public Event FECAEASinMovimientoConsultarCompleted As FECAEASinMovimientoConsultarCompletedEventHandler
    
    Public Event FECAEASinMovimientoInformarCompleted As FECAEASinMovimientoInformarCompletedEventHandler
    
    Public Event FECAEAConsultarCompleted As FECAEAConsultarCompletedEventHandler
    
    Public Event FEParamGetCotizacionCompleted As FEParamGetCotizacionCompletedEventHandler
    
    Public Event FEParamGetTiposTributosCompleted As FEParamGetTiposTributosCompletedEventHandler
    
    Public Event FEParamGetTiposMonedasCompleted As FEParamGetTiposMonedasCompletedEventHandler
    
    Public Event FEParamGetTiposIvaCompleted As FEParamGetTiposIvaCompletedEventHandler
    
    Public Event FEParamGetTiposOpcionalCompleted As FEParamGetTiposOpcionalCompletedEventHandler
    
    Public Event FEParamGetTiposConceptoCompleted As FEParamGetTiposConceptoCompletedEventHandler
    
    Public Event FEParamGetPtosVentaCompleted As FEParamGetPtosVentaCompletedEventHandler
    
    Public Event FEParamGetTiposCbteCompleted As FEParamGetTiposCbteCompletedEventHandler
    
    Public Event FEParamGetTiposDocCompleted As FEParamGetTiposDocCompletedEventHandler
    
    ''' <summary>
    ''' The SOAP action and namespaces in this attribute go into the outgoing request;
    ''' Literal/Wrapped means the body is one element named after the operation, with each parameter
    ''' as a child element named after the VB parameter. Renaming Auth or FeCAEReq therefore changes
    ''' the message.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAESolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAESolicitar(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest) As FECAEResponse
        ' Invoke locates this method by the string name, reads its attribute, serializes the array
        ' in parameter order, sends it and blocks until the reply arrives. A SOAP fault comes back
        ' as a thrown SoapException rather than as a result.
        Dim results() As Object = Me.Invoke("FECAESolicitar", New Object() {Auth, FeCAEReq})
        ' The reply's single return value is element 0 of the array; the cast fails at run time if
        ' the deserialized object is not an FECAEResponse.
        Return CType(results(0),FECAEResponse)
    End Function
    
    ''' <summary>
    ''' Convenience overload. It passes Nothing as userState, so a call started this way cannot be
    ''' singled out later by CancelAsync.
    ''' </summary>
    Public Overloads Sub FECAESolicitarAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest)
        Me.FECAESolicitarAsync(Auth, FeCAEReq, Nothing)
    End Sub
    
    Public Overloads Sub FECAESolicitarAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest, ByVal userState As Object)
        ' The delegate is created on first use only; the test keeps later calls from rebinding it.
        If (Me.FECAESolicitarOperationCompleted Is Nothing) Then
            Me.FECAESolicitarOperationCompleted = AddressOf Me.OnFECAESolicitarOperationCompleted
        End If
        ' Returns immediately. The base class runs the request and later invokes the cached
        ' callback with an InvokeCompletedEventArgs carrying results, error, cancel flag and the
        ' same userState.
        Me.InvokeAsync("FECAESolicitar", New Object() {Auth, FeCAEReq}, Me.FECAESolicitarOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for FECAESolicitarAsync. The arg it receives is the base class's
    ''' InvokeCompletedEventArgs, typed as Object because that is the SendOrPostCallback signature.
    ''' </summary>
    Private Sub OnFECAESolicitarOperationCompleted(ByVal arg As Object)
        ' Without subscribers the completed result is simply dropped; no exception from the call
        ' is rethrown.
        If (Not (Me.FECAESolicitarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The args are handed on unchanged, so a failed call still raises the event and its
            ' Error is set; readers of the typed result must check Error and Cancelled first.
            RaiseEvent FECAESolicitarCompleted(Me, New FECAESolicitarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only the authentication object, packed as a one-element array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompTotXRequest", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECompTotXRequest(ByVal Auth As FEAuthRequest) As FERegXReqResponse
        Dim results() As Object = Me.Invoke("FECompTotXRequest", New Object() {Auth})
        ' Cast to FERegXReqResponse; a mismatch fails here rather than inside Invoke.
        Return CType(results(0),FERegXReqResponse)
    End Function
    
    Public Overloads Sub FECompTotXRequestAsync(ByVal Auth As FEAuthRequest)
        Me.FECompTotXRequestAsync(Auth, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same pattern as FECAESolicitarAsync; the userState given here comes back on the
    ''' completed event and is the key that CancelAsync matches.
    ''' </summary>
    Public Overloads Sub FECompTotXRequestAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FECompTotXRequestOperationCompleted Is Nothing) Then
            Me.FECompTotXRequestOperationCompleted = AddressOf Me.OnFECompTotXRequestOperationCompleted
        End If
        Me.InvokeAsync("FECompTotXRequest", New Object() {Auth}, Me.FECompTotXRequestOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECompTotXRequestOperationCompleted(ByVal arg As Object)
        ' The backing field is read once for the Nothing test, and RaiseEvent then fires whatever
        ' handlers are attached at that moment.
        If (Not (Me.FECompTotXRequestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECompTotXRequestCompleted(Me, New FECompTotXRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This is the only operation that sends no arguments at all, not even Auth, so it can be
    ''' called before any authentication object exists.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEDummy", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEDummy() As DummyResponse
        ' New Object(-1) {} is a zero-length array, because an upper bound of -1 means no
        ' elements; the request wrapper element is sent empty.
        Dim results() As Object = Me.Invoke("FEDummy", New Object(-1) {})
        Return CType(results(0),DummyResponse)
    End Function
    
    Public Overloads Sub FEDummyAsync()
        Me.FEDummyAsync(Nothing)
    End Sub
    
    Public Overloads Sub FEDummyAsync(ByVal userState As Object)
        If (Me.FEDummyOperationCompleted Is Nothing) Then
            Me.FEDummyOperationCompleted = AddressOf Me.OnFEDummyOperationCompleted
        End If
        ' Same empty argument array as the synchronous call; only the completion path differs.
        Me.InvokeAsync("FEDummy", New Object(-1) {}, Me.FEDummyOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEDummyOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEDummyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args receive the raw results array, so the DummyResponse is still element
            ' 0 there.
            RaiseEvent FEDummyCompleted(Me, New FEDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The two Integer arguments are value types and are boxed when placed in the object array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompUltimoAutorizado", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECompUltimoAutorizado(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As FERecuperaLastCbteResponse
        ' Array order must follow the declared parameter order Auth, PtoVta, CbteTipo, because
        ' Invoke matches elements to parameters by position; swapping PtoVta and CbteTipo would
        ' send each value under the other's element name.
        Dim results() As Object = Me.Invoke("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo})
        Return CType(results(0),FERecuperaLastCbteResponse)
    End Function
    
    Public Overloads Sub FECompUltimoAutorizadoAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer)
        Me.FECompUltimoAutorizadoAsync(Auth, PtoVta, CbteTipo, Nothing)
    End Sub
    
    Public Overloads Sub FECompUltimoAutorizadoAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByVal userState As Object)
        If (Me.FECompUltimoAutorizadoOperationCompleted Is Nothing) Then
            Me.FECompUltimoAutorizadoOperationCompleted = AddressOf Me.OnFECompUltimoAutorizadoOperationCompleted
        End If
        ' The values are boxed at call time, so later changes to the caller's variables do not
        ' affect the request already queued.
        Me.InvokeAsync("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo}, Me.FECompUltimoAutorizadoOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECompUltimoAutorizadoOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECompUltimoAutorizadoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECompUltimoAutorizadoCompleted(Me, New FECompUltimoAutorizadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Request wrapper carries Auth and FeCompConsReq as child elements under the operation's
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECompConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECompConsultar(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq) As FECompConsultaResponse
        ' A failure inside Invoke propagates to the caller; nothing here catches it.
        Dim results() As Object = Me.Invoke("FECompConsultar", New Object() {Auth, FeCompConsReq})
        Return CType(results(0),FECompConsultaResponse)
    End Function
    
    Public Overloads Sub FECompConsultarAsync(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq)
        Me.FECompConsultarAsync(Auth, FeCompConsReq, Nothing)
    End Sub
    
    Public Overloads Sub FECompConsultarAsync(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq, ByVal userState As Object)
        If (Me.FECompConsultarOperationCompleted Is Nothing) Then
            Me.FECompConsultarOperationCompleted = AddressOf Me.OnFECompConsultarOperationCompleted
        End If
        ' Repeated calls reuse the delegate cached in FECompConsultarOperationCompleted.
        Me.InvokeAsync("FECompConsultar", New Object() {Auth, FeCompConsReq}, Me.FECompConsultarOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECompConsultarOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECompConsultarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECompConsultarCompleted(Me, New FECompConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes an FECAEARequest and returns an FECAEAResponse; the parameter name FeCAEARegInfReq is
    ''' the element name sent on the wire.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEARegInformativo", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAEARegInformativo(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest) As FECAEAResponse
        ' The name string has to stay identical to this method's name, since that is how Invoke
        ' finds the attribute and parameter list.
        Dim results() As Object = Me.Invoke("FECAEARegInformativo", New Object() {Auth, FeCAEARegInfReq})
        Return CType(results(0),FECAEAResponse)
    End Function
    
    Public Overloads Sub FECAEARegInformativoAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest)
        Me.FECAEARegInformativoAsync(Auth, FeCAEARegInfReq, Nothing)
    End Sub
    
    Public Overloads Sub FECAEARegInformativoAsync(ByVal Auth As FEAuthRequest, ByVal FeCAEARegInfReq As FECAEARequest, ByVal userState As Object)
        If (Me.FECAEARegInformativoOperationCompleted Is Nothing) Then
            Me.FECAEARegInformativoOperationCompleted = AddressOf Me.OnFECAEARegInformativoOperationCompleted
        End If
        ' Same two-element argument array as the synchronous call.
        Me.InvokeAsync("FECAEARegInformativo", New Object() {Auth, FeCAEARegInfReq}, Me.FECAEARegInformativoOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECAEARegInformativoOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECAEARegInformativoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECAEARegInformativoCompleted(Me, New FECAEARegInformativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Orden is declared Short, so it is boxed as Int16 and serialized as an XML short; widening it
    ''' to Integer would change the request's schema type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAEASolicitar(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short) As FECAEAGetResponse
        ' Periodo is boxed as Int32 and Orden as Int16, in that order after Auth.
        Dim results() As Object = Me.Invoke("FECAEASolicitar", New Object() {Auth, Periodo, Orden})
        ' FECAEASolicitar and FECAEAConsultar share this return type and parameter list; only the
        ' operation name and action differ.
        Return CType(results(0),FECAEAGetResponse)
    End Function
    
    Public Overloads Sub FECAEASolicitarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short)
        Me.FECAEASolicitarAsync(Auth, Periodo, Orden, Nothing)
    End Sub
    
    Public Overloads Sub FECAEASolicitarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short, ByVal userState As Object)
        If (Me.FECAEASolicitarOperationCompleted Is Nothing) Then
            Me.FECAEASolicitarOperationCompleted = AddressOf Me.OnFECAEASolicitarOperationCompleted
        End If
        ' The argument array is rebuilt for each call, so concurrent calls do not share state
        ' through it.
        Me.InvokeAsync("FECAEASolicitar", New Object() {Auth, Periodo, Orden}, Me.FECAEASolicitarOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECAEASolicitarOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECAEASolicitarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECAEASolicitarCompleted(Me, New FECAEASolicitarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The argument order here is CAEA then PtoVta, the reverse of FECAEASinMovimientoInformar;
    ''' each array must follow its own method's declaration.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASinMovimientoConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAEASinMovimientoConsultar(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer) As FECAEASinMovConsResponse
        ' A Nothing CAEA is placed in the array as is; how it is sent is left to the serializer.
        Dim results() As Object = Me.Invoke("FECAEASinMovimientoConsultar", New Object() {Auth, CAEA, PtoVta})
        Return CType(results(0),FECAEASinMovConsResponse)
    End Function
    
    Public Overloads Sub FECAEASinMovimientoConsultarAsync(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer)
        Me.FECAEASinMovimientoConsultarAsync(Auth, CAEA, PtoVta, Nothing)
    End Sub
    
    Public Overloads Sub FECAEASinMovimientoConsultarAsync(ByVal Auth As FEAuthRequest, ByVal CAEA As String, ByVal PtoVta As Integer, ByVal userState As Object)
        If (Me.FECAEASinMovimientoConsultarOperationCompleted Is Nothing) Then
            Me.FECAEASinMovimientoConsultarOperationCompleted = AddressOf Me.OnFECAEASinMovimientoConsultarOperationCompleted
        End If
        ' Uses the CAEA, PtoVta order to match the synchronous signature.
        Me.InvokeAsync("FECAEASinMovimientoConsultar", New Object() {Auth, CAEA, PtoVta}, Me.FECAEASinMovimientoConsultarOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECAEASinMovimientoConsultarOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECAEASinMovimientoConsultarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECAEASinMovimientoConsultarCompleted(Me, New FECAEASinMovimientoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' PtoVta comes before CAEA here, unlike the Consultar variant above.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEASinMovimientoInformar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAEASinMovimientoInformar(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String) As FECAEASinMovResponse
        ' The element order follows this method's own parameter list: Auth, PtoVta, CAEA.
        Dim results() As Object = Me.Invoke("FECAEASinMovimientoInformar", New Object() {Auth, PtoVta, CAEA})
        Return CType(results(0),FECAEASinMovResponse)
    End Function
    
    Public Overloads Sub FECAEASinMovimientoInformarAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String)
        Me.FECAEASinMovimientoInformarAsync(Auth, PtoVta, CAEA, Nothing)
    End Sub
    
    Public Overloads Sub FECAEASinMovimientoInformarAsync(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CAEA As String, ByVal userState As Object)
        If (Me.FECAEASinMovimientoInformarOperationCompleted Is Nothing) Then
            Me.FECAEASinMovimientoInformarOperationCompleted = AddressOf Me.OnFECAEASinMovimientoInformarOperationCompleted
        End If
        ' Same PtoVta, CAEA order as the blocking call; copying the Consultar line would silently
        ' mismatch the parameters.
        Me.InvokeAsync("FECAEASinMovimientoInformar", New Object() {Auth, PtoVta, CAEA}, Me.FECAEASinMovimientoInformarOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECAEASinMovimientoInformarOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECAEASinMovimientoInformarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECAEASinMovimientoInformarCompleted(Me, New FECAEASinMovimientoInformarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same parameters and return type as FECAEASolicitar; callers choose between the two only by
    ''' the operation name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAEAConsultar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FECAEAConsultar(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short) As FECAEAGetResponse
        ' The string "FECAEAConsultar" selects this method's SOAP action, so the two look-alike
        ' calls reach different operations.
        Dim results() As Object = Me.Invoke("FECAEAConsultar", New Object() {Auth, Periodo, Orden})
        Return CType(results(0),FECAEAGetResponse)
    End Function
    
    Public Overloads Sub FECAEAConsultarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short)
        Me.FECAEAConsultarAsync(Auth, Periodo, Orden, Nothing)
    End Sub
    
    Public Overloads Sub FECAEAConsultarAsync(ByVal Auth As FEAuthRequest, ByVal Periodo As Integer, ByVal Orden As Short, ByVal userState As Object)
        If (Me.FECAEAConsultarOperationCompleted Is Nothing) Then
            Me.FECAEAConsultarOperationCompleted = AddressOf Me.OnFECAEAConsultarOperationCompleted
        End If
        ' The completion delegate is separate from FECAEASolicitar's, so the two async operations
        ' raise separate events even though their results share a type.
        Me.InvokeAsync("FECAEAConsultar", New Object() {Auth, Periodo, Orden}, Me.FECAEAConsultarOperationCompleted, userState)
    End Sub
    
    Private Sub OnFECAEAConsultarOperationCompleted(ByVal arg As Object)
        If (Not (Me.FECAEAConsultarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FECAEAConsultarCompleted(Me, New FECAEAConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' MonId is the only string parameter besides the CAEA operations; it is sent as the MonId
    ''' child element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetCotizacion", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetCotizacion(ByVal Auth As FEAuthRequest, ByVal MonId As String) As FECotizacionResponse
        ' The two-element array holds Auth and MonId in declared order.
        Dim results() As Object = Me.Invoke("FEParamGetCotizacion", New Object() {Auth, MonId})
        Return CType(results(0),FECotizacionResponse)
    End Function
    
    Public Overloads Sub FEParamGetCotizacionAsync(ByVal Auth As FEAuthRequest, ByVal MonId As String)
        Me.FEParamGetCotizacionAsync(Auth, MonId, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetCotizacionAsync(ByVal Auth As FEAuthRequest, ByVal MonId As String, ByVal userState As Object)
        If (Me.FEParamGetCotizacionOperationCompleted Is Nothing) Then
            Me.FEParamGetCotizacionOperationCompleted = AddressOf Me.OnFEParamGetCotizacionOperationCompleted
        End If
        ' The userState travels with the call and is returned unchanged on
        ' FEParamGetCotizacionCompleted.
        Me.InvokeAsync("FEParamGetCotizacion", New Object() {Auth, MonId}, Me.FEParamGetCotizacionOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetCotizacionOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetCotizacionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetCotizacionCompleted(Me, New FEParamGetCotizacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This one and the FEParamGet... operations that follow differ only in name and return type;
    ''' each sends the single Auth argument.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposTributos", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposTributos(ByVal Auth As FEAuthRequest) As FETributoResponse
        ' One-element argument array; the reply's first result is cast to FETributoResponse.
        Dim results() As Object = Me.Invoke("FEParamGetTiposTributos", New Object() {Auth})
        Return CType(results(0),FETributoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposTributosAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposTributosAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposTributosAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposTributosOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposTributosOperationCompleted = AddressOf Me.OnFEParamGetTiposTributosOperationCompleted
        End If
        ' Completion is routed through OnFEParamGetTiposTributosOperationCompleted via the cached
        ' delegate.
        Me.InvokeAsync("FEParamGetTiposTributos", New Object() {Auth}, Me.FEParamGetTiposTributosOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposTributosOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposTributosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposTributosCompleted(Me, New FEParamGetTiposTributosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposMonedas", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposMonedas(ByVal Auth As FEAuthRequest) As MonedaResponse
        ' The reply is read as a MonedaResponse; the deserializer builds it from the response
        ' element in the binding namespace.
        Dim results() As Object = Me.Invoke("FEParamGetTiposMonedas", New Object() {Auth})
        Return CType(results(0),MonedaResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposMonedasAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposMonedasAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposMonedasAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposMonedasOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposMonedasOperationCompleted = AddressOf Me.OnFEParamGetTiposMonedasOperationCompleted
        End If
        ' Like the other one-argument async calls, only Auth is sent.
        Me.InvokeAsync("FEParamGetTiposMonedas", New Object() {Auth}, Me.FEParamGetTiposMonedasOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposMonedasOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposMonedasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposMonedasCompleted(Me, New FEParamGetTiposMonedasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposIva", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposIva(ByVal Auth As FEAuthRequest) As IvaTipoResponse
        ' The cast to IvaTipoResponse throws InvalidCastException if the first result is of
        ' another type.
        Dim results() As Object = Me.Invoke("FEParamGetTiposIva", New Object() {Auth})
        Return CType(results(0),IvaTipoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposIvaAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposIvaAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposIvaAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposIvaOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposIvaOperationCompleted = AddressOf Me.OnFEParamGetTiposIvaOperationCompleted
        End If
        ' The delegate is bound lazily on first use and kept in
        ' FEParamGetTiposIvaOperationCompleted.
        Me.InvokeAsync("FEParamGetTiposIva", New Object() {Auth}, Me.FEParamGetTiposIvaOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposIvaOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposIvaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposIvaCompleted(Me, New FEParamGetTiposIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposOpcional", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposOpcional(ByVal Auth As FEAuthRequest) As OpcionalTipoResponse
        ' Invoke blocks the calling thread for the whole round trip.
        Dim results() As Object = Me.Invoke("FEParamGetTiposOpcional", New Object() {Auth})
        Return CType(results(0),OpcionalTipoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposOpcionalAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposOpcionalAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposOpcionalAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposOpcionalOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposOpcionalOperationCompleted = AddressOf Me.OnFEParamGetTiposOpcionalOperationCompleted
        End If
        ' The call is queued without blocking; the result comes only through
        ' FEParamGetTiposOpcionalCompleted.
        Me.InvokeAsync("FEParamGetTiposOpcional", New Object() {Auth}, Me.FEParamGetTiposOpcionalOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposOpcionalOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposOpcionalCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposOpcionalCompleted(Me, New FEParamGetTiposOpcionalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposConcepto", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposConcepto(ByVal Auth As FEAuthRequest) As ConceptoTipoResponse
        ' The response is cast to ConceptoTipoResponse.
        Dim results() As Object = Me.Invoke("FEParamGetTiposConcepto", New Object() {Auth})
        Return CType(results(0),ConceptoTipoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposConceptoAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposConceptoAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposConceptoAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposConceptoOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposConceptoOperationCompleted = AddressOf Me.OnFEParamGetTiposConceptoOperationCompleted
        End If
        ' Reuses the callback cached in FEParamGetTiposConceptoOperationCompleted on every later
        ' call.
        Me.InvokeAsync("FEParamGetTiposConcepto", New Object() {Auth}, Me.FEParamGetTiposConceptoOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposConceptoOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposConceptoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposConceptoCompleted(Me, New FEParamGetTiposConceptoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetPtosVenta", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetPtosVenta(ByVal Auth As FEAuthRequest) As FEPtoVentaResponse
        ' The response is cast to FEPtoVentaResponse.
        Dim results() As Object = Me.Invoke("FEParamGetPtosVenta", New Object() {Auth})
        Return CType(results(0),FEPtoVentaResponse)
    End Function
    
    Public Overloads Sub FEParamGetPtosVentaAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetPtosVentaAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetPtosVentaAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetPtosVentaOperationCompleted Is Nothing) Then
            Me.FEParamGetPtosVentaOperationCompleted = AddressOf Me.OnFEParamGetPtosVentaOperationCompleted
        End If
        ' A cancelled call still reaches the completion handler, with Cancelled set in the args.
        Me.InvokeAsync("FEParamGetPtosVenta", New Object() {Auth}, Me.FEParamGetPtosVentaOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetPtosVentaOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetPtosVentaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetPtosVentaCompleted(Me, New FEParamGetPtosVentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposCbte", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposCbte(ByVal Auth As FEAuthRequest) As CbteTipoResponse
        ' The response is cast to CbteTipoResponse.
        Dim results() As Object = Me.Invoke("FEParamGetTiposCbte", New Object() {Auth})
        Return CType(results(0),CbteTipoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposCbteAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposCbteAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposCbteAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposCbteOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposCbteOperationCompleted = AddressOf Me.OnFEParamGetTiposCbteOperationCompleted
        End If
        ' userState is what CancelAsync later matches to cancel this call alone.
        Me.InvokeAsync("FEParamGetTiposCbte", New Object() {Auth}, Me.FEParamGetTiposCbteOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposCbteOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposCbteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposCbteCompleted(Me, New FEParamGetTiposCbteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposDoc", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposDoc(ByVal Auth As FEAuthRequest) As DocTipoResponse
        ' The response is cast to DocTipoResponse.
        Dim results() As Object = Me.Invoke("FEParamGetTiposDoc", New Object() {Auth})
        Return CType(results(0),DocTipoResponse)
    End Function
    
    Public Overloads Sub FEParamGetTiposDocAsync(ByVal Auth As FEAuthRequest)
        Me.FEParamGetTiposDocAsync(Auth, Nothing)
    End Sub
    
    Public Overloads Sub FEParamGetTiposDocAsync(ByVal Auth As FEAuthRequest, ByVal userState As Object)
        If (Me.FEParamGetTiposDocOperationCompleted Is Nothing) Then
            Me.FEParamGetTiposDocOperationCompleted = AddressOf Me.OnFEParamGetTiposDocOperationCompleted
        End If
        ' The completed event receives the same args fields as every other async operation in this
        ' class.
        Me.InvokeAsync("FEParamGetTiposDoc", New Object() {Auth}, Me.FEParamGetTiposDocOperationCompleted, userState)
    End Sub
    
    Private Sub OnFEParamGetTiposDocOperationCompleted(ByVal arg As Object)
        If (Not (Me.FEParamGetTiposDocCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FEParamGetTiposDocCompleted(Me, New FEParamGetTiposDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation has a blocking form only here: it has no Async overloads, completion field or
    ''' event, so callers must run it on their own thread if they need it off the UI thread.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FEParamGetTiposPaises", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FEParamGetTiposPaises(ByVal Auth As FEAuthRequest) As FEPaisResponse
        ' One-element argument array; the first result is cast to FEPaisResponse.
        Dim results() As Object = Me.Invoke("FEParamGetTiposPaises", New Object() {Auth})
        Return CType(results(0),FEPaisResponse)
    End Function
    
    ''' <summary>
    ''' Exposes the base class's CancelAsync publicly; it cancels the pending call started with this
    ''' userState, and that call's completed event then reports Cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an endpoint counts as local, which drives the automatic credential handling
    ''' in the constructor and the Url setter.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A Nothing URL is treated as not local, so the constructor and the Url setter can run
        ' this test before any URL has been stored.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' Any other string must parse as an absolute URI; otherwise the Uri constructor throws,
        ' and that exception escapes from the constructor or the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
End Namespace
