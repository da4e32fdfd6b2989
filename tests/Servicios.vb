' The tests run one at a time: they share the AFIP stubs, and so their vouchers.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the AFIP stubs in this process, on the port of the WSCDC URL in the tests' config, and
''' gives each test a WebServices_FE begun behind the licence check: it is set up as Inicializar
''' sets it up after the check, with a ticket from the stubs' WSAA for the test certificate.
''' </summary>
Friend Module Servicios

    Public Const Cuit As String = "20000000001"
    ' Nothing listens on port 1 here: a service that can't be reached.
    Public Const SinServicio As String = "http://127.0.0.1:1"
    Public ReadOnly Certificado As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prueba.pfx")
    Public ReadOnly Url As String
    Public ReadOnly UrlWsaa As String
    Public ReadOnly Hoy As String = DateTime.Now.ToString("yyyyMMdd")

    Sub New()
        Dim uri As New Uri(New WS_Verifica_CPB.Service().Url)
        Url = "http://127.0.0.1:" & uri.Port.ToString
        UrlWsaa = Url & "/ws/services/LoginCms"
        Dim oServidor As New AfipStubs.Servidor(uri.Port)
        oServidor.Iniciar()
    End Sub

    ''' <summary>
    ''' A new, empty folder, ending in its separator as WebServices_FE.Path does.
    ''' </summary>
    Public Function Carpeta() As String
        Dim cCarpeta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(cCarpeta)
        Return cCarpeta
    End Function

    Public Function FE() As WebServices_FE
        Dim oFE As New WebServices_FE
        oFE.Path = Carpeta()
        Dim oTicket As New AFIP_Autentica
        Assert.True(oTicket.Init_WSAA(UrlWsaa, "wsfe", Certificado, "prueba", Cuit, "", oFE.Path & "AFIP_TA.XML"), oTicket.cError)
        oFE.objTicketRespuesta = oTicket
        oFE.Autorizacion = New WS_FE.FEAuthRequest With {.Token = oTicket.Token, .Sign = oTicket.Sign, .Cuit = CLng(oTicket.cCUITRepresentado)}
        oFE.WS.Url = Url & "/wsfev1/service.asmx"
        For Each campo As String() In {({"cURLAutentica", UrlWsaa}), ({"cCertificado", Certificado}), ({"cPassword", "prueba"}), ({"cClaveCUIT", Cuit}), ({"cLicenciaXML", ""})}
            GetType(WebServices_FE).GetField(campo(0), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(oFE, campo(1))
        Next
        Return oFE
    End Function

    ''' <summary>
    ''' Asks for the CAE of the next Factura A of that point of sale, with the window's VAT lines
    ''' (10,5% and 21%) and this CUIT as the receiver; nSalto 1 is the next number.
    ''' </summary>
    Public Function Facturar(ByVal oFE As WebServices_FE, ByVal cPtoVta As String, Optional ByVal nSalto As Integer = 1) As Boolean
        Assert.True(oFE.ObtenerUltimoNro(cPtoVta, "1"), oFE.cErrorFE)
        Assert.True(oFE.InformarIVA("4", "90,60", "9,51"))
        Assert.True(oFE.InformarIVA("5", "50,00", "10,50"))
        Return oFE.Obtener_CAE("1", cPtoVta, "1", "80", Cuit, (oFE.UltimoNroCpb + nSalto).ToString, "0", "0", Hoy, Hoy, Hoy, Hoy, "1", "PES")
    End Function

End Module
