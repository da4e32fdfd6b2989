''' <summary>
''' Exercises WebServices_FE's voucher numbering and CAE requests against the stubs' WSFEv1, which
''' keeps authorized vouchers across tests. Each test therefore reads the current last number
''' instead of assuming one. It checks the request XML written to oFE.Path, that numbering advances
''' by one per authorization, and that a skipped number is refused. It also covers the range checks
''' of ComprobanteAsociado and SubTotalesIVA.
''' </summary>
Public Class FacturaTests

    <Fact>
    Public Sub ObtenerUltimoNro_SigueLasAutorizaciones()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.ObtenerUltimoNro("2", "1"), oFE.cErrorFE)
        Dim nUltimo As Integer = oFE.UltimoNroCpb
        Assert.True(Facturar(oFE, "2"), oFE.cErrorFE)
        Assert.True(oFE.ObtenerUltimoNro("2", "1"), oFE.cErrorFE)
        ' Facturar asked for the last number plus one, so after it succeeds the stub's last number
        ' for point of sale 2, type 1 is exactly one higher.
        Assert.Equal(nUltimo + 1, oFE.UltimoNroCpb)

        ' This message comes from WebServices_FE itself, because the stub's FECompUltimoAutorizado
        ' does no check on the point of sale.
        Assert.False(oFE.ObtenerUltimoNro("100000", "1"))
        Assert.Equal("Verifique el punto de venta especificado.", oFE.cErrorFE)

        ' A token the service rejects, and a service that can't be reached, each give their reason.
        oFE.Autorizacion.Token = "vencido"
        ' The stub answers an unknown token with error 600, and the client reports errors as
        ' "(code) message".
        Assert.False(oFE.ObtenerUltimoNro("2", "1"))
        Assert.StartsWith("(600) ", oFE.cErrorFE)
        oFE.WS.Url = SinServicio & "/wsfev1/service.asmx"
        Assert.False(oFE.ObtenerUltimoNro("2", "1"))
        Assert.NotEmpty(oFE.cErrorFE)
    End Sub

    <Fact>
    Public Sub Obtener_CAE_AutorizaElSiguienteYRechazaOtroNumero()
        Dim oFE As WebServices_FE = Servicios.FE()
        ' Amounts are given with a comma for decimals. The tribute and the associated voucher
        ' apply to the next request only.
        Assert.True(oFE.InformarTributo("2", "Ingresos brutos", "140,60", "3", "4,22"))
        Assert.True(oFE.ComprobanteAsociado("15", "1", "1"))
        Assert.True(Facturar(oFE, "1"), oFE.cErrorFE)
        ' Obtener_CAE does not update UltimoNroCpb, which still holds the number read before the
        ' request, so plus one is the number just authorized.
        Dim nNumero As Integer = oFE.UltimoNroCpb + 1

        Assert.Matches("^[0-9]{14}$", oFE.Nro_CAE)
        ' The stub sets the CAE's expiry to the voucher date plus ten days, and Hoy is that date.
        Assert.Equal(DateTime.ParseExact(Hoy, "yyyyMMdd", Nothing).AddDays(10).ToString("yyyyMMdd"), oFE.Fecha_CAE)
        Dim solicitud As New XmlDocument
        solicitud.Load(oFE.Path & "CAESolicitud.xml")
        ' 164.83 = 90.60 + 50.00 net + 9.51 + 10.50 VAT + 4.22 tribute. In the XML the decimal
        ' separator is a point.
        Assert.Equal("164.83", solicitud.SelectSingleNode("//*[local-name()='ImpTotal']").InnerText)
        Assert.Equal("15", solicitud.SelectSingleNode("//*[local-name()='CbteAsoc']/*[local-name()='Nro']").InnerText)
        ' The response is saved to a file whose name starts with the CAE and an underscore.
        Assert.Contains(oFE.Nro_CAE, File.ReadAllText(Directory.GetFiles(oFE.Path, oFE.Nro_CAE & "_*.xml").Single))
        Assert.True(oFE.ObtenerUltimoNro("1", "1"))
        Assert.Equal(nNumero, oFE.UltimoNroCpb)

        ' The next number is nNumero + 1, so nNumero + 5 skips three and the stub returns
        ' observation 10016. The client then clears Nro_CAE and writes exactly one CAE_Error file.
        Assert.False(oFE.Obtener_CAE("1", "1", "1", "80", Cuit, (nNumero + 5).ToString, "0", "0", Hoy, Hoy, Hoy, Hoy, "1", "PES"))
        Assert.StartsWith("(10016) ", oFE.cErrorFE)
        Assert.Equal("", oFE.Nro_CAE)
        Assert.Single(Directory.GetFiles(oFE.Path, "CAE_Error_*.xml"))

        ' The next voucher carries only its own lines.
        Assert.True(Facturar(oFE, "1"), oFE.cErrorFE)
        solicitud.Load(oFE.Path & "CAESolicitud.xml")
        ' 160.61 is the first total less the 4.22 tribute, which shows the tribute was not sent
        ' again.
        Assert.Equal("160.61", solicitud.SelectSingleNode("//*[local-name()='ImpTotal']").InnerText)
        Assert.Null(solicitud.SelectSingleNode("//*[local-name()='CbteAsoc']"))
    End Sub

    <Fact>
    Public Sub ComprobanteAsociadoYSubTotalesIVA_RechazanLoQueEstaFueraDeRango()
        Dim oFE As New WebServices_FE
        ' No service is needed here. A type of 1000, a point of sale of 10000 and a number of
        ' 100000000 are each refused, and nothing is added to TablaCpbAsociado.
        Assert.False(oFE.ComprobanteAsociado("1", "1", "1000"))
        Assert.Equal("Verifique el código de comprobante.", oFE.cErrorFE)
        Assert.False(oFE.ComprobanteAsociado("1", "10000", "1"))
        Assert.Equal("Verifique el punto de venta ingresado.", oFE.cErrorFE)
        Assert.False(oFE.ComprobanteAsociado("100000000", "1", "1"))
        Assert.Equal("Verifique el número de comprobante ingresado.", oFE.cErrorFE)
        Assert.Empty(oFE.TablaCpbAsociado)

        ' Code 0 and an empty amount are refused. "10,50" is read with the comma as decimal
        ' separator and stored as 10.5.
        Assert.False(oFE.SubTotalesIVA("0", "10,50"))
        Assert.Equal("Verifique el código de IVA.", oFE.cErrorFE)
        Assert.False(oFE.SubTotalesIVA("5", ""))
        Assert.Equal("Debe ingresar el importe de IVA.", oFE.cErrorFE)
        Assert.True(oFE.SubTotalesIVA("5", "10,50"))
        Assert.Equal(10.5, CType(oFE.TablaSubTotalesIVA(0), SubTotalesIVA).Importe)
    End Sub

    <Fact>
    Public Sub ConsultarEmitido_GuardaElComprobanteConSuCAE()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(Facturar(oFE, "3"), oFE.cErrorFE)
        Dim nNumero As Integer = oFE.UltimoNroCpb + 1

        ' The answer is saved as the voucher number followed by .xml, carrying the CAE that
        ' Facturar just received and the 160.61 total of its two VAT lines.
        Assert.True(oFE.ConsultarEmitido(3, 1, nNumero), oFE.cErrorFE)
        Dim emitido As New XmlDocument
        emitido.Load(oFE.Path & nNumero.ToString & ".xml")
        Assert.Equal(oFE.Nro_CAE, emitido.SelectSingleNode("//*[local-name()='CodAutorizacion']").InnerText)
        Assert.Equal("160.61", emitido.SelectSingleNode("//*[local-name()='ImpTotal']").InnerText)

        ' The next number has not been authorized yet, so the stub answers 602 and the call fails.
        Assert.False(oFE.ConsultarEmitido(3, 1, nNumero + 1))
    End Sub

End Class
