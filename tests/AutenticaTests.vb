Public Class AutenticaTests

    <Fact>
    Public Sub Init_WSAA_FirmaYGuardaElTicketYLoReusa()
        Dim cCarpeta As String = Servicios.Carpeta()
        Dim oTicket As New AFIP_Autentica
        Assert.True(oTicket.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"), oTicket.cError)
        Assert.NotEmpty(oTicket.Token)
        Assert.NotEmpty(oTicket.Sign)
        Assert.Equal(Cuit, oTicket.cCUITRepresentado)
        Assert.Contains(oTicket.Token, File.ReadAllText(cCarpeta & "AFIP_TA.XML"))

        ' Within the ticket's life the file answers, and the service is not asked again.
        Dim oOtro As New AFIP_Autentica
        Assert.True(oOtro.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", cCarpeta & "AFIP_TA.XML"), oOtro.cError)
        Assert.Equal(oTicket.Token, oOtro.Token)
        Assert.Equal(oTicket.UniqueId, oOtro.UniqueId)

        Dim oSinCertificado As New AFIP_Autentica
        Assert.False(oSinCertificado.Init_WSAA(UrlWsaa, "wsfe", cCarpeta & "no.pfx", "prueba", Cuit, "", Servicios.Carpeta() & "AFIP_TA.XML"))
        Assert.StartsWith("***Error FIRMANDO el LoginTicketRequest", oSinCertificado.cError)
    End Sub

End Class
