Option Strict On
Option Explicit On


Namespace WS_Consulta_CUIT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class telefono
        
        ''' <summary>
        ''' One phone entry from the person lookup reply. Every element is unqualified, so it is
        ''' matched by local name with no namespace.
        ''' </summary>
        Private numeroField As String
        
        ''' <summary>
        ''' The serializer sets this flag to True only when numero appears in the reply. When
        ''' sending, a False flag leaves the element out.
        ''' </summary>
        Private numeroFieldSpecified As Boolean
        
        ''' <summary>
        ''' tipoLinea and tipoTelefono have no Specified flag. An absent element leaves them
        ''' Nothing, and when a telefono is serialized, a Nothing value writes no element at all.
        ''' </summary>
        Private tipoLineaField As String
        
        ''' <summary>
        ''' An empty tipoTelefono element gives an empty string, not Nothing, so the two cases stay
        ''' distinguishable.
        ''' </summary>
        Private tipoTelefonoField As String
        
        ''' <summary>
        ''' When a telefono is serialized, this element is written only while numeroSpecified is
        ''' True, whatever the string holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                ' Assigning numero does not touch numeroSpecified. Code that builds a telefono to
                ' send must set both, or the number is silently dropped from the XML.
                Me.numeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It only records whether numero was
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroSpecified() As Boolean
            Get
                Return Me.numeroFieldSpecified
            End Get
            Set
                Me.numeroFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The text is stored exactly as received. Nothing here restricts tipoLinea to a set of
        ''' known values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoLinea() As String
            Get
                Return Me.tipoLineaField
            End Get
            Set
                Me.tipoLineaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Compare tipoTelefono as the exact text the reply carries, because no normalization of
        ''' case or spaces is applied.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoTelefono() As String
            Get
                Return Me.tipoTelefonoField
            End Get
            Set
                Me.tipoTelefonoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class relacion
        
        ''' <summary>
        ''' A relation between two persons. ffRelacion defaults to Date.MinValue when the element is
        ''' absent. Check ffRelacionSpecified to tell a missing date from a real one.
        ''' </summary>
        Private ffRelacionField As Date
        
        ''' <summary>
        ''' Read together with ffRelacion. After a read it is True only when that element was
        ''' present, and when sending, a False flag drops the date even if one was assigned.
        ''' </summary>
        Private ffRelacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A relation can lack either date on its own, so test each Specified flag separately
        ''' before using ffRelacion or ffVencimiento.
        ''' </summary>
        Private ffVencimientoField As Date
        
        ''' <summary>
        ''' ffVencimiento works the same way: Date.MinValue plus a False flag means the reply had no
        ''' expiry date.
        ''' </summary>
        Private ffVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' idPersona is a String here, while getPersona takes idPersona as a Long. Any comparison
        ''' of the two needs an explicit conversion.
        ''' </summary>
        Private idPersonaField As String
        
        ''' <summary>
        ''' This flag follows the same rule even though idPersona is a String. After a read, a False
        ''' flag always goes with a Nothing idPersona.
        ''' </summary>
        Private idPersonaFieldSpecified As Boolean
        
        ''' <summary>
        ''' idPersonaAsociada is also a String, so matching it against the Long persona.idPersona
        ''' needs the same explicit conversion.
        ''' </summary>
        Private idPersonaAsociadaField As String
        
        ''' <summary>
        ''' subtipoRelacion and tipoRelacion have no Specified flag. When their elements are absent,
        ''' they stay Nothing.
        ''' </summary>
        Private idPersonaAsociadaFieldSpecified As Boolean
        
        Private subtipoRelacionField As String
        
        Private tipoRelacionField As String
        
        ''' <summary>
        ''' Assigning ffRelacion alone does not set ffRelacionSpecified. Without the flag, the date
        ''' is left out of any serialized relacion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffRelacion() As Date
            Get
                Return Me.ffRelacionField
            End Get
            Set
                Me.ffRelacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffRelacionSpecified() As Boolean
            Get
                Return Me.ffRelacionFieldSpecified
            End Get
            Set
                Me.ffRelacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffVencimiento() As Date
            Get
                Return Me.ffVencimientoField
            End Get
            Set
                Me.ffVencimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffVencimientoSpecified() As Boolean
            Get
                Return Me.ffVencimientoFieldSpecified
            End Get
            Set
                Me.ffVencimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The id is kept as the element text with no numeric parsing, so leading zeros or
        ''' surrounding spaces from the reply survive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersona() As String
            Get
                Return Me.idPersonaField
            End Get
            Set
                Me.idPersonaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaSpecified() As Boolean
            Get
                Return Me.idPersonaFieldSpecified
            End Get
            Set
                Me.idPersonaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersonaAsociada() As String
            Get
                Return Me.idPersonaAsociadaField
            End Get
            Set
                Me.idPersonaAsociadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaAsociadaSpecified() As Boolean
            Get
                Return Me.idPersonaAsociadaFieldSpecified
            End Get
            Set
                Me.idPersonaAsociadaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here means the element was missing, while an empty element gives an empty
        ''' string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtipoRelacion() As String
            Get
                Return Me.subtipoRelacionField
            End Get
            Set
                Me.subtipoRelacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoRelacion() As String
            Get
                Return Me.tipoRelacionField
            End Get
            Set
                Me.tipoRelacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class regimen
        
        ''' <summary>
        ''' A tax regime entry. The Integer fields read 0 when their element is absent. Only the
        ''' matching Specified flag tells a real 0 from a missing value, for example a periodo of 0
        ''' with periodoSpecified False.
        ''' </summary>
        Private descripcionRegimenField As String
        
        ''' <summary>
        ''' A diaPeriodo text that is not a whole number within Integer range makes the whole reply
        ''' fail to deserialize, rather than leaving 0.
        ''' </summary>
        Private diaPeriodoField As Integer
        
        ''' <summary>
        ''' diaPeriodo is meaningful only when this flag is True.
        ''' </summary>
        Private diaPeriodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' estado has no flag. It is Nothing when absent and is kept as received text otherwise.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' To pair a regimen with an impuesto entry by this value, check idImpuestoSpecified first,
        ''' because an absent value reads 0 and would match any impuesto whose id is 0.
        ''' </summary>
        Private idImpuestoField As Integer
        
        ''' <summary>
        ''' idImpuesto is meaningful only when this flag is True.
        ''' </summary>
        Private idImpuestoFieldSpecified As Boolean
        
        Private idRegimenField As Integer
        
        ''' <summary>
        ''' idRegimen is meaningful only when this flag is True.
        ''' </summary>
        Private idRegimenFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        ''' <summary>
        ''' periodo is meaningful only when this flag is True.
        ''' </summary>
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' tipoRegimen and descripcionRegimen have no flag. Nothing means the element was absent.
        ''' </summary>
        Private tipoRegimenField As String
        
        ''' <summary>
        ''' Example of a partial reply: a regimen element carrying only descripcionRegimen and
        ''' periodo gives periodoSpecified True and the other three flags False, with idImpuesto,
        ''' idRegimen and diaPeriodo all 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionRegimen() As String
            Get
                Return Me.descripcionRegimenField
            End Get
            Set
                Me.descripcionRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this out of the XML, yet the serializer still pairs it with diaPeriodo
        ''' by the name diaPeriodo plus Specified. Renaming either property breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diaPeriodoSpecified() As Boolean
            Get
                Return Me.diaPeriodoFieldSpecified
            End Get
            Set
                Me.diaPeriodoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRegimen() As Integer
            Get
                Return Me.idRegimenField
            End Get
            Set
                Me.idRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRegimenSpecified() As Boolean
            Get
                Return Me.idRegimenFieldSpecified
            End Get
            Set
                Me.idRegimenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' When a regimen is serialized, periodo is written only if periodoSpecified is True.
        ''' Setting periodo to a nonzero value without the flag sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoRegimen() As String
            Get
                Return Me.tipoRegimenField
            End Get
            Set
                Me.tipoRegimenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyReturn
        
        ''' <summary>
        ''' Reply of the dummy call, with one status string for each server. Any of the three is
        ''' Nothing when the reply omits its element.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' Each status is plain text and no value is checked here, so callers must interpret the
        ''' strings themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper returned by getPersona around one persona. If the reply has no persona element,
    ''' persona stays Nothing, so test it before reading any field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class personaReturn
        
        Private personaField As persona
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property persona() As persona
            Get
                Return Me.personaField
            End Get
            Set
                Me.personaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike relacion and regimen, none of the value-type fields here has a Specified flag. An
    ''' absent Long, Integer, Double or Date reads as 0, 0.0 or Date.MinValue, with no way to tell
    ''' it from a real value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class persona
        
        ''' <summary>
        ''' idPersona has the same Long type as the idPersona argument of getPersona, so a value
        ''' read here can be passed back to the service without conversion.
        ''' </summary>
        Private idPersonaField As Long
        
        ''' <summary>
        ''' apellido, nombre and razonSocial may each be Nothing. Nothing here enforces which of
        ''' them is filled, so display code must handle any of them missing.
        ''' </summary>
        Private apellidoField As String
        
        Private nombreField As String
        
        Private razonSocialField As String
        
        Private tipoPersonaField As String
        
        Private tipoClaveField As String
        
        Private estadoClaveField As String
        
        ''' <summary>
        ''' numeroDocumento is kept as text rather than a number, so leading zeros from the reply
        ''' are preserved.
        ''' </summary>
        Private tipoDocumentoField As String
        
        Private numeroDocumentoField As String
        
        ''' <summary>
        ''' mesCierre is 0 when its element is absent, and no range check is applied here.
        ''' </summary>
        Private mesCierreField As Integer
        
        ''' <summary>
        ''' Each of the six Date fields reads Date.MinValue when its element is absent. For example,
        ''' a record without fechaFallecimiento holds Date.MinValue there, so compare against
        ''' Date.MinValue before displaying or doing date arithmetic.
        ''' </summary>
        Private fechaInscripcionField As Date
        
        Private fechaContratoSocialField As Date
        
        Private fechaFallecimientoField As Date
        
        Private fechaNacimientoField As Date
        
        Private fechaJubiladoField As Date
        
        Private fechaVencimientoMigracionField As Date
        
        Private sexoField As String
        
        Private formaJuridicaField As String
        
        ''' <summary>
        ''' Parsed by XmlConvert rules, so the reply uses a dot as the decimal separator regardless
        ''' of the local culture. An absent element gives 0.0.
        ''' </summary>
        Private porcentajeCapitalNacionalField As Double
        
        Private leyJubilacionField As Integer
        
        ''' <summary>
        ''' numeroInscripcion reads 0 when absent. A value beyond Long range makes deserialization
        ''' of the whole reply fail.
        ''' </summary>
        Private numeroInscripcionField As Long
        
        Private organismoInscripcionField As String
        
        Private localidadInscripcionField As String
        
        Private provinciaInscripcionField As String
        
        Private tipoResidenciaField As String
        
        ''' <summary>
        ''' A missing cantidadSociosEmpresaMono reads 0, which cannot be told from a real count of
        ''' 0.
        ''' </summary>
        Private cantidadSociosEmpresaMonoField As Integer
        
        Private tipoOrganismoOriginanteField As String
        
        Private organismoOriginanteField As String
        
        ''' <summary>
        ''' dependencia is a single nested object, not an array. It stays Nothing if its element is
        ''' missing.
        ''' </summary>
        Private dependenciaField As dependencia
        
        ''' <summary>
        ''' Each array field starts as Nothing on a new persona, so check it before looping or
        ''' reading Length.
        ''' </summary>
        Private actividadField() As actividad
        
        Private domicilioField() As domicilio
        
        Private impuestoField() As impuesto
        
        Private categoriaField() As categoria
        
        Private regimenField() As regimen
        
        Private relacionField() As relacion
        
        Private telefonoField() As telefono
        
        Private emailField() As email
        
        ''' <summary>
        ''' When a persona is serialized, idPersona and every other value-type property are always
        ''' written, even at 0 or Date.MinValue, because none has a Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersona() As Long
            Get
                Return Me.idPersonaField
            End Get
            Set
                Me.idPersonaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoPersona() As String
            Get
                Return Me.tipoPersonaField
            End Get
            Set
                Me.tipoPersonaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoClave() As String
            Get
                Return Me.tipoClaveField
            End Get
            Set
                Me.tipoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoClave() As String
            Get
                Return Me.estadoClaveField
            End Get
            Set
                Me.estadoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set
                Me.numeroDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property mesCierre() As Integer
            Get
                Return Me.mesCierreField
            End Get
            Set
                Me.mesCierreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaInscripcion() As Date
            Get
                Return Me.fechaInscripcionField
            End Get
            Set
                Me.fechaInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaContratoSocial() As Date
            Get
                Return Me.fechaContratoSocialField
            End Get
            Set
                Me.fechaContratoSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaFallecimiento() As Date
            Get
                Return Me.fechaFallecimientoField
            End Get
            Set
                Me.fechaFallecimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaNacimiento() As Date
            Get
                Return Me.fechaNacimientoField
            End Get
            Set
                Me.fechaNacimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaJubilado() As Date
            Get
                Return Me.fechaJubiladoField
            End Get
            Set
                Me.fechaJubiladoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVencimientoMigracion() As Date
            Get
                Return Me.fechaVencimientoMigracionField
            End Get
            Set
                Me.fechaVencimientoMigracionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property formaJuridica() As String
            Get
                Return Me.formaJuridicaField
            End Get
            Set
                Me.formaJuridicaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeCapitalNacional() As Double
            Get
                Return Me.porcentajeCapitalNacionalField
            End Get
            Set
                Me.porcentajeCapitalNacionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property leyJubilacion() As Integer
            Get
                Return Me.leyJubilacionField
            End Get
            Set
                Me.leyJubilacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroInscripcion() As Long
            Get
                Return Me.numeroInscripcionField
            End Get
            Set
                Me.numeroInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property organismoInscripcion() As String
            Get
                Return Me.organismoInscripcionField
            End Get
            Set
                Me.organismoInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadInscripcion() As String
            Get
                Return Me.localidadInscripcionField
            End Get
            Set
                Me.localidadInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provinciaInscripcion() As String
            Get
                Return Me.provinciaInscripcionField
            End Get
            Set
                Me.provinciaInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoResidencia() As String
            Get
                Return Me.tipoResidenciaField
            End Get
            Set
                Me.tipoResidenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadSociosEmpresaMono() As Integer
            Get
                Return Me.cantidadSociosEmpresaMonoField
            End Get
            Set
                Me.cantidadSociosEmpresaMonoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoOrganismoOriginante() As String
            Get
                Return Me.tipoOrganismoOriginanteField
            End Get
            Set
                Me.tipoOrganismoOriginanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property organismoOriginante() As String
            Get
                Return Me.organismoOriginanteField
            End Get
            Set
                Me.organismoOriginanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dependencia() As dependencia
            Get
                Return Me.dependenciaField
            End Get
            Set
                Me.dependenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array property makes the list flat. Each actividad child
        ''' element becomes one array entry, in document order, with no enclosing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("actividad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actividad() As actividad()
            Get
                Return Me.actividadField
            End Get
            Set
                Me.actividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Entries keep the order of the reply. No sorting or removal of duplicates is applied, so
        ''' repeated addresses stay as separate entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("domicilio", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilio() As domicilio()
            Get
                Return Me.domicilioField
            End Get
            Set
                Me.domicilioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' impuesto, categoria and regimen each carry an Integer idImpuesto. Only regimen has a
        ''' flag for it, so in impuesto and categoria a 0 may mean the element was absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("impuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property impuesto() As impuesto()
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("categoria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoria() As categoria()
            Get
                Return Me.categoriaField
            End Get
            Set
                Me.categoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("regimen", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property regimen() As regimen()
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("relacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property relacion() As relacion()
            Get
                Return Me.relacionField
            End Get
            Set
                Me.relacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("telefono", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property telefono() As telefono()
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializing writes one email element per array entry, and a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("email", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property email() As email()
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An address entry. DebuggerStepThrough on these classes makes the debugger step over their
    ''' accessors, so set a breakpoint inside one to stop there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class domicilio
        
        Private tipoDomicilioField As String
        
        Private direccionField As String
        
        Private codPostalField As String
        
        Private localidadField As String
        
        ''' <summary>
        ''' idProvincia reads 0 when absent. descripcionProvincia is a separate string and is not
        ''' derived from it.
        ''' </summary>
        Private idProvinciaField As Integer
        
        Private descripcionProvinciaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomicilio() As String
            Get
                Return Me.tipoDomicilioField
            End Get
            Set
                Me.tipoDomicilioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idProvincia() As Integer
            Get
                Return Me.idProvinciaField
            End Get
            Set
                Me.idProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionProvincia() As String
            Get
                Return Me.descripcionProvinciaField
            End Get
            Set
                Me.descripcionProvinciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' idActividad is a Long that reads 0 when absent, and descripcionActividad is Nothing when
    ''' absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class actividad
        
        Private idActividadField As Long
        
        Private descripcionActividadField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idActividad() As Long
            Get
                Return Me.idActividadField
            End Get
            Set
                Me.idActividadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividad() As String
            Get
                Return Me.descripcionActividadField
            End Get
            Set
                Me.descripcionActividadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike regimen, idImpuesto, periodo and diaPeriodo here have no Specified flag, so a 0
    ''' cannot be told from a missing element. ffInscripcion likewise shows Date.MinValue when
    ''' absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class impuesto
        
        Private idImpuestoField As Integer
        
        Private descripcionImpuestoField As String
        
        Private estadoField As String
        
        Private periodoField As Integer
        
        Private diaPeriodoField As Integer
        
        Private ffInscripcionField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionImpuesto() As String
            Get
                Return Me.descripcionImpuestoField
            End Get
            Set
                Me.descripcionImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffInscripcion() As Date
            Get
                Return Me.ffInscripcionField
            End Get
            Set
                Me.ffInscripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A category entry. Its Integer fields read 0 when absent, and estado stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class categoria
        
        Private idCategoriaField As Integer
        
        Private descripcionCategoriaField As String
        
        Private estadoField As String
        
        Private idImpuestoField As Integer
        
        Private periodoField As Integer
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCategoria() As Integer
            Get
                Return Me.idCategoriaField
            End Get
            Set
                Me.idCategoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCategoria() As String
            Get
                Return Me.descripcionCategoriaField
            End Get
            Set
                Me.descripcionCategoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This direccion is separate from domicilio.direccion despite the shared element name, because
    ''' each is read only inside its own parent element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class email
        
        Private direccionField As String
        
        Private tipoEmailField As String
        
        Private estadoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmail() As String
            Get
                Return Me.tipoEmailField
            End Get
            Set
                Me.tipoEmailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single object nested under persona. Its Integer id reads 0 when the element is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2117.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dependencia
        
        Private idDependenciaField As Integer
        
        Private descripcionDependenciaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idDependencia() As Integer
            Get
                Return Me.idDependenciaField
            End Get
            Set
                Me.idDependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionDependencia() As String
            Get
                Return Me.descripcionDependenciaField
            End Get
            Set
                Me.descripcionDependenciaField = value
            End Set
        End Property
    End Class
    
End Namespace

Namespace WS_Consulta_CUIT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PersonaServiceA4SoapBinding", [Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Partial Public Class PersonaServiceA4
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The callback delegates are created on the first asynchronous call of each operation and
        ''' reused afterwards.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' All pending getPersona calls on one client share this single callback, and each tells
        ''' its own completion apart by the userState it was started with.
        ''' </summary>
        Private getPersonaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor turned on default credentials for a localhost address.
        ''' While it is False, moving Url to a non-local address switches them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Order matters here: Url must be assigned before the local-address test, because that
        ''' test reads Me.Url.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The lookup endpoint comes from application settings, so this client can be pointed
            ' at another server through configuration.
            Me.Url = Global.Web_Service_FE.My.MySettings.Default.Web_Service_FE_WS_Consulta_CUIT_PersonaServiceA4
            ' A localhost address on port 1024 or above gets the current Windows credentials, with
            ' the flag left False so that a later Url change can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property below, which sets the flag True, so the
                ' next line must reset it to False. Swapping the two lines would leave the flag
                ' True and stop later Url changes from clearing credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other address the choice counts as made, so Url changes leave
                ' credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides, so only code that sets Url through a PersonaServiceA4 reference
        ''' gets this credential handling. Setting it through a SoapHttpClientProtocol reference
        ''' skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when the old address is local, no caller chose
                ' credentials, and the new address is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing through MyBase keeps the flag False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit and change later
                    ' behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address is tested before this assignment. Example: built for localhost
                ' on port 8080, then set to a remote host on port 443, the old address is local,
                ' the flag is False and the new address is not local, so credentials go off.
                ' Setting localhost again does not turn them back on.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the same value, stops Url changes from overriding the
                ' caller's choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion callbacks only when at least one handler is attached, so
        ''' attach it before calling dummyAsync or the result is lost.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event getPersonaCompleted As getPersonaCompletedEventHandler
        
        ''' <summary>
        ''' Invoke blocks the calling thread until the reply arrives or the base class Timeout
        ''' elapses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a4.soap.ws.server.puc.sr/", ResponseNamespace:="http://a4.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> dummyReturn
            ' dummy sends no arguments, hence the zero-length array, and needs no token or sign.
            ' results(0) is the element named "return".
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            Return CType(results(0),dummyReturn)
        End Function
        
        ''' <summary>
        ''' Same as dummyAsync(Nothing), so the completion event reports Nothing as UserState.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply arrives later through OndummyOperationCompleted and then the
        ''' dummyCompleted event.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The empty argument array matches the synchronous call. The base class calls the
            ' stored delegate when the request ends.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled. arg
        ''' is the InvokeCompletedEventArgs that InvokeAsync hands to its callback.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result and any error are discarded.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on, not thrown here. They surface only when a
                ' handler reads Result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped: the four arguments travel as unqualified child elements of a
        ''' getPersona element, each named after its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a4.soap.ws.server.puc.sr/", ResponseNamespace:="http://a4.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersona(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona As Long) As <System.Xml.Serialization.XmlElementAttribute("personaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaReturn
            ' The array order must match the parameter order above, because the values are bound
            ' to the request elements by position. cuitRepresentada and idPersona are sent as
            ' Long, so tax numbers go as plain digits. token and sign must come from an earlier
            ' sign-in.
            Dim results() As Object = Me.Invoke("getPersona", New Object() {token, sign, cuitRepresentada, idPersona})
            ' results(0) is the personaReturn element, cast to its type. Faults are thrown by
            ' Invoke before this line.
            Return CType(results(0),personaReturn)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, like dummyAsync().
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long)
            Me.getPersonaAsync(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument values are copied into the array when the call starts, so later changes to
        ''' the caller's variables do not affect the pending request.
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long, ByVal userState As Object)
            If (Me.getPersonaOperationCompleted Is Nothing) Then
                Me.getPersonaOperationCompleted = AddressOf Me.OngetPersonaOperationCompleted
            End If
            ' The same four values, in the same order, as the synchronous call.
            Me.InvokeAsync("getPersona", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersonaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' getPersonaCompletedEvent is the hidden field Visual Basic creates for the
        ''' getPersonaCompleted event. It is Nothing while no handler is attached.
        ''' </summary>
        Private Sub OngetPersonaOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the lookup result and any error are discarded.
            If (Not (Me.getPersonaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four parts of the outcome reach the event args unchanged, so a handler
                ' should check Error and Cancelled before relying on the lookup result.
                RaiseEvent getPersonaCompleted(Me, New getPersonaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only the pending call started with the same userState object is cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for host localhost, in any letter case, with port 1024 or above. For example,
        ''' localhost:8080 gives True, while localhost:443 gives False. Nothing gives False; a
        ''' relative or malformed address makes the Uri constructor throw.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string return False before they reach the Uri constructor,
            ' which would throw on them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The port is either explicit or the scheme default, so an http address on localhost
            ' with no port reads port 80 and fails the test below.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Event args for dummyCompleted. They keep the raw results array and hand out its first
    ''' element only after checking for an error or cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array as produced by InvokeAsync. Only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args, as OndummyOperationCompleted
        ''' does.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed call throws a TargetInvocationException wrapping Error, and
        ''' on a cancelled call an InvalidOperationException.
        ''' </summary>
        Public ReadOnly Property Result() As dummyReturn
            Get
                ' This check must come before results(0) is touched, because a failed or cancelled
                ' call may not carry a reply.
                Me.RaiseExceptionIfNecessary
                ' On success, results holds the dummyReturn read from the return element, cast
                ' here to its type.
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
    
End Namespace
