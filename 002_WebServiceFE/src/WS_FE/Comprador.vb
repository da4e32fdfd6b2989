' Holds a buyer's document type, document number and percentage for XML serialization in the
' namespace set on the class. Each public property only reads and writes its own private field, so
' the serialized element names follow the property names.
Option Strict On
Option Explicit On


Namespace WS_FE
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Partial Public Class Comprador
        
        Private docTipoField As Integer
        
        ''' <summary>
        ''' Kept as Long so document numbers beyond the Integer range still fit.
        ''' </summary>
        Private docNroField As Long
        
        Private porcentajeField As Double
        
        '''<remarks/>
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Porcentaje() As Double
            Get
                Return Me.porcentajeField
            End Get
            Set
                ' No range check is applied, so any Double, including a negative one, is stored
                ' exactly as given.
                Me.porcentajeField = value
            End Set
        End Property
    End Class
    
End Namespace
