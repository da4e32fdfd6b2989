' Part of the AFIP stubs: a working replacement for A4, AFIP's taxpayer registry. getPersona
' answers from the taxpayers of datos/padron.xml; an unknown CUIT is a SOAP fault.

Public Class PadronA4

    Private personas As WS_Consulta_CUIT.persona()

    Public Sub Cargar(ByVal cCarpeta As String)
        Using lector As Stream = File.OpenRead(Path.Combine(cCarpeta, "padron.xml"))
            Me.personas = CType(New XmlSerializer(GetType(WS_Consulta_CUIT.persona()), New XmlRootAttribute("padron")).Deserialize(lector), WS_Consulta_CUIT.persona())
        End Using
    End Sub

    Public Function Atender(ByVal op As XmlElement) As Object
        If op.LocalName <> "getPersona" Then Throw New InvalidOperationException("Operación desconocida: " & op.LocalName)
        Dim nIdPersona As Long = CLng(Servidor.Texto(op, "idPersona"))
        Dim oPersona As WS_Consulta_CUIT.persona = Me.personas.FirstOrDefault(Function(p) p.idPersona = nIdPersona)
        If oPersona Is Nothing Then Throw New InvalidOperationException("No existe persona con ese Id")
        Return New WS_Consulta_CUIT.personaReturn With {.persona = oPersona}
    End Function

End Class
