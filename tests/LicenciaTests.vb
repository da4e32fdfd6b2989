Public Class LicenciaTests

    ' Inicializar corta en la falta del certificado y de la licencia, y con una licencia en su lugar
    ' no pasa nunca, porque su clave no está en el código.
    <Fact>
    Public Sub Inicializar_NoPasaElControlDeLicencia()
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(carpeta)
        Dim certificado As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prueba.pfx")
        Dim licencia As String = Path.Combine(carpeta, "CUIT.xml")
        Dim oFE As New WebServices_FE

        Assert.False(oFE.Inicializar(Path.Combine(carpeta, "no.pfx"), "20000000001", licencia, "http://127.0.0.1:1/", "http://127.0.0.1:1/", ""))
        Assert.Equal("El certificado PFX no existe.", oFE.cErrorFE)

        Assert.False(oFE.Inicializar(certificado, "20000000001", licencia, "http://127.0.0.1:1/", "http://127.0.0.1:1/", ""))
        Assert.Equal("La licencia XML no existe.", oFE.cErrorFE)

        File.WriteAllText(licencia, "<Licencia_WSFE><Credencial><LLave>MjAwMDAwMDAwMDE=</LLave></Credencial></Licencia_WSFE>")
        Dim bPaso As Boolean = False
        Try
            bPaso = oFE.Inicializar(certificado, "20000000001", licencia, "http://127.0.0.1:1/", "http://127.0.0.1:1/", "prueba")
        Catch ex As Exception
        End Try
        Assert.False(bPaso)
        Assert.Null(oFE.Autorizacion)
    End Sub

End Class
