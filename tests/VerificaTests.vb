''' <summary>
''' Checks WSCDC voucher verification and its modes table against the stubs. The first test
''' authorizes a voucher through WSFE and then must find it accepted with its real total and refused
''' with another. The second test shows that the modes follow the URL given to WSCDC_Inicializa.
''' </summary>
Public Class VerificaTests

    <Fact>
    Public Sub WSCDC_VerificaCpb_ConstataLoAutorizado()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(Facturar(oFE, "1"), oFE.cErrorFE)
        Dim cNumero As String = (oFE.UltimoNroCpb + 1).ToString
        Assert.True(oFE.WSCDC_Inicializa(Url & "/WSCDC/service.asmx"), oFE.cErrorFE)

        ' 160.61 is the total that Facturar requests: 90.60 + 50.00 net plus 9.51 + 10.50 VAT.
        Assert.True(oFE.WSCDC_VerificaCpb(Cuit, "1", "1", cNumero, Hoy, "160.61", oFE.Nro_CAE), oFE.cErrorFE)
        Assert.Equal("A", oFE.WSCDC_Resultado)
        Assert.True(File.Exists(oFE.Path & "WSCDC.XML"))

        ' A total 10 higher than the authorized one is refused with result R. The error starts
        ' with code 104 and a space, unlike the "(code)" form of WSFE errors.
        Assert.False(oFE.WSCDC_VerificaCpb(Cuit, "1", "1", cNumero, Hoy, "170.61", oFE.Nro_CAE))
        Assert.Equal("R", oFE.WSCDC_Resultado)
        Assert.StartsWith("104 ", oFE.cErrorFE)
    End Sub

    <Fact>
    Public Sub WSCDC_Modos_Autoriza_Cpb_EscribeLosModos()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.WSCDC_Inicializa(Url & "/WSCDC/service.asmx"), oFE.cErrorFE)
        Assert.True(oFE.WSCDC_Modos_Autoriza_Cpb(), oFE.cErrorFE)
        Assert.Equal({"CAE; Autorizado por CAE", "CAEA; Autorizado por CAEA", "CAI; Autorizado por CAI"}, File.ReadAllLines(oFE.Path & "WSCDC_Modos_Autoriza_Cpb.txt"))

        ' The modes are asked of the URL given to WSCDC_Inicializa.
        Assert.True(oFE.WSCDC_Inicializa(SinServicio & "/WSCDC/service.asmx"), oFE.cErrorFE)
        Assert.False(oFE.WSCDC_Modos_Autoriza_Cpb())
        Assert.NotEmpty(oFE.cErrorFE)
    End Sub

End Class
