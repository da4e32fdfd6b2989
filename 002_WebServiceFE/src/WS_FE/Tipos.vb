Namespace WS_FE
    
    ''' <summary>
    ''' Carries three credential values that are sent together. Each property only stores and
    ''' returns its backing field, with no checks, so a Nothing Token or Sign, or a Cuit left at 0,
    ''' passes through unchanged to the serializer. XmlSerializer writes each public read/write
    ''' property as a child element named after the property, in the XML namespace given by the
    ''' XmlType attribute. Stepping into these accessors in the debugger skips them because of
    ''' DebuggerStepThrough.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEAuthRequest
        
        ''' <summary>
        ''' Starts as Nothing. When a String property is Nothing, XmlSerializer leaves its element
        ''' out, while an empty string produces an empty element. The two cases therefore reach the
        ''' wire differently.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Same Nothing-versus-empty rule as the token field. The value is held and returned
        ''' exactly as assigned.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' A Long value type can never be Nothing, so a new instance reports 0 and that 0 is always
        ''' serialized. The type keeps no separate flag to tell an unset value from a real zero.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' The property name, not the private field name, fixes the XML element name. Renaming the
        ''' property changes the XML contract, while renaming the field changes only formatter-based
        ''' serialization enabled by Serializable.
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
        ''' Long gives a 64-bit signed range. Values above Integer.MaxValue (2147483647) fit here,
        ''' and assigning them into an Integer elsewhere would throw OverflowException.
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
    ''' Holds three Integer header values, all defaulting to 0. FECAECabRequest inherits from it and
    ''' adds nothing, so every header member that request uses lives here.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECabRequest
        
        ''' <summary>
        ''' Stored on its own. Nothing in these types ties it to the length of
        ''' FECAERequest.FeDetReq, so setting one never updates the other. For example, three detail
        ''' entries with CantReg left at 0 serialize exactly that way.
        ''' </summary>
        Private cantRegField As Integer
        
        ''' <summary>
        ''' Plain Integer with no range check. Any Int32 value, including negatives, is stored and
        ''' serialized as assigned.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        ''' <summary>
        ''' Each setter overwrites its field directly. The last value assigned is the one
        ''' serialized, and no event or validation runs on change.
        ''' </summary>
        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set
                Me.cantRegField = value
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
    End Class
    
    ''' <summary>
    ''' Adds no members. It differs from FECabRequest only in its XML type name, which is the class
    ''' name because XmlType gives no TypeName. It is also the declared type of
    ''' FECAERequest.FeCabReq, so that property accepts this subclass and not a bare FECabRequest.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabRequest
        Inherits FECabRequest
    End Class
    
    ''' <summary>
    ''' Holds one detail entry of twenty members. Numeric ones default to 0, and strings and arrays
    ''' default to Nothing. FECAEDetRequest derives from it, and FECompConsResponse derives from
    ''' that, so a member added here also appears in every query result.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEDetRequest
        
        ''' <summary>
        ''' Integer with no allowed-value list in this code. Any Int32 is accepted and sent
        ''' unchanged.
        ''' </summary>
        Private conceptoField As Integer
        
        Private docTipoField As Integer
        
        ''' <summary>
        ''' Long for a 64-bit range. Like the other numbers in this class it is always written, even
        ''' when left at 0.
        ''' </summary>
        Private docNroField As Long
        
        ''' <summary>
        ''' Stored separately from the end value. No check keeps start at or below end, so a start
        ''' of 10 with an end of 5 is held and serialized as given.
        ''' </summary>
        Private cbteDesdeField As Long
        
        Private cbteHastaField As Long
        
        ''' <summary>
        ''' The date is kept as plain text and never parsed or format-checked here. Whatever string
        ''' is assigned is sent verbatim, and Nothing omits the element.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' None of the amount fields is computed from the others here. For example, setting ImpNeto
        ''' to 100 and ImpIVA to 21 leaves ImpTotal at 0 until the caller assigns it.
        ''' </summary>
        Private impTotalField As Double
        
        ''' <summary>
        ''' Independent Double with default 0. It is always serialized, even when never assigned.
        ''' </summary>
        Private impTotConcField As Double
        
        Private impNetoField As Double
        
        Private impOpExField As Double
        
        Private impTribField As Double
        
        Private impIVAField As Double
        
        ''' <summary>
        ''' The service date strings are held as text with no format check, and no ordering between
        ''' the start and end values is enforced. Either may be Nothing, which drops its element.
        ''' </summary>
        Private fchServDesdeField As String
        
        Private fchServHastaField As String
        
        ''' <summary>
        ''' Text date with the same Nothing-omits-the-element rule as the other date strings.
        ''' </summary>
        Private fchVtoPagoField As String
        
        ''' <summary>
        ''' The code is stored as text, and no lookup against any list happens here.
        ''' </summary>
        Private monIdField As String
        
        ''' <summary>
        ''' Defaults to 0 and is not derived from MonId or anything else. It is always written, so
        ''' an unassigned rate goes out as 0.
        ''' </summary>
        Private monCotizField As Double
        
        ''' <summary>
        ''' Nothing by default, which means no element is written. A zero-length array produces an
        ''' empty wrapper element instead. Each item is written as an element named after its type,
        ''' here CbteAsoc.
        ''' </summary>
        Private cbtesAsocField() As CbteAsoc
        
        ''' <summary>
        ''' Same array rules as the associated-reference list. A Nothing entry inside a non-empty
        ''' array is skipped when written.
        ''' </summary>
        Private tributosField() As Tributo
        
        ''' <summary>
        ''' Array of AlicIva with the same Nothing-versus-empty behaviour. The class does not check
        ''' whether its items agree with ImpIVA.
        ''' </summary>
        Private ivaField() As AlicIva
        
        Public Property Concepto() As Integer
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        Public Property CbteDesde() As Long
            Get
                Return Me.cbteDesdeField
            End Get
            Set
                Me.cbteDesdeField = value
            End Set
        End Property
        
        Public Property CbteHasta() As Long
            Get
                Return Me.cbteHastaField
            End Get
            Set
                Me.cbteHastaField = value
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
        
        Public Property ImpTotConc() As Double
            Get
                Return Me.impTotConcField
            End Get
            Set
                Me.impTotConcField = value
            End Set
        End Property
        
        Public Property ImpNeto() As Double
            Get
                Return Me.impNetoField
            End Get
            Set
                Me.impNetoField = value
            End Set
        End Property
        
        Public Property ImpOpEx() As Double
            Get
                Return Me.impOpExField
            End Get
            Set
                Me.impOpExField = value
            End Set
        End Property
        
        Public Property ImpTrib() As Double
            Get
                Return Me.impTribField
            End Get
            Set
                Me.impTribField = value
            End Set
        End Property
        
        Public Property ImpIVA() As Double
            Get
                Return Me.impIVAField
            End Get
            Set
                Me.impIVAField = value
            End Set
        End Property
        
        Public Property FchServDesde() As String
            Get
                Return Me.fchServDesdeField
            End Get
            Set
                Me.fchServDesdeField = value
            End Set
        End Property
        
        Public Property FchServHasta() As String
            Get
                Return Me.fchServHastaField
            End Get
            Set
                Me.fchServHastaField = value
            End Set
        End Property
        
        Public Property FchVtoPago() As String
            Get
                Return Me.fchVtoPagoField
            End Get
            Set
                Me.fchVtoPagoField = value
            End Set
        End Property
        
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set
                Me.monIdField = value
            End Set
        End Property
        
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set
                Me.monCotizField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored array reference itself, not a copy. Changing an element of the
        ''' returned array changes this object's data, and assigning a new array replaces the
        ''' reference outright.
        ''' </summary>
        Public Property CbtesAsoc() As CbteAsoc()
            Get
                Return Me.cbtesAsocField
            End Get
            Set
                Me.cbtesAsocField = value
            End Set
        End Property
        
        Public Property Tributos() As Tributo()
            Get
                Return Me.tributosField
            End Get
            Set
                Me.tributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same shared-reference behaviour as the other array properties. A caller keeping the
        ''' array after assigning it still sees later edits made through this property.
        ''' </summary>
        Public Property Iva() As AlicIva()
            Get
                Return Me.ivaField
            End Get
            Set
                Me.ivaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members. It is the element type of FECAERequest.FeDetReq and the base class of
    ''' FECompConsResponse.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEDetRequest
        Inherits FEDetRequest
    End Class
    
    ''' <summary>
    ''' Holds three numbers, Integer Tipo and PtoVta and Long Nro, all defaulting to 0 with no
    ''' validation. Each instance inside FEDetRequest.CbtesAsoc serializes as its own element.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteAsoc
        
        Private tipoField As Integer
        
        Private ptoVtaField As Integer
        
        Private nroField As Long
        
        Public Property Tipo() As Integer
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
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
        
        Public Property Nro() As Long
            Get
                Return Me.nroField
            End Get
            Set
                Me.nroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds an Id, a description and three Doubles. The Id is Short here, while AlicIva.Id is
    ''' Integer, so the two ranges differ.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Tributo
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Converting an Integer of 40000 to assign here throws
        ''' OverflowException, while 300 fits.
        ''' </summary>
        Private idField As Short
        
        Private descField As String
        
        Private baseImpField As Double
        
        ''' <summary>
        ''' Not applied to the base anywhere in this code. BaseImp 1000 with Alic 3 does not make
        ''' Importe 30 unless the caller assigns it.
        ''' </summary>
        Private alicField As Double
        
        Private importeField As Double
        
        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text that may be Nothing, in which case it is omitted when serialized.
        ''' </summary>
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property BaseImp() As Double
            Get
                Return Me.baseImpField
            End Get
            Set
                Me.baseImpField = value
            End Set
        End Property
        
        Public Property Alic() As Double
            Get
                Return Me.alicField
            End Get
            Set
                Me.alicField = value
            End Set
        End Property
        
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three values with an Integer Id. As with Tributo, Importe is never computed from
    ''' BaseImp here.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class AlicIva
        
        ''' <summary>
        ''' Integer range, unlike the Short Id in Tributo and TributoTipo.
        ''' </summary>
        Private idField As Integer
        
        Private baseImpField As Double
        
        Private importeField As Double
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property BaseImp() As Double
            Get
                Return Me.baseImpField
            End Get
            Set
                Me.baseImpField = value
            End Set
        End Property
        
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs one header with an array of detail entries. Nothing links the two: FeCabReq may be
    ''' Nothing and FeDetReq may be Nothing or empty, and serialization simply writes whatever is
    ''' present.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAERequest
        
        ''' <summary>
        ''' Typed as the subclass, so only a FECAECabRequest instance can be stored.
        ''' </summary>
        Private feCabReqField As FECAECabRequest
        
        ''' <summary>
        ''' Items serialize in array order, and a Nothing item is skipped. The header count is not
        ''' adjusted when items are added or removed.
        ''' </summary>
        Private feDetReqField() As FECAEDetRequest
        
        Public Property FeCabReq() As FECAECabRequest
            Get
                Return Me.feCabReqField
            End Get
            Set
                Me.feCabReqField = value
            End Set
        End Property
        
        Public Property FeDetReq() As FECAEDetRequest()
            Get
                Return Me.feDetReqField
            End Get
            Set
                Me.feDetReqField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds header values read back from a reply. After deserialization, a missing element leaves
    ''' numeric members at 0 and string members at Nothing. FECAECabResponse inherits from it
    ''' without adding anything.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECabResponse
        
        ''' <summary>
        ''' Long like FEAuthRequest.Cuit, but the two are separate fields, and nothing copies one
        ''' into the other.
        ''' </summary>
        Private cuitField As Long
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        ''' <summary>
        ''' Text kept as received, never parsed into a date here.
        ''' </summary>
        Private fchProcesoField As String
        
        Private cantRegField As Integer
        
        ''' <summary>
        ''' Nothing in these types interprets this text. Code reading it compares the string itself
        ''' and has to allow for Nothing when the element was absent.
        ''' </summary>
        Private resultadoField As String
        
        ''' <summary>
        ''' Plain string with the same absent-means-Nothing rule.
        ''' </summary>
        Private reprocesoField As String
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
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
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set
                Me.cantRegField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Reproceso() As String
            Get
                Return Me.reprocesoField
            End Get
            Set
                Me.reprocesoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members. It exists as the declared type of FECAEResponse.FeCabResp.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabResponse
        Inherits FECabResponse
    End Class
    
    ''' <summary>
    ''' Repeats the first six members of FEDetRequest under the same names but does not inherit from
    ''' it. A change to one class is not reflected in the other, and instances cannot be assigned
    ''' across.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEDetResponse
        
        Private conceptoField As Integer
        
        Private docTipoField As Integer
        
        Private docNroField As Long
        
        Private cbteDesdeField As Long
        
        Private cbteHastaField As Long
        
        Private cbteFchField As String
        
        ''' <summary>
        ''' Text result per entry. It is not checked against the header Resultado, so the two may
        ''' differ.
        ''' </summary>
        Private resultadoField As String
        
        ''' <summary>
        ''' Nothing when the reply had no such element. Code reading it needs a Nothing check before
        ''' iterating.
        ''' </summary>
        Private observacionesField() As Obs
        
        Public Property Concepto() As Integer
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        Public Property CbteDesde() As Long
            Get
                Return Me.cbteDesdeField
            End Get
            Set
                Me.cbteDesdeField = value
            End Set
        End Property
        
        Public Property CbteHasta() As Long
            Get
                Return Me.cbteHastaField
            End Get
            Set
                Me.cbteHastaField = value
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
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extends the detail reply with two strings. XmlSerializer writes base-class members before
    ''' derived ones, so these come after Observaciones in the output.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEDetResponse
        Inherits FEDetResponse
        
        ''' <summary>
        ''' Both strings stay Nothing when the reply lacks them. The expiry value is text, not a
        ''' parsed date.
        ''' </summary>
        Private cAEField As String
        
        Private cAEFchVtoField As String
        
        Public Property CAE() As String
            Get
                Return Me.cAEField
            End Get
            Set
                Me.cAEField = value
            End Set
        End Property
        
        Public Property CAEFchVto() As String
            Get
                Return Me.cAEFchVtoField
            End Get
            Set
                Me.cAEFchVtoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the result of a submission: one header, an array of details, and the Events and Errors
    ''' arrays. Any of the four can be Nothing after deserialization when its element is absent.
    ''' Each needs a check before it is read or indexed.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEResponse
        
        Private feCabRespField As FECAECabResponse
        
        ''' <summary>
        ''' Reply details are in the order received. Nothing here matches them back to the
        ''' FECAERequest.FeDetReq entries, so any pairing is up to the caller.
        ''' </summary>
        Private feDetRespField() As FECAEDetResponse
        
        ''' <summary>
        ''' Declared before Errors here, while the other result wrappers declare Errors first.
        ''' Without explicit Order settings, XmlSerializer writes elements in the member order it
        ''' reflects, so moving these properties can change the emitted sequence.
        ''' </summary>
        Private eventsField() As Evt
        
        ''' <summary>
        ''' Separate from Events. Both arrays can be filled, both empty, or both Nothing in the same
        ''' reply.
        ''' </summary>
        Private errorsField() As Err
        
        Public Property FeCabResp() As FECAECabResponse
            Get
                Return Me.feCabRespField
            End Get
            Set
                Me.feCabRespField = value
            End Set
        End Property
        
        Public Property FeDetResp() As FECAEDetResponse()
            Get
                Return Me.feDetRespField
            End Get
            Set
                Me.feDetRespField = value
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
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A code and message pair. Its shape matches Evt, but it is a separate type, so arrays of each
    ''' serialize under their own item element names and are not interchangeable.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Err
        
        ''' <summary>
        ''' Integer code that defaults to 0, so a 0 cannot be told apart from an absent element.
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
    ''' Same two members as Err but a distinct type. An Err instance cannot be put into an Events
    ''' array.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Evt
        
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
    ''' Holds the three values used to look up one entry. Its member order is CbteTipo, CbteNro,
    ''' PtoVta, unlike FECabRequest, so XML output order differs between the two.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsultaReq
        
        Private cbteTipoField As Integer
        
        ''' <summary>
        ''' Long, matching the Long CbteDesde and CbteHasta members of the detail classes.
        ''' </summary>
        Private cbteNroField As Long
        
        Private ptoVtaField As Integer
        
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
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a single result object rather than an array, plus Errors and Events. ResultGet is
    ''' Nothing when the reply has no result element.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsultaResponse
        
        ''' <summary>
        ''' Typed as FECompConsResponse, which carries the full detail-request member set plus
        ''' result fields.
        ''' </summary>
        Private resultGetField As FECompConsResponse
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        Public Property ResultGet() As FECompConsResponse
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
    ''' Inherits FECAEDetRequest, so it carries every FEDetRequest member (amounts, dates and the
    ''' three arrays) plus eight of its own. XmlSerializer writes the inherited members first.
    ''' PtoVta and CbteTipo are declared here because FEDetRequest has neither, and FECabRequest is
    ''' not in this inheritance chain.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsResponse
        Inherits FECAEDetRequest
        
        ''' <summary>
        ''' Same name as FEDetResponse.Resultado but a separate field in an unrelated class. Setting
        ''' one never affects the other.
        ''' </summary>
        Private resultadoField As String
        
        ''' <summary>
        ''' Text with no format check. It stays Nothing when the reply lacks it.
        ''' </summary>
        Private codAutorizacionField As String
        
        Private emisionTipoField As String
        
        ''' <summary>
        ''' Date values in this class are plain strings, like every date member in the namespace.
        ''' </summary>
        Private fchVtoField As String
        
        Private fchProcesoField As String
        
        ''' <summary>
        ''' Same name and element type as FEDetResponse.Observaciones but declared independently.
        ''' Code handling both has to read each class's own property.
        ''' </summary>
        Private observacionesField() As Obs
        
        ''' <summary>
        ''' Declared in this class rather than inherited. The default is 0, and the value is written
        ''' after all the inherited detail members.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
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
        
        Public Property EmisionTipo() As String
            Get
                Return Me.emisionTipoField
            End Get
            Set
                Me.emisionTipoField = value
            End Set
        End Property
        
        Public Property FchVto() As String
            Get
                Return Me.fchVtoField
            End Get
            Set
                Me.fchVtoField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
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
    End Class
    
    ''' <summary>
    ''' Holds three status strings and nothing else. Unlike the other replies, it has no Errors or
    ''' Events arrays, so a failed call cannot report through this type.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DummyResponse
        
        ''' <summary>
        ''' Held as text exactly as received, and no value is interpreted here.
        ''' </summary>
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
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
    ''' Wraps an array result with Errors and Events. ConceptoTipoResponse, DocTipoResponse and
    ''' FEPaisResponse use the same three-part shape, each with its own item type.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipoResponse
        
        ''' <summary>
        ''' Nothing when the result element is absent and zero-length when it is present but empty.
        ''' Both cases need handling before indexing.
        ''' </summary>
        Private resultGetField() As CbteTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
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
    ''' Holds an Integer Id, a description and two date strings. ConceptoTipo and DocTipo have the
    ''' same members, and TributoTipo differs only in its Short Id. Being separate classes, none can
    ''' be stored in another's result array.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipo
        
        Private idField As Integer
        
        Private descField As String
        
        ''' <summary>
        ''' The date range is stored as two strings. No comparison or parsing happens, so an end
        ''' before the start is kept as given.
        ''' </summary>
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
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
    ''' Result wrapper whose ResultGet is an array of ConceptoTipo, with the same Nothing and
    ''' empty-array rules as CbteTipoResponse.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipoResponse
        
        Private resultGetField() As ConceptoTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        Public Property ResultGet() As ConceptoTipo()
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
    ''' Same four members as CbteTipo under its own XML type name. Its Id is Integer.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipo
        
        Private idField As Integer
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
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
    ''' Result wrapper whose ResultGet is an array of DocTipo. Errors and Events behave as in the
    ''' other wrappers.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipoResponse
        
        Private resultGetField() As DocTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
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
    ''' Same four-member shape as CbteTipo. The two date strings are never parsed or compared.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipo
        
        Private idField As Integer
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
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
    ''' Same shape as CbteTipo except that Id is Short. An Id above 32767 cannot be stored and
    ''' throws OverflowException on conversion.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class TributoTipo
        
        Private idField As Short
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As Short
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
    ''' Wraps a single Cotizacion rather than an array. ResultGet is Nothing when the reply carries
    ''' no result element.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECotizacionResponse
        
        Private resultGetField As Cotizacion
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        Public Property ResultGet() As Cotizacion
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
    ''' Holds a code, a numeric rate and a date string. The rate is not connected to
    ''' FEDetRequest.MonCotiz; any copying between them is done by the caller.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Cotizacion
        
        Private monIdField As String
        
        ''' <summary>
        ''' Defaults to 0, and after deserialization an absent element also gives 0. A zero rate
        ''' cannot be told apart from a missing one.
        ''' </summary>
        Private monCotizField As Double
        
        Private fchCotizField As String
        
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set
                Me.monIdField = value
            End Set
        End Property
        
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set
                Me.monCotizField = value
            End Set
        End Property
        
        Public Property FchCotiz() As String
            Get
                Return Me.fchCotizField
            End Get
            Set
                Me.fchCotizField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result wrapper whose ResultGet is an array of PaisTipo, with Errors and Events as in the
    ''' other wrappers.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPaisResponse
        
        Private resultGetField() As PaisTipo
        
        Private errorsField() As Err
        
        Private eventsField() As Evt
        
        Public Property ResultGet() As PaisTipo()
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
    ''' Holds only a Short Id and a description, with no date range unlike the other list item
    ''' types. Ids above 32767 do not fit.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PaisTipo
        
        Private idField As Short
        
        Private descField As String
        
        Public Property Id() As Short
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
    ''' Has no members, so it serializes to an empty element. On deserialization any child content
    ''' is dropped, because no property maps to it.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEARequest
    End Class
    
    ''' <summary>
    ''' Memberless like FECAEARequest. Deserializing into it keeps no data from the reply.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAResponse
    End Class
    
    ''' <summary>
    ''' No members. Reading a reply into this type yields an object with nothing to inspect.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGetResponse
    End Class
    
    ''' <summary>
    ''' No members. Any child elements of its reply are ignored when deserializing.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovConsResponse
    End Class
    
    ''' <summary>
    ''' No members, so it serializes to an empty element and carries no data either way.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovResponse
    End Class
    
End Namespace
