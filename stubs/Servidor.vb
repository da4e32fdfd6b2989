' Replacement for AFIP's four web services, for trying and testing eFactura on this machine: one
' HTTP listener on 127.0.0.1 that answers the SOAP calls of 002's clients at the paths of their
' URLs. Its state lives in memory. Start it with: mono AfipStubs.exe <port>

''' <summary>
''' Listens on 127.0.0.1 and hands each SOAP call to the service whose path it names. A call that
''' fails, or that no service answers, gets a SOAP fault.
''' </summary>
Public Class Servidor

    Private ReadOnly oyente As New HttpListener
    Private Shared ReadOnly serializadores As New Dictionary(Of String, XmlSerializer)

    Private ReadOnly oWsaa As New Wsaa
    Private ReadOnly oWsfe As Wsfe
    Private ReadOnly oPadron As New PadronA4
    Private ReadOnly oWscdc As Wscdc

    Public Sub New(ByVal nPuerto As Integer)
        Dim oDatos As New Datos(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos"))
        Me.oWsfe = New Wsfe(Me.oWsaa, oDatos)
        Me.oWscdc = New Wscdc(Me.oWsfe, oDatos)
        Me.oPadron.Cargar(oDatos.Carpeta)
        Me.oyente.Prefixes.Add("http://127.0.0.1:" & nPuerto.ToString & "/")
    End Sub

    Public Sub Iniciar()
        Me.oyente.Start()
        Dim hilo As New Threading.Thread(AddressOf Escuchar)
        hilo.IsBackground = True
        hilo.Start()
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim oServidor As New Servidor(CInt(args(0)))
        oServidor.Iniciar()
        Console.WriteLine("AFIP stubs on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Private Sub Escuchar()
        Do While Me.oyente.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = Me.oyente.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            ' One call at a time, so the services' state needs no locks.
            Atender(contexto)
        Loop
    End Sub

    Private Sub Atender(ByVal contexto As HttpListenerContext)
        Dim cuerpo As New MemoryStream
        Dim nEstado As Integer = 200
        Try
            Dim documento As New XmlDocument
            documento.Load(contexto.Request.InputStream)
            Dim op As XmlElement = CType(documento.SelectSingleNode("/*[local-name()='Envelope']/*[local-name()='Body']/*"), XmlElement)
            Select Case contexto.Request.Url.AbsolutePath
                Case "/ws/services/LoginCms"
                    If op.LocalName <> "loginCms" Then Throw New InvalidOperationException("Operación desconocida: " & op.LocalName)
                    Escribir(cuerpo, op, "loginCmsReturn", Me.oWsaa.LoginCms(Texto(op, "in0")), True)
                Case "/wsfev1/service.asmx"
                    Escribir(cuerpo, op, op.LocalName & "Result", Me.oWsfe.Atender(op), True)
                Case "/sr-padron/webservices/personaServiceA4"
                    Escribir(cuerpo, op, "personaReturn", Me.oPadron.Atender(op), False)
                Case "/WSCDC/service.asmx"
                    Escribir(cuerpo, op, op.LocalName & "Result", Me.oWscdc.Atender(op), True)
                Case Else
                    Throw New InvalidOperationException("No hay servicio en " & contexto.Request.Url.AbsolutePath)
            End Select
        Catch ex As Exception
            cuerpo = New MemoryStream
            nEstado = 500
            Falla(cuerpo, ex.Message)
        End Try
        contexto.Response.StatusCode = nEstado
        contexto.Response.ContentType = "text/xml; charset=utf-8"
        contexto.Response.ContentLength64 = cuerpo.Length
        cuerpo.WriteTo(contexto.Response.OutputStream)
        contexto.Response.Close()
    End Sub

    ''' <summary>
    ''' The parameter of the call with that name, or Nothing where the call doesn't carry it.
    ''' </summary>
    Public Shared Function Parametro(ByVal op As XmlElement, ByVal cNombre As String) As XmlElement
        For Each nodo As XmlNode In op.ChildNodes
            If TypeOf nodo Is XmlElement AndAlso nodo.LocalName = cNombre Then Return CType(nodo, XmlElement)
        Next
        Return Nothing
    End Function

    Public Shared Function Texto(ByVal op As XmlElement, ByVal cNombre As String) As String
        Dim nodo As XmlElement = Parametro(op, cNombre)
        If nodo Is Nothing Then Return ""
        Return nodo.InnerText
    End Function

    ''' <summary>
    ''' Reads a parameter of the call into 002's own type for it.
    ''' </summary>
    Public Shared Function Leer(Of T)(ByVal op As XmlElement, ByVal cNombre As String) As T
        Dim nodo As XmlElement = Parametro(op, cNombre)
        If nodo Is Nothing Then Return Nothing
        Return CType(Serializador(GetType(T), cNombre, nodo.NamespaceURI).Deserialize(New XmlNodeReader(nodo)), T)
    End Function

    Private Shared Function Serializador(ByVal tipo As Type, ByVal cNombre As String, ByVal cEspacio As String) As XmlSerializer
        Dim cClave As String = tipo.FullName & "|" & cNombre & "|" & cEspacio
        If Not serializadores.ContainsKey(cClave) Then
            Dim raiz As New XmlRootAttribute(cNombre)
            raiz.Namespace = cEspacio
            serializadores(cClave) = New XmlSerializer(tipo, raiz)
        End If
        Return serializadores(cClave)
    End Function

    ''' <summary>
    ''' Writes the answer to the call op: its &lt;op&gt;Response element, in the call's namespace,
    ''' holding the result under cNombre, qualified or not.
    ''' </summary>
    Private Shared Sub Escribir(ByVal salida As Stream, ByVal op As XmlElement, ByVal cNombre As String, ByVal valor As Object, ByVal bCalificado As Boolean)
        Dim escritor As XmlWriter = Sobre(salida)
        escritor.WriteStartElement(op.LocalName & "Response", op.NamespaceURI)
        Serializador(valor.GetType, cNombre, If(bCalificado, op.NamespaceURI, "")).Serialize(escritor, valor)
        escritor.WriteEndElement()
        Cerrar(escritor)
    End Sub

    Private Shared Sub Falla(ByVal salida As Stream, ByVal cMensaje As String)
        Dim escritor As XmlWriter = Sobre(salida)
        escritor.WriteStartElement("soap", "Fault", "http://schemas.xmlsoap.org/soap/envelope/")
        escritor.WriteElementString("faultcode", "soap:Server")
        escritor.WriteElementString("faultstring", cMensaje)
        escritor.WriteEndElement()
        Cerrar(escritor)
    End Sub

    Private Shared Function Sobre(ByVal salida As Stream) As XmlWriter
        Dim opciones As New XmlWriterSettings
        opciones.Encoding = New Text.UTF8Encoding(False)
        Dim escritor As XmlWriter = XmlWriter.Create(salida, opciones)
        escritor.WriteStartDocument()
        escritor.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/")
        escritor.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/")
        Return escritor
    End Function

    Private Shared Sub Cerrar(ByVal escritor As XmlWriter)
        escritor.WriteEndElement()
        escritor.WriteEndElement()
        escritor.Flush()
    End Sub

End Class
