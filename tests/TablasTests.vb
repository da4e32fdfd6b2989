''' <summary>
''' Reads parameter tables, a currency rate and the service status from the stubs' WSFEv1 through
''' WebServices_FE. It checks the text files written to oFE.Path and the failures for an unreachable
''' service, an empty currency code and a currency with no rate.
''' </summary>
Public Class TablasTests

    <Fact>
    Public Sub LeePuntosDeVentaYPaises()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.Lee_Puntos_Venta(), oFE.cErrorFE)
        ' One line per point of sale in the stub's table, with fields separated by "; ".
        Assert.Equal({"1; CAE; N; NULL", "2; CAE; N; NULL", "3; CAEA; N; NULL"}, File.ReadAllLines(oFE.Path & "Puntos_de_Venta.txt"))
        Assert.True(oFE.Lee_Paises(), oFE.cErrorFE)
        Assert.Contains("200; ARGENTINA", File.ReadAllLines(oFE.Path & "Países.txt"))
        Assert.True(File.Exists(oFE.Path & "Países.xml"))

        oFE.WS.Url = SinServicio & "/wsfev1/service.asmx"
        Assert.False(oFE.Lee_Puntos_Venta())
        Assert.NotEmpty(oFE.cErrorFE)
    End Sub

    <Fact>
    Public Sub Lee_Cotizacion_Moneda_EscribeLaCotizacion()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.Lee_Cotizacion_Moneda("DOL"), oFE.cErrorFE)
        ' The rate is written with a comma as decimal separator.
        Assert.Equal({"DOL; 1455,5; 20261214"}, File.ReadAllLines(oFE.Path & "Cotizacion_Moneda_DOL.txt"))

        Assert.False(oFE.Lee_Cotizacion_Moneda(""))
        Assert.Equal("Debe ingresar un código de moneda.", oFE.cErrorFE)
        ' XXX has no row in the stub's rate table, so the stub answers 602.
        Assert.False(oFE.Lee_Cotizacion_Moneda("XXX"))
        Assert.StartsWith("(602) ", oFE.cErrorFE)
    End Sub

    <Fact>
    Public Sub Verifica_Conexion_LeeLosTresServidores()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.Verifica_Conexion(), oFE.cErrorFE)
        ' The stub answers FEDummy with OK for all three servers before any token check.
        Assert.Equal({"OK", "OK", "OK"}, {oFE.AuthServer, oFE.AppServer, oFE.DbServer})
    End Sub

End Class
