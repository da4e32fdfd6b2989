' Data classes and async-completion types for a SOAP verification service, with completion
' delegates for several other client namespaces. XmlSerializer turns each public property into an
' element, using the XmlType namespace on every data class. A request carries CmpDatos, which may
' hold an array of Opcional id/value pairs. Each lookup reply has the same three parts: a
' ResultGet array of one item type, plus Errors (Err) and Events (Evt) arrays. For calls started
' asynchronously, each CompletedEventArgs class keeps the reply's object array and returns element
' 0, cast to the reply type. Each delegate gives the handler signature for one of those completion
' events.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WS_Verifica_CPB
    
    ''' <summary>
    ''' Holds the voucher fields sent for verification. XmlType puts the element names in the
    ''' service's schema namespace, so a changed namespace would make the server reject or ignore
    ''' the payload. Serializable allows other serializers to copy the object. DebuggerStepThrough
    ''' makes the debugger step over the trivial accessors below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CmpDatos
        Inherits Object
        
        ''' <summary>
        ''' Kept as a String, so nothing on this side checks its content. Whatever text is assigned
        ''' is written into the request unchanged.
        ''' </summary>
        Private cbteModoField As String
        
        ''' <summary>
        ''' Declared as Long rather than Integer, so values above Integer's limit of 2,147,483,647
        ''' fit. With Integer, an eleven-digit number such as 20123456789 would overflow.
        ''' </summary>
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' This value-type field has no companion Specified flag, so XmlSerializer always writes
        ''' it. When left unset it is sent as 0 rather than omitted.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        ''' <summary>
        ''' Long, like CuitEmisor, so large sequence values such as 3,000,000,000 fit without
        ''' overflow. An unset value is serialized as 0.
        ''' </summary>
        Private cbteNroField As Long
        
        ''' <summary>
        ''' The date is held as text with no parsing or validation. The caller must supply it in the
        ''' exact format the service expects, because the serializer copies it as-is.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' Double is binary floating point, so a decimal amount such as 0.1 is stored
        ''' approximately. It is written as an xsd:double. Like the other value types here, it is
        ''' always emitted, as 0 when unset.
        ''' </summary>
        Private impTotalField As Double
        
        ''' <summary>
        ''' Reference-type strings left as Nothing are left out of the XML entirely. They are not
        ''' sent as empty elements.
        ''' </summary>
        Private codAutorizacionField As String
        
        Private docTipoReceptorField As String
        
        Private docNroReceptorField As String
        
        ''' <summary>
        ''' Serialized as an Opcionales wrapper element with one Opcional child per array item.
        ''' Nothing omits the wrapper, while a zero-length array produces an empty wrapper. Items
        ''' keep array order.
        ''' </summary>
        Private opcionalesField As Opcional()
        
        ''' <summary>
        ''' Each property below is a plain pass-through to its backing field, with no validation or
        ''' conversion. Any value assigned reaches the XML unchanged.
        ''' </summary>
        Public Property CbteModo() As String
            Get
                Return Me.cbteModoField
            End Get
            Set
                Me.cbteModoField = value
            End Set
        End Property
        
        Public Property CuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property CbteNro() As Long
            Get
                Return Me.cbteNroField
            End Get
            Set
                Me.cbteNroField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
        Public Property ImpTotal() As Double
            Get
                Return Me.impTotalField
            End Get
            Set
                Me.impTotalField = value
            End Set
        End Property
        
        Public Property CodAutorizacion() As String
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        Public Property DocTipoReceptor() As String
            Get
                Return Me.docTipoReceptorField
            End Get
            Set
                Me.docTipoReceptorField = value
            End Set
        End Property
        
        Public Property DocNroReceptor() As String
            Get
                Return Me.docNroReceptorField
            End Get
            Set
                Me.docNroReceptorField = value
            End Set
        End Property
        
        Public Property Opcionales() As Opcional()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Represents one id/value pair inside CmpDatos.Opcionales. Both parts are strings, so numeric
    ''' ids are kept as text and no type checking happens on either side of the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Opcional
        Inherits Object
        
        ''' <summary>
        ''' An id left as Nothing is dropped from the element, so the server receives an Opcional
        ''' with only a Valor child.
        ''' </summary>
        Private idField As String
        
        Private valorField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as Err (an integer code and a message). It is kept as its own type so
    ''' that replies can hold Events and Errors in separate arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Evt
        Inherits Object
        
        ''' <summary>
        ''' Integer, so deserialization fails if the reply carries a code that is not a valid int.
        ''' </summary>
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    ''' Used as the item type of every reply's Errors array. A reply can carry several of them, in
    ''' the order the server lists them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Err
        Inherits Object
        
        ''' <summary>
        ''' When the element is missing from the reply, the code is left at 0, because Integer
        ''' cannot be Nothing.
        ''' </summary>
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    ''' One entry of the list returned for the Opcional lookup. Its Id matches the kind of id placed
    ''' in Opcional.Id when building a request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class OpcionalTipo
        Inherits Object
        
        ''' <summary>
        ''' A String id, unlike CbteTipo.Id. Each type's Id must match its schema type for
        ''' deserialization to succeed.
        ''' </summary>
        Private idField As String
        
        Private descField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A reply wrapper. ResultGet, Errors and Events are each Nothing when the matching element is
    ''' absent. Code that indexes or loops over one of them without checking first throws
    ''' NullReferenceException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class OpcionalTipoResponse
        Inherits Object
        
        ''' <summary>
        ''' Holds the lookup results in server order. It can be non-empty even when Errors is also
        ''' set, because the three arrays are filled independently.
        ''' </summary>
        Private resultGetField As OpcionalTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As OpcionalTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Informational messages travel separately from Errors. A reply with Events but no Errors
        ''' is still a successful result.
        ''' </summary>
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the document-type lookup. It uses the same id/description pair as OpcionalTipo
    ''' but a different CLR type, so ResultGet arrays of the two cannot be mixed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DocTipo
        Inherits Object
        
        Private idField As String
        
        Private descField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The reply wrapper for the document-type lookup. It follows the same pattern as
    ''' OpcionalTipoResponse, where any of the three arrays may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DocTipoResponse
        Inherits Object
        
        Private resultGetField As DocTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As DocTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same name as the CmpDatos.CbteTipo property but is a separate class. Inside
    ''' CmpDatos, the name CbteTipo refers to the property, while elsewhere in this namespace it
    ''' refers to this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CbteTipo
        Inherits Object
        
        ''' <summary>
        ''' Integer, so when the reply is read, element text that is not a valid int makes
        ''' XmlSerializer throw InvalidOperationException.
        ''' </summary>
        Private idField As Integer
        
        Private descField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The reply wrapper for the voucher-type lookup. Its ResultGet items carry integer ids that
    ''' can be assigned directly to CmpDatos.CbteTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CbteTipoResponse
        Inherits Object
        
        Private resultGetField As CbteTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As CbteTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one entry of the modality lookup: a code, a description and a validity range. All
    ''' four values are strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class FacModTipo
        Inherits Object
        
        Private codField As String
        
        Private descField As String
        
        ''' <summary>
        ''' The range bounds are plain text. Comparing them with a date needs parsing by the caller,
        ''' and either bound may be Nothing when the reply leaves it out.
        ''' </summary>
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Cod() As String
            Get
                Return Me.codField
            End Get
            Set
                Me.codField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The reply wrapper for the modality lookup, with the same three-part shape. ResultGet items
    ''' supply the Cod values that correspond to CmpDatos.CbteModo strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2116.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class FacModTipoResponse
        Inherits Object
        
        Private resultGetField As FacModTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As FacModTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Passed to the completion handler of an asynchronous modality lookup. It inherits Error,
    ''' Cancelled and UserState from AsyncCompletedEventArgs, and adds a typed Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobantesModalidadConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw output array from the web-service call. Element 0 is the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build one. The base class stores the
        ''' exception, the cancel flag and the caller's state token.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FacModTipoResponse
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled. In both cases the results array
                ' is never touched, even if it is Nothing.
                Me.RaiseExceptionIfNecessary
                ' A direct cast of element 0. It throws InvalidCastException if that object is of
                ' another type, and returns Nothing if the reply carried no body.
                Return CType(Me.results(0),FacModTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the voucher-type lookup. Result is read through the same checked
    ''' path, so reading it after a failure throws instead of returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobantesTipoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result before checking e.Error rethrows the failure inside the handler. Handlers
        ''' usually test Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As CbteTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CbteTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the document-type lookup. UserState returns whatever token was
    ''' passed when the call started, so concurrent calls can be told apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DocumentosTipoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the DocTipoResponse found at index 0 once the base class confirms there was no
        ''' error and no cancellation.
        ''' </summary>
        Public ReadOnly Property Result() As DocTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the Opcional lookup. They follow the same store-then-unwrap pattern
    ''' as the other CompletedEventArgs classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpcionalesTipoConsultarCompletedEventArgs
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
    ''' Completion arguments for the verification call itself. Result gives the CmpResponse for the
    ''' CmpDatos that was submitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobanteConstatarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Even when this succeeds, the returned reply may still report problems. Any Errors it
        ''' carries are separate from the exception checked here.
        ''' </summary>
        Public ReadOnly Property Result() As CmpResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CmpResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the connectivity check. Its Result is unwrapped through the same
    ''' index-0 cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobanteDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on failure or cancellation before the cast, so a returned value means the call
        ''' itself completed.
        ''' </summary>
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
End Namespace

Namespace WS_Autentica

    ''' <summary>
    ''' The handler signature for the login call's completion event. The sender is the client
    ''' object, and e carries the typed result or the error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub loginCmsCompletedEventHandler(ByVal sender As Object, ByVal e As loginCmsCompletedEventArgs)

End Namespace

Namespace WS_Consulta_CUIT

    ''' <summary>
    ''' The handler signatures for the two calls of this client. Each receives its own
    ''' CompletedEventArgs type, so handlers for different calls cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub getPersonaCompletedEventHandler(ByVal sender As Object, ByVal e As getPersonaCompletedEventArgs)

End Namespace

Namespace WS_FE

    ''' <summary>
    ''' Each delegate in this namespace pairs one service operation with its CompletedEventArgs
    ''' type. A handler attached to an event must match that operation's signature exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAEAConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEAConsultarCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAEARegInformativoCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEARegInformativoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAEASinMovimientoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoConsultarCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAEASinMovimientoInformarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoInformarCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAEASolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASolicitarCompletedEventArgs)

    ''' <summary>
    ''' The handler signature for the completion of a single-request authorization call. Its event
    ''' arguments carry either the reply or the exception raised during the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECAESolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAESolicitarCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECompConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECompConsultarCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECompTotXRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FECompTotXRequestCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FECompUltimoAutorizadoCompletedEventHandler(ByVal sender As Object, ByVal e As FECompUltimoAutorizadoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEDummyCompletedEventHandler(ByVal sender As Object, ByVal e As FEDummyCompletedEventArgs)

    ''' <summary>
    ''' The handler signature for a parameter lookup. Like the other FEParamGet delegates, it
    ''' differs only in the event-argument type it receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetCotizacionCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetCotizacionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetPtosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetPtosVentaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposCbteCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposCbteCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposConceptoCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposConceptoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposDocCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposDocCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposIvaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposIvaCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposMonedasCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposOpcionalCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposOpcionalCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposPaisesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub FEParamGetTiposTributosCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposTributosCompletedEventArgs)

End Namespace

Namespace WS_Verifica_CPB

    ''' <summary>
    ''' The handler signatures for the six asynchronous operations of this namespace. Each one
    ''' matches a CompletedEventArgs class defined above, whose Result casts element 0 of the call's
    ''' output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ComprobanteConstatarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteConstatarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ComprobanteDummyCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteDummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ComprobantesModalidadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesModalidadConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ComprobantesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesTipoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub DocumentosTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As DocumentosTipoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' A handler receives OpcionalesTipoConsultarCompletedEventArgs. Reading its Result gives an
    ''' OpcionalTipoResponse or rethrows the call's failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub OpcionalesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As OpcionalesTipoConsultarCompletedEventArgs)

End Namespace
