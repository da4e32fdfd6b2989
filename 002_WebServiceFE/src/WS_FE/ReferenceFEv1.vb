' Carries the values of XML web service replies as plain classes that XmlSerializer fills from, or
' writes to, XML elements in a single shared namespace. Each class keeps private fields behind
' public read/write properties with no checks, so what the XML holds is exactly what callers see.
' The response classes nest the smaller types as arrays: PtoVenta, TributoTipo, OpcionalTipo,
' IvaTipo and Moneda lists sit under ResultGet, and most response classes also carry Errors and
' Events arrays. An asynchronous call's outcome reaches callers through
' FEParamGetTiposTributosCompletedEventArgs, whose Result property throws before handing back a
' FETributoResponse if the call failed or was cancelled.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WS_FE

''' <summary>
''' The XmlType namespace must match the one the service uses, or deserialized elements will not
''' bind to these properties and stay at their defaults. DebuggerStepThrough makes the debugger step
''' over these accessors, and Serializable lets runtime serialization copy the private fields.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class FEPtoVentaResponse
    
    ''' <summary>
    ''' Holds the list under ResultGet; stays Nothing when the reply has no such element, so callers
    ''' should test for Nothing before looping.
    ''' </summary>
    Private resultGetField() As PtoVenta
    
    ''' <summary>
    ''' Errors and Events are separate arrays; either can be Nothing on its own, and an empty reply
    ''' leaves both Nothing rather than zero-length.
    ''' </summary>
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
    ''' <summary>
    ''' The property name is the element name XmlSerializer matches, so renaming it changes the XML
    ''' mapping.
    ''' </summary>
    Public Property ResultGet() As PtoVenta()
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
''' Unlike the list replies, this one returns three scalar values next to the Errors and Events
''' arrays.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class FERecuperaLastCbteResponse
    
    ''' <summary>
    ''' Integer fields default to 0 when the element is absent, so a 0 here cannot be told apart
    ''' from a missing value without checking Errors.
    ''' </summary>
    Private ptoVtaField As Integer
    
    Private cbteTipoField As Integer
    
    ''' <summary>
    ''' Read as a 32-bit Integer; an incoming value beyond 2147483647 makes deserialization fail
    ''' rather than wrap.
    ''' </summary>
    Private cbteNroField As Integer
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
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
    
    Public Property CbteNro() As Integer
        Get
            Return Me.cbteNroField
        End Get
        Set
            Me.cbteNroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same Errors/Events pair as the other response classes, so shared handling code can read them
    ''' the same way.
    ''' </summary>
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
''' Same three-part layout as FEPtoVentaResponse, with TributoTipo items in ResultGet; it is the
''' type FEParamGetTiposTributosCompletedEventArgs.Result hands back.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class FETributoResponse
    
    Private resultGetField() As TributoTipo
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
    Public Property ResultGet() As TributoTipo()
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
''' Shares its four string fields with IvaTipo and Moneda but is a distinct type, so an array of one
''' cannot be assigned to a property typed as another.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class OpcionalTipo
    
    Private idField As String
    
    Private descField As String
    
    ''' <summary>
    ''' FchDesde and FchHasta are kept as raw strings; nothing here parses or compares them, so any
    ''' date handling is left to the caller.
    ''' </summary>
    Private fchDesdeField As String
    
    Private fchHastaField As String
    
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
''' Wraps an OpcionalTipo array with the usual Errors and Events arrays.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class OpcionalTipoResponse
    
    Private resultGetField() As OpcionalTipo
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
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
''' Pairs an Id with a Valor, both strings, with no link to OpcionalTipo beyond what callers build
''' themselves.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class Opcional
    
    Private idField As String
    
    ''' <summary>
    ''' Stored as text even when it holds a number, so any numeric meaning must be parsed by the
    ''' caller.
    ''' </summary>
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
''' Same Id, Desc, FchDesde and FchHasta layout as OpcionalTipo and Moneda.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class IvaTipo
    
    Private idField As String
    
    Private descField As String
    
    Private fchDesdeField As String
    
    Private fchHastaField As String
    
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
''' Wraps an IvaTipo array; an absent ResultGet element leaves the array Nothing, not empty.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class IvaTipoResponse
    
    Private resultGetField() As IvaTipo
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
    Public Property ResultGet() As IvaTipo()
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
''' Id is a string here, so values keep any leading zeros or letters the service sends.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class Moneda
    
    Private idField As String
    
    Private descField As String
    
    Private fchDesdeField As String
    
    Private fchHastaField As String
    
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
''' Wraps a Moneda array with Errors and Events, in the same layout as the other list replies.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class MonedaResponse
    
    Private resultGetField() As Moneda
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
    Public Property ResultGet() As Moneda()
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
''' Only Nro is numeric; the other three fields are kept as the strings the XML carries.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class PtoVenta
    
    ''' <summary>
    ''' Short limits Nro to -32768 through 32767; a larger incoming value fails deserialization, and
    ''' a missing element leaves 0.
    ''' </summary>
    Private nroField As Short
    
    Private emisionTipoField As String
    
    ''' <summary>
    ''' Kept as a string, so any yes/no meaning must be checked by string comparison in calling
    ''' code.
    ''' </summary>
    Private bloqueadoField As String
    
    Private fchBajaField As String
    
    Public Property Nro() As Short
        Get
            Return Me.nroField
        End Get
        Set
            Me.nroField = value
        End Set
    End Property
    
    Public Property EmisionTipo() As String
        Get
            Return Me.emisionTipoField
        End Get
        Set
            Me.emisionTipoField = value
        End Set
    End Property
    
    Public Property Bloqueado() As String
        Get
            Return Me.bloqueadoField
        End Get
        Set
            Me.bloqueadoField = value
        End Set
    End Property
    
    Public Property FchBaja() As String
        Get
            Return Me.fchBajaField
        End Get
        Set
            Me.fchBajaField = value
        End Set
    End Property
End Class

''' <summary>
''' A code and message pair; Code defaults to 0 and Msg to Nothing when their elements are absent.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class Obs
    
    ''' <summary>
    ''' A 32-bit integer, so codes must fit the Integer range to deserialize.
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
''' Returns one Integer value plus the Errors and Events arrays, with no ResultGet list.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
Public Class FERegXReqResponse
    
    ''' <summary>
    ''' Defaults to 0 when the element is absent, so a zero may mean no value; Errors should be
    ''' checked first.
    ''' </summary>
    Private regXReqField As Integer
    
    Private errorsField() As Err
    
    Private eventsField() As Evt
    
    Public Property RegXReq() As Integer
        Get
            Return Me.regXReqField
        End Get
        Set
            Me.regXReqField = value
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
''' Passed to the completion event of an asynchronous call; unlike the classes above it carries no
''' XML attributes because it is never serialized.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FEParamGetTiposTributosCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw return values of the asynchronous call; only index 0 is read, by Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend keeps construction inside the assembly, so only code there can build these arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class stores the exception, cancel flag and user state that
        ' RaiseExceptionIfNecessary checks later.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Reading Result on a failed or cancelled call throws instead of returning, so handlers should
    ''' check Error and Cancelled first.
    ''' </summary>
    Public ReadOnly Property Result() As FETributoResponse
        Get
            ' AsyncCompletedEventArgs throws here when Cancelled is True or Error is set, so the
            ' cast below runs only after a completed call.
            Me.RaiseExceptionIfNecessary
            ' Assumes results holds at least one element, with the reply at index 0; with Option
            ' Strict Off, CType still throws InvalidCastException if that element is some other
            ' type.
            Return CType(Me.results(0),FETributoResponse)
        End Get
    End Property
End Class
End Namespace
