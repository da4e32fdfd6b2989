''' <summary>
''' Queries the stubs' padrón service through WebServices_FE, once for a company and once for a
''' person. It checks the fields copied into the CUIT_ properties and that a CUIT with dashes finds
''' the same record. It also checks what is left behind by a person without relations and by a CUIT
''' that does not exist.
''' </summary>
Public Class PadronTests

    <Fact>
    Public Sub Padron_CUIT_TraeLaSociedadYLaPersona()
        Dim oFE As WebServices_FE = Servicios.FE()
        Assert.True(oFE.Padron_CUIT_Inicializa(Url & "/sr-padron/webservices/personaServiceA4"), oFE.cErrorFE)

        Assert.True(oFE.Padron_CUIT("30712345671"), oFE.cErrorFE)
        Assert.Equal("30712345671", oFE.CUIT_IDPersona)
        Assert.Equal("DISTRIBUIDORA DEL SUR S.A.", oFE.CuitPadron.razonSocial)
        Assert.Equal("SOC. ANONIMA", oFE.CUIT_FormaJuridica)
        Assert.Equal("1823456", oFE.CUIT_NroInscripcion)
        Assert.Equal(2, oFE.CUIT_Actividades.Length)
        Assert.Equal("CAÑUELAS", oFE.CUIT_Domicilios(1).localidad)
        Assert.Equal(30, oFE.CUIT_Impuestos(1).idImpuesto)
        Assert.Equal(215, oFE.CUIT_Regimenes(0).idRegimen)
        Assert.Equal("20111111112", oFE.CUIT_Relaciones(0).idPersonaAsociada)
        Assert.Equal(20, oFE.CUIT_Dependencia.idDependencia)
        ' The dashed form yields the same CUIT_IDPersona, so dashes are dropped before the query.
        Assert.True(oFE.Padron_CUIT("30-71234567-1"), oFE.cErrorFE)
        Assert.Equal("30712345671", oFE.CUIT_IDPersona)

        Assert.True(oFE.Padron_CUIT("20111111112"), oFE.cErrorFE)
        Assert.Equal("GOMEZ", oFE.CuitPadron.apellido)
        Assert.Equal(12, oFE.CUIT_Categorias(0).idCategoria)
        Assert.Equal("1143215678", oFE.CUIT_Telefonos(0).numero)
        Assert.Equal("mlgomez@example.com", oFE.CUIT_emails(0).direccion)
        ' For a person without relations CUIT_Relaciones is Nothing, rather than the company's
        ' list from the previous query.
        Assert.Null(oFE.CUIT_Relaciones)

        Assert.False(oFE.Padron_CUIT("20999999990"))
        Assert.Contains("No existe persona con ese Id", oFE.cErrorFE)
        ' A failed lookup leaves the last found person's data in place.
        Assert.Equal("20111111112", oFE.CUIT_IDPersona)
    End Sub

End Class
