' Part of the AFIP stubs: a plain stand-in for WSAA, AFIP's sign-in service. loginCms reads the
' service and uniqueId from the signed request and answers a ticket for that service, whose token
' and sign it makes up and remembers. It checks no signature and keeps no relation of CUITs.

Public Class Wsaa

    Private ReadOnly servicios As New Dictionary(Of String, String)
    Private ReadOnly azar As New Random

    Public Function LoginCms(ByVal cPedidoFirmado As String) As String
        Dim cms As New SignedCms
        cms.Decode(Convert.FromBase64String(cPedidoFirmado))
        Dim pedido As New XmlDocument
        pedido.LoadXml(Text.Encoding.UTF8.GetString(cms.ContentInfo.Content))
        Dim cServicio As String = pedido.SelectSingleNode("//service").InnerText

        Dim cToken As String = Inventar(), cSign As String = Inventar()
        Me.servicios(cToken) = cServicio

        Dim ahora As DateTimeOffset = DateTimeOffset.Now
        Dim texto As New StringWriter
        Dim escritor As New XmlTextWriter(texto)
        escritor.WriteStartElement("loginTicketResponse")
        escritor.WriteAttributeString("version", "1.0")
        escritor.WriteStartElement("header")
        escritor.WriteElementString("source", "CN=wsaa, O=AFIP, C=AR")
        escritor.WriteElementString("destination", cms.Certificates(0).Subject)
        escritor.WriteElementString("uniqueId", pedido.SelectSingleNode("//uniqueId").InnerText)
        escritor.WriteElementString("generationTime", ahora.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz", CultureInfo.InvariantCulture))
        escritor.WriteElementString("expirationTime", ahora.AddHours(12).ToString("yyyy-MM-ddTHH:mm:ss.fffzzz", CultureInfo.InvariantCulture))
        escritor.WriteEndElement()
        escritor.WriteStartElement("credentials")
        escritor.WriteElementString("token", cToken)
        escritor.WriteElementString("sign", cSign)
        escritor.WriteEndElement()
        escritor.WriteEndElement()
        Return texto.ToString
    End Function

    ''' <summary>
    ''' The service that the token was issued for, or Nothing for a token that this WSAA didn't
    ''' issue.
    ''' </summary>
    Public Function Servicio(ByVal cToken As String) As String
        If cToken IsNot Nothing AndAlso Me.servicios.ContainsKey(cToken) Then Return Me.servicios(cToken)
        Return Nothing
    End Function

    Private Function Inventar() As String
        Dim bytes(47) As Byte
        Me.azar.NextBytes(bytes)
        Return Convert.ToBase64String(bytes)
    End Function

End Class
