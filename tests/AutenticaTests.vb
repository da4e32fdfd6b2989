''' <summary>
''' Drives AFIP_Autentica.Init_WSAA against the stubs' WSAA through one ticket file in a fresh
''' folder. A first call obtains and stores a ticket, and a second instance must read it back. A
''' rewritten expiration time then forces a new request, and bad arguments must fail with their
''' messages.
''' </summary>
Public Class AutenticaTests

    <Fact>
    Public Sub Init_WSAA_FirmaYGuardaElTicketYLoReusa()
        Dim cCarpeta As String = Servicios.Carpeta()
        Dim oTicket As New AFIP_Autentica
        Assert.True(oTicket.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"), oTicket.cError)
        Assert.NotEmpty(oTicket.Token)
        Assert.NotEmpty(oTicket.Sign)
        Assert.Equal(Cuit, oTicket.cCUITRepresentado)
        ' The token has to be in the saved file, since that file is what the next instance reads.
        Assert.Contains(oTicket.Token, File.ReadAllText(cCarpeta & "AFIP_TA.XML"))

        ' Within the ticket's life the file answers, and the service is not asked again.
        Dim oOtro As New AFIP_Autentica
        Assert.True(oOtro.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"), oOtro.cError)
        Assert.Equal(oTicket.Token, oOtro.Token)
        ' An equal Token and an equal UniqueId show that the second instance took the stored
        ' ticket.
        Assert.Equal(oTicket.UniqueId, oOtro.UniqueId)

        ' A ticket that ends within 15 minutes is not reused: a new one is asked for.
        Dim ticket As New XmlDocument
        ticket.Load(cCarpeta & "AFIP_TA.XML")
        ' Ten minutes ahead, written with its UTC offset, leaves the ticket unexpired but inside
        ' the reuse margin.
        ticket.SelectSingleNode("//expirationTime").InnerText = DateTimeOffset.Now.AddMinutes(10).ToString("yyyy-MM-ddTHH:mm:sszzz")
        ticket.Save(cCarpeta & "AFIP_TA.XML")
        Dim oNuevo As New AFIP_Autentica
        Assert.True(oNuevo.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"), oNuevo.cError)
        Assert.NotEqual(oTicket.Token, oNuevo.Token)
        Assert.Contains(oNuevo.Token, File.ReadAllText(cCarpeta & "AFIP_TA.XML"))

        Dim oSinCertificado As New AFIP_Autentica
        ' A new folder holds no stored ticket, so the call reaches signing, where the missing
        ' certificate fails.
        Assert.False(oSinCertificado.Init_WSAA(UrlWsaa, "wsfe", cCarpeta & "no.pfx", "prueba", Cuit, "", Servicios.Carpeta() & "AFIP_TA.XML"))
        Assert.StartsWith("***Error FIRMANDO el LoginTicketRequest", oSinCertificado.cError)
        ' A valid ticket is stored in cCarpeta, yet an empty certificate or CUIT still fails with
        ' its own message, so these checks run before the file is used.
        Assert.False(oSinCertificado.Init_WSAA(UrlWsaa, "wsfe", "", "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"))
        Assert.Equal("Falta enviar parámetro del certificado y su ubicación.", oSinCertificado.cError)
        Assert.False(oSinCertificado.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", "", "", cCarpeta & "AFIP_TA.XML"))
        Assert.Equal("Falta enviar parámetro del Nº de CUIT.", oSinCertificado.cError)
    End Sub

End Class
