Imports System
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.IO
Imports System.Text
Imports System.Xml

Imports Web_Service_FE.WS_Autentica
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Builds, signs and sends the login request for the authentication service, caching the
''' response XML in a file. A cached ticket is reused only while its expiry is more than 15
''' minutes away.
''' </summary>
Class LoginTicket
    Public UniqueId As UInt32
    Public GenerationTime As DateTime
    Public ExpirationTime As DateTime
    Public Service As String
    Public Sign As String
    Public Token As String
    Public Destination As String
    Public cError As String = ""
    Private XmlLoginTicketRequest As XmlDocument = Nothing
    Private XmlLoginTicketResponse As XmlDocument = Nothing
    Private RutaDelCertificadoFirmante As String
    Private XmlStrLoginTicketRequestTemplate As String = "<loginTicketRequest><header><uniqueId></uniqueId><generationTime></generationTime><expirationTime></expirationTime></header><service></service></loginTicketRequest>"
    ''' <summary>
    ''' Shared by all instances and held only in process memory. Each process starts it at the
    ''' seconds since 1970, so a new run goes on above the IDs that earlier runs sent.
    ''' </summary>
    Private Shared _globalUniqueID As UInt32 = CUInt((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds) ' Numerador secuencial

    ''' <summary>
    ''' Returns the ticket response XML on success. On failure it returns the same "***Error"
    ''' text stored in cError, so callers must test cError rather than the return value. cPath
    ''' is both read as the cache and overwritten with a fresh response.
    ''' </summary>
    Public Function ObtenerLoginTicketResponse(ByVal argServicio As String, ByVal argUrlWsaa As String, ByVal argRutaCertX509Firmante As String, ByVal argPassword As SecureString, ByVal cPath As String) As String

        RutaDelCertificadoFirmante = argRutaCertX509Firmante
        Dim cTicketRequestXMLFirmado As String = ""

        Dim cLoginTicketResponse As String = ""

        cError = ""

        ' PASO 1: Genero el Login Ticket Request
        Try
            ' Me fijo si el Ticket actual es válido
            If FileSystem.FileExists(cPath) Then
                XmlLoginTicketResponse = New XmlDocument()
                XmlLoginTicketResponse.Load(cPath)

                ' Every node read here must exist in the cached file. A missing node throws
                ' and ends in the GENERANDO error instead of a new login.
                UniqueId = UInt32.Parse(XmlLoginTicketResponse.SelectSingleNode("//uniqueId").InnerText)
                GenerationTime = DateTime.Parse(XmlLoginTicketResponse.SelectSingleNode("//generationTime").InnerText)
                ExpirationTime = DateTime.Parse(XmlLoginTicketResponse.SelectSingleNode("//expirationTime").InnerText)
                Sign = XmlLoginTicketResponse.SelectSingleNode("//sign").InnerText
                Token = XmlLoginTicketResponse.SelectSingleNode("//token").InnerText
                Destination = XmlLoginTicketResponse.SelectSingleNode("//destination").InnerText

                ' Valido el ticket vigente contra la hora actual, usando 15 minutos de tolerancia
                Dim dFechaHasta As DateTime
                dFechaHasta = ExpirationTime
                ' Example: an expiry of 18:00 lets the cached ticket be reused only until
                ' 17:45.
                dFechaHasta = dFechaHasta.AddMinutes(-15)
                ' Both sides are compared in UTC, so the local time zone of the parsed expiry
                ' does not shift the check.
                If DateTime.Compare(DateTime.UtcNow, dFechaHasta.ToUniversalTime()) < 0 Then
                    Dim tWriter = New StringWriter
                    Dim xmlTW = New XmlTextWriter(tWriter)

                    XmlLoginTicketResponse.WriteTo(xmlTW)

                    ' The cached path returns the document as rewritten by XmlTextWriter,
                    ' without sending a request or advancing the counter.
                    Return tWriter.ToString()
                End If
            End If

            ' Número de secuencia único, entero de 32 bits sin signo que identifica la solicitud. 
            ' Es utilizado para prevenir ataques de replay (o transmisiones duplicadas). 
            ' El WSAA rechazará cualquier requerimiento de autenticación recibido cuyo identificador único sea menor o igual a uno recibido previamente.
            _globalUniqueID += 1

            XmlLoginTicketRequest = New XmlDocument()
            ' En lugar de leer de un archivo, genero el request a partir de un string, para tener el control.
            XmlLoginTicketRequest.LoadXml(XmlStrLoginTicketRequestTemplate)

            Dim xmlNodoUniqueId As XmlNode = XmlLoginTicketRequest.SelectSingleNode("//uniqueId")
            Dim xmlNodoGenerationTime As XmlNode = XmlLoginTicketRequest.SelectSingleNode("//generationTime")
            Dim xmlNodoExpirationTime As XmlNode = XmlLoginTicketRequest.SelectSingleNode("//expirationTime")
            Dim xmlNodoService As XmlNode = XmlLoginTicketRequest.SelectSingleNode("//service")

            ' Lleno el Login Ticket Request antes de firmar
            xmlNodoGenerationTime.InnerText = DateTime.Now.AddMinutes(-10).ToString("s")
            xmlNodoExpirationTime.InnerText = DateTime.Now.AddMinutes(+10).ToString("s")
            ' The UInt32 is turned into text by implicit conversion.
            xmlNodoUniqueId.InnerText = _globalUniqueID
            xmlNodoService.InnerText = argServicio
            Service = argServicio

        Catch excepcionAlGenerarLoginTicketRequest As Exception
            cError = "***Error GENERANDO el LoginTicketRequest : " & excepcionAlGenerarLoginTicketRequest.Message & excepcionAlGenerarLoginTicketRequest.StackTrace
            Return cError
        End Try

        ' PASO 2: Firmo el Login Ticket Request
        Try
            ' The helper returns Nothing instead of throwing. That failure only surfaces
            ' below, when the Base64 conversion gets Nothing and the FIRMANDO error is
            ' reported.
            Dim certFirmante As X509Certificate2 = CertificadosX509Lib.ObtieneCertificadoDesdeArchivo(RutaDelCertificadoFirmante, argPassword)

            ' Convierto el login ticket request a bytes, para firmar
            ' The signature covers exactly these UTF-8 bytes of OuterXml, so the request
            ' document must not change after this point.
            Dim bytesTicketRequestXml() As Byte = Encoding.UTF8.GetBytes(XmlLoginTicketRequest.OuterXml)
            ' Firmo el msg y paso a Base64 para usar en el servicio web
            ' Finalmente, tenemos el login ticket request firmado en Base64, para enviar al WSAA
            Dim cmsFirmadoPkcs7 As Byte() = CertificadosX509Lib.FirmaBytesMensaje(bytesTicketRequestXml, certFirmante)
            cTicketRequestXMLFirmado = Convert.ToBase64String(cmsFirmadoPkcs7)
        Catch excepcionAlFirmarLoginTicketRequest As Exception
            cError = "***Error FIRMANDO el LoginTicketRequest : " & excepcionAlFirmarLoginTicketRequest.Message
            Return cError
        End Try

        ' PASO 3: Invoco al WSAA para obtener el Login Ticket Response.
        Try
            Dim servicioWsaa As New WS_Autentica.LoginCMSService()
            servicioWsaa.Url = argUrlWsaa
            ' A SOAP fault or network failure arrives as an exception and is reported as the
            ' INVOCANDO error.
            cLoginTicketResponse = servicioWsaa.loginCms(cTicketRequestXMLFirmado)
        Catch excepcionAlInvocarWsaa As Exception
            cError = "***Error INVOCANDO al servicio WSAA : " & excepcionAlInvocarWsaa.Message
            Return cError
        End Try

        ' PASO 4: Analizo el Login Ticket Response recibido del WSAA y grabo el ticket en un xml en archivo si lo hubiere
        Try
            XmlLoginTicketResponse = New XmlDocument()
            XmlLoginTicketResponse.LoadXml(cLoginTicketResponse)

            UniqueId = UInt32.Parse(XmlLoginTicketResponse.SelectSingleNode("//uniqueId").InnerText)
            GenerationTime = DateTime.Parse(XmlLoginTicketResponse.SelectSingleNode("//generationTime").InnerText)
            ExpirationTime = DateTime.Parse(XmlLoginTicketResponse.SelectSingleNode("//expirationTime").InnerText)
            Sign = XmlLoginTicketResponse.SelectSingleNode("//sign").InnerText
            Token = XmlLoginTicketResponse.SelectSingleNode("//token").InnerText

            ' Saved only after every required node parsed, so a response missing one of them
            ' is never cached.
            XmlLoginTicketResponse.Save(cPath)

        Catch excepcionAlAnalizarLoginTicketResponse As Exception
            cError = "***Error ANALIZANDO el LoginTicketResponse : " & excepcionAlAnalizarLoginTicketResponse.Message
            Return cError
        End Try


        ' On a new login the raw service string is returned, not the reserialized document.
        Return cLoginTicketResponse
    End Function

End Class
