Imports System.IO
Imports System.Xml.Serialization
Imports System.Net
Imports System.Net.Mail

''' <summary>
''' These three GUIDs identify the class, its interface and its events to COM clients, and they must
''' stay equal to the constants below. Changing any of them breaks clients bound to the registered
''' values.
''' </summary>
<Microsoft.VisualBasic.ComClass("B2D03F62-AB5A-4B58-A5BC-0ADCFBE5E1E8", "6FFA4159-7A2A-4DDB-8BFE-7E5A5FCFA090", "96E1ABEE-88C7-421B-8660-A23A142193AC")> _
Public Class WebServices_FE

#Region "COM GUIDs"
    ''' <summary>
    ''' Must match the first value of the ComClass attribute; the next two constants match the
    ''' second and third.
    ''' </summary>
    Public Const ClassId As String = "B2D03F62-AB5A-4B58-A5BC-0ADCFBE5E1E8"
    Public Const InterfaceId As String = "6FFA4159-7A2A-4DDB-8BFE-7E5A5FCFA090"
    Public Const EventsId As String = "96E1ABEE-88C7-421B-8660-A23A142193AC"
#End Region

    ' Propiedades y objetos públicos
    ' Variables públicas
    Public cPathCertificado As String = ""

    ''' <summary>
    ''' Holds the WSFE ticket from Inicializar.
    ''' </summary>
    Public objTicketRespuesta As AFIP_Autentica
    Public UltimoNumeroAutorizado As WS_FE.FERecuperaLastCbteResponse

    Public nCantRegis As Integer
    Public nTipoCpb As Integer
    Public nNroPVenta As Integer
    Public nConcepto As Integer
    Public nTipoDocto As Integer
    Public nNroDocto As Int64
    Public nCpbDesde As Int64
    Public nCpbHasta As Int64
    Public FEmision As String
    Public nMontoGravado As Double
    Public nMontoNoGravado As Double
    Public nMontoExento As Double
    Public nTotalIVAs As Double
    Public nMontoTributos As Double
    Public nMontoTotal As Double
    Public cFServDesde As String
    Public cFServHasta As String
    Public FVencCpbServ As String
    Public cCodigoMoneda As String
    Public nCotizaMoneda As Double
    Public TasasIVA As New TasasIVA
    ''' <summary>
    ''' Entries are added by the Informar, SubTotalesIVA, ComprobanteAsociado and eMail_ methods.
    ''' Obtener_CAE empties the IVA, tax and associated-voucher tables once it has built its request,
    ''' and eMail_Enviar the attachments and addresses once it has tried to send its message; the
    ''' other tables remain for every later request on the same instance.
    ''' </summary>
    Public TablaAlicuotasIVA As New ArrayList
    Public TablaTributos As New ArrayList
    Public TablaItems As New ArrayList
    Public TablaCpbAsociado As New ArrayList
    Public TablaSubTotalesIVA As New ArrayList
    Public TablaAdjuntos As New ArrayList
    Public TablaCorreos As New ArrayList

    ''' <summary>
    ''' Nothing until Inicializar succeeds. Every WSFE request sends it.
    ''' </summary>
    Public Autorizacion As WS_FE.FEAuthRequest
    Public WS As New WS_FE.Service

    Private oWSCDC_Autentica As New AFIP_Autentica
    Private WSCDC_Autoriza As New WS_Verifica_CPB.CmpAuthRequest
    Private URL_WSCDC As String

    ''' <summary>
    ''' Starts as "A" so WSCDC_Resultado has a value before any verification runs.
    ''' </summary>
    Private WSCDC_Resulta As String = "A" ' Inicialización de resultado de comprobante.

    Private oWS_CUIT_Autentica As New AFIP_Autentica
    Private oWS_CUIT_Token As String = ""
    Private oWS_CUIT_Sign As String = ""
    Private oWS_CUIT_cCUITRepresentado As String = ""

    Private URL_Padron_CUIT As String

    ' Variables privadas
    Private cPath As String = My.Computer.FileSystem.CurrentDirectory & "\"
    Private cNroCAE As String
    Private cFechaCAE As String
    Private UltimoNroAutorizado As Integer
    ''' <summary>
    ''' The single error slot read through cErrorFE. Most methods overwrite it, and several clear it
    ''' when they start.
    ''' </summary>
    Private cError As String = ""
    Private cAuthServer As String = ""
    Private cAppServer As String = ""
    Private cDbServer As String = ""

    Private cURLAutentica As String = ""
    Private cTipoServ As String = "wsfe"
    Private cCertificado As String = ""
    Private cPassword As String = ""
    Private cClaveCUIT As String = ""
    Private cLicenciaXML As String = ""

    ' Variables para el envío de Correos
    Public e_cUsuario_Mail As String = "", e_cUsuario_Nombre As String = "", e_cUsuario_Cuenta As String = "", e_cPassword As String = ""
    Public e_cSMTP As String = ""
    ''' <summary>
    ''' These defaults apply until eMail_Setup replaces them.
    ''' </summary>
    Public e_nPuerto As Integer = 587
    Public e_lCuerpoHTML As Boolean = True
    Public e_lEnableSSL As Boolean = True
    Public e_nPrioridad As Integer = 0
    Public e_cAsunto As String = ""

    Private oPersona As Object

    ''' <summary>
    ''' This must succeed before any other call. It validates the inputs, checks the license against
    ''' the CUIT, gets the WSAA ticket and builds Autorizacion, which every WSFE request sends. The
    ''' certificate, password, CUIT, license and authentication URL it keeps are reused by
    ''' WSCDC_Inicializa and Padron_CUIT_Inicializa. On failure it returns False and cErrorFE holds
    ''' the reason.
    ''' </summary>
    Public Function Inicializar(ByVal cCertificado As String, ByVal cCUIT As String, ByVal cLicenciaXML As String, ByVal cURLAutentica As String, ByVal URL_WSFE As String, ByVal cPassword As String) As Boolean

        ' Función que inicializa todos los parámetros del objeto, para encapsular el método y la lógica de la solución.
        ' Parámetros de inicialización:
        '   cCertificado = (Cadena de caracteres) - Path completo del certificado a utilizar, incluídas unidad y extensión.
        '   cCUIT        = (Cadena de caracteres) - CUIT en formato de clave.
        '   cLicenciaXML = (Cadena de caracteres) - Path, directorio y nombre de archivo XML con la clave a obtener.
        '   cURLAutentica= (Cadena de caracteres) - Link del servidor de autenticación.
        '   URL_WSFE     = (Cadena de caracteres) - Link del servidor de facturación electrónica.
        '   cPassword    = (Cadena de caracteres) - Parámetro opcional con la clave en texto, si se hubiese ingresado junto al cert.

        Dim cLicencia As String
        Dim cLicenciaDesencrip As String = ""
        Dim cLicenciaCUIT As String = ""
        Dim n As Encriptacion

        If String.IsNullOrEmpty(cCertificado) Or Not File.Exists(cCertificado) Then
            Me.cError = "El certificado PFX no existe."
            Inicializar = False
            Exit Function
        End If

        If String.IsNullOrEmpty(cLicenciaXML) Or Not File.Exists(cLicenciaXML) Then
            Me.cError = "La licencia XML no existe."
            Inicializar = False
            Exit Function
        End If

        If String.IsNullOrEmpty(cURLAutentica) Then
            Me.cError = "Falta especificar el link para autenticación de AFIP."
            Inicializar = False
            Exit Function
        End If

        If String.IsNullOrEmpty(URL_WSFE) Then
            Me.cError = "Falta especificar el link para obtención del CAE."
            Inicializar = False
            Exit Function
        End If

        n = New Encriptacion

        cLicenciaDesencrip = ""
        cLicenciaCUIT = ""

        ' Obtiene la cadena de códigos de licencia
        Me.cPathCertificado = cLicenciaXML
        ' After this line cPathCertificado holds the license XML path, not the certificate path.
        cLicencia = n.XML_Lee(Me.cPathCertificado, "LLave", "Licencia_WSFE", "Credencial")
        cLicenciaDesencrip = n.Desencriptar(cLicencia)

        ' Obtiene el CUIT de la cadena de códigos de licencia
        For i = 0 To cLicenciaDesencrip.Length - 1 Step 2
            cLicenciaCUIT = cLicenciaCUIT & cLicenciaDesencrip.Substring(i, 1)
        Next

        ' This is an exact, case-sensitive string comparison. cCUIT must be written exactly like
        ' the CUIT held in the license, including dashes or their absence.
        If cLicenciaCUIT <> cCUIT Then
            Me.cError = "El CUIT ingresado no coincide con la licencia registrada."
            Inicializar = False
            Exit Function
        End If

        ' Turns Nothing into an empty string before the value is handed to Init_WSAA.
        If String.IsNullOrEmpty(cPassword) Then cPassword = ""

        ' Inicializa aquí los parámetros necesarios del servicio
        Me.objTicketRespuesta = New AFIP_Autentica
        Me.cError = ""

        Try

            ' Verificar disponibilidad de conexión a Internet
            If Not My.Computer.Network.IsAvailable Then
                Me.cError = "Verifique su conexión a internet."
                Inicializar = False
                GoTo Salida1
            End If

            Me.cTipoServ = "wsfe"
            ' Each service keeps its ticket in its own file under cPath: AFIP_TA.XML here,
            ' AFIP_TA_CPB.xml and AFIP_CUIT.xml for the others. Changing Path before this call
            ' therefore moves the file.
            Me.objTicketRespuesta.Init_WSAA(cURLAutentica, Me.cTipoServ, cCertificado, cPassword, cLicenciaCUIT, cLicenciaXML, Me.cPath & "AFIP_TA.XML")

            ' Init_WSAA reports failure through its cError field rather than by throwing, so this
            ' check is what stops the initialization.
            If Me.objTicketRespuesta.cError <> "" Then
                Me.cError = Me.objTicketRespuesta.cError
                Inicializar = False
                GoTo Salida1
            End If

            ' Credentials are stored only after a successful authentication. Later service
            ' initializations therefore never run with values from a failed attempt.
            Me.cURLAutentica = cURLAutentica
            Me.cCertificado = cCertificado
            Me.cPassword = cPassword
            Me.cClaveCUIT = cLicenciaCUIT
            Me.cLicenciaXML = cLicenciaXML

            If String.IsNullOrEmpty(URL_WSFE) Then
                cURLAutentica = "https://wswhomo.afip.gov.ar/wsfev1/service.asmx"
            Else
                Me.WS.Url = URL_WSFE
            End If

            ' Token, Sign and the represented CUIT come from the ticket just obtained. Every WSFE
            ' call in this class sends this object.
            Me.Autorizacion = New WS_FE.FEAuthRequest
            Me.Autorizacion.Token = Me.objTicketRespuesta.Token
            Me.Autorizacion.Sign = Me.objTicketRespuesta.Sign
            Me.Autorizacion.Cuit = Me.objTicketRespuesta.cCUITRepresentado

            ' Inicialización de parámetros para el servicio
            nCantRegis = 1
            Me.UltimoNroAutorizado = 0
            nTipoCpb = 1
            nNroPVenta = 1
            FEmision = ""
            nConcepto = 1
            nTipoDocto = 1
            nNroDocto = 0
            nCpbDesde = 0
            nCpbHasta = 0
            FEmision = ""
            nMontoGravado = 0
            nMontoNoGravado = 0
            nMontoExento = 0
            nTotalIVAs = 0
            nMontoTributos = 0
            nMontoTotal = 0
            cFServDesde = ""
            cFServHasta = ""
            FVencCpbServ = ""
            cCodigoMoneda = "PES"
            nCotizaMoneda = 1

        Catch ex As Exception
            If String.IsNullOrEmpty(cError) Then
                Me.cError = "WSAA. Error al obtener el ticket de acceso. " & Me.objTicketRespuesta.cError
            Else
                Me.cError = ". " & cError & Me.objTicketRespuesta.cError
            End If
            Inicializar = False
            GoTo Salida1
        End Try

        Inicializar = True

Salida1:

    End Function

    ''' <summary>
    ''' Queues one associated voucher for the next Obtener_CAE. Accepted ranges are code 1-999,
    ''' point of sale 1-9999 and number 1-99999999. Val reads only the leading number of each
    ''' string, so "12abc" passes as 12.
    ''' </summary>
    Public Function ComprobanteAsociado(ByVal NroComprobante As String, ByVal PuntoVenta As String, ByVal Codigo As String) As Boolean
        ' Función para informar el comprobante asociado en notas de crédito.
        ' Parámetros de inicialización:
        '   NroComprobante = Formato numérico.
        '   PuntoVenta = Formato numérico.
        '   Codigo = Formato numérico.

        Dim oComp As New ComprobanteAsociado

        If String.IsNullOrEmpty(Codigo) Or (Val(Codigo) <= 0 Or Val(Codigo) > 999) Then
            Me.cError = "Verifique el código de comprobante."
            Return False
        End If
        If String.IsNullOrEmpty(PuntoVenta) Or (Val(PuntoVenta) <= 0 Or Val(PuntoVenta) > 9999) Then
            Me.cError = "Verifique el punto de venta ingresado."
            Return False
        End If
        If String.IsNullOrEmpty(NroComprobante) Or (Val(NroComprobante) <= 0 Or Val(NroComprobante) > 99999999) Then
            Me.cError = "Verifique el número de comprobante ingresado."
            Return False
        End If

        oComp.Codigo = Val(Codigo)
        oComp.PVenta = Val(PuntoVenta)
        oComp.NroComprobante = Val(NroComprobante)

        If Val(Codigo) > 0 Then
            Me.TablaCpbAsociado.Add(oComp)
        End If

        Return True

    End Function

    ''' <summary>
    ''' No return type is declared, so COM clients receive a Variant holding a Boolean. On success
    ''' UltimoNroCpb holds the last authorized number for this point of sale and voucher type.
    ''' </summary>
    Public Function ObtenerUltimoNro(ByVal nPuntoVenta As String, ByVal nCodigoCpb As String)

        ' Parámetros de entrada:
        ' nPuntoVenta         - Punto de venta, en modalidad numérica.
        ' nCodigoCpb          - Código de comprobante, en modalidad numérica.

        Dim nEstado As Boolean

        ' CInt throws on text that is not numeric, and these checks run before the Try. Both
        ' arguments must therefore be numeric strings. The point of sale accepts 1-99999 here.
        If CInt(nPuntoVenta) <= 0 Or CInt(nPuntoVenta) > 99999 Then
            Me.cError = "Verifique el punto de venta especificado."
            Return False
        End If

        If CInt(nCodigoCpb) <= 0 Or CInt(nCodigoCpb) > 999 Then
            Me.cError = "Verifique el código de comprobante especificado."
            Return False
        End If

        nEstado = True

        Try

            ' Val yields a Double that is narrowed to the Integer parameters of the proxy call.
            Me.UltimoNumeroAutorizado = Me.WS.FECompUltimoAutorizado(Me.Autorizacion, Val(nPuntoVenta), Val(nCodigoCpb))

            If UltimoNumeroAutorizado.Errors Is Nothing Then
                Me.UltimoNroAutorizado = UltimoNumeroAutorizado.CbteNro
            Else
                Me.cError = "(" & UltimoNumeroAutorizado.Errors(0).Code.ToString & ") " & UltimoNumeroAutorizado.Errors(0).Msg
                nEstado = False
            End If

        Catch ex As Exception
            Me.cError = ex.Message
            nEstado = False
        End Try

        Return nEstado

    End Function

    ''' <summary>
    ''' Asks WSFE for an issued voucher and saves the whole response as XML; nothing from the
    ''' response is kept in fields. Accepted ranges are point of sale 1-99999, type 1-999 and number
    ''' 1-99999999.
    ''' </summary>
    Public Function ConsultarEmitido(ByVal nPuntoVenta As Integer, ByVal nTipoCpb As Integer, ByVal nNroCpb As Int64)

        ' Parámetros de entrada/salida:
        ' nPuntoVenta    - Punto de venta, en modalidad numérica.
        ' nTipoCpb       - Código de comprobante, en modalidad numérica.
        ' nNroCpb        - Número de comprobante informado en AFIP, en modalidad numérica.

        Dim estado As Boolean
        Dim CpbConsultaReq As WS_FE.FECompConsultaReq
        Dim CpbConsultaResp As WS_FE.FECompConsultaResponse
        Dim strWriter As StreamWriter
        Dim XMLSerial As XmlSerializer
        Dim cNombre As String

        If nPuntoVenta <= 0 Or nPuntoVenta > 99999 Then
            Me.cError = "Verifique el punto de venta especificado."
            Return False
        End If
        If nTipoCpb <= 0 Or nTipoCpb > 999 Then
            Me.cError = "Verifique el código de comprobante especificado."
            Return False
        End If
        If nNroCpb <= 0 Or nNroCpb > 99999999 Then
            Me.cError = "Verifique el número de comprobante especificado."
            Return False
        End If

        estado = True
        CpbConsultaReq = New WS_FE.FECompConsultaReq
        cNombre = ""

        Try

            CpbConsultaReq.PtoVta = nPuntoVenta
            CpbConsultaReq.CbteTipo = nTipoCpb
            CpbConsultaReq.CbteNro = nNroCpb

            CpbConsultaResp = Me.WS.FECompConsultar(Me.Autorizacion, CpbConsultaReq)

            ' The file is named only after the voucher number, for example 123.xml. The same
            ' number from another point of sale or type writes the same file, and StreamWriter
            ' replaces an existing one.
            cNombre = CpbConsultaResp.ResultGet.CbteDesde.ToString & ".xml"

            strWriter = New StreamWriter(Me.cPath & cNombre)
            XMLSerial = New XmlSerializer(CpbConsultaResp.GetType)
            XMLSerial.Serialize(strWriter, CpbConsultaResp)
            strWriter.Close()

        Catch ex As Exception
            Me.cError = If(CpbConsultaResp Is Nothing OrElse CpbConsultaResp.Errors Is Nothing, ex.Message, "(" & CpbConsultaResp.Errors(0).Code.ToString & ") " & CpbConsultaResp.Errors(0).Msg)
            estado = False
        End Try

        Return estado

    End Function

    Public Function InformarIVA(ByVal CodigoIVA As String, ByVal NetoGravado As String, ByVal ImporteIVA As String) As Boolean

        ' Parámetros de la función:
        ' CodigoIVA        = Código de base imponible IVA, en modalidad numérica.
        ' NetoGravado      = Neto gravado asociado a la alícuota de IVA, en modalidad numérica.
        ' ImporteIVA       = Importe en pesos calculado a partir de la alícuota de IVA, en modalidad numérica.

        Dim RenglonIVA As New TasasIVA

        RenglonIVA.Id = Convert.ToUInt32(CodigoIVA)
        RenglonIVA.BaseImp = Convert.ToDouble(NetoGravado)
        RenglonIVA.Importe = Convert.ToDouble(ImporteIVA)

        TablaAlicuotasIVA.Add(RenglonIVA)

        Return True

    End Function

    ''' <summary>
    ''' Adds one tax line for the next Obtener_CAE, which sums Importe into ImpTrib. Conversion
    ''' rules are the same as in InformarIVA.
    ''' </summary>
    Public Function InformarTributo(ByVal ID As String, ByVal Descripcion As String, ByVal BaseImponible As String, ByVal Alicuota As String, ByVal Importe As String) As Boolean

        ' Parámetros de la función:
        ' ID               = Código del tributo aplicado.
        ' Descripcion      = Descripción del tributo aplicado.
        ' BaseImponible    = Base imponible asociada al tributo, en modalidad numérica.
        ' Alicuota         = Porcentaje de alícuota asociado al ID y descripción, en modalidad numérica.
        ' Importe          = Importe en pesos calculado a partir de la alícuota de tributo, en modalidad numérica.

        Dim oTributo As New Tributos

        oTributo.Id = Convert.ToUInt32(ID)
        oTributo.Desc = Descripcion
        oTributo.BaseImp = Convert.ToDouble(BaseImponible)
        oTributo.Alic = Convert.ToDouble(Alicuota)
        oTributo.Importe = Convert.ToDouble(Importe)

        TablaTributos.Add(oTributo)

        Return True

    End Function

    ''' <summary>
    ''' The line is kept in TablaSubTotalesIVA, which Obtener_CAE does not read.
    ''' </summary>
    Public Function SubTotalesIVA(ByVal Codigo As String, ByVal Importe As String) As Boolean

        ' Parámetros de la función:
        ' Código           = Código de IVA aplicado.
        ' Importe          = Sumatoria del IVA de la misma alícuota.

        Dim oSubTotIVA As New SubTotalesIVA

        If String.IsNullOrEmpty(Codigo) Or (Val(Codigo) <= 0 Or Val(Codigo) > 999) Then
            Me.cError = "Verifique el código de IVA."
            Return False
        End If
        If String.IsNullOrEmpty(Importe) Or Val(Importe) <= 0 Then
            Me.cError = "Debe ingresar el importe de IVA."
            Return False
        End If

        oSubTotIVA.Id = Val(Codigo)
        oSubTotIVA.Importe = Convert.ToDouble(Importe)

        TablaSubTotalesIVA.Add(oSubTotIVA)

        Return True

    End Function

    Public Function Obtener_CAE(ByVal CbteTipo As String, ByVal PtoVta As String, ByVal Concepto As String, ByVal DoctoTipo As String, ByVal DoctoNro As String, ByVal CpbNro As String, ByVal ImpNetoNoGrav As String, ByVal ImpExento As String, ByVal CpbFecha As String, ByVal FchServDesde As String, ByVal FchServHasta As String, ByVal FchVtoPago As String, ByVal MontoCotiz As String, ByVal CotizID As String) As Boolean

        Dim FeCabReq As New WS_FE.FECAECabRequest

        Dim CbteAsoc() As WS_FE.CbteAsoc

        Dim ImporteIVA As WS_FE.AlicIva
        Dim ImporteIVA_A() As WS_FE.AlicIva
        Dim Detalles() As WS_FE.FECAEDetRequest = New WS_FE.FECAEDetRequest(0) {}
        Dim Detalle As New WS_FE.FECAEDetRequest
        Dim oRequest As New WS_FE.FECAERequest
        Dim oResponse As New WS_FE.FECAEResponse

        Dim bResp As Boolean = True
        Dim bOk As Boolean = True

        Dim cNombre As String

        Dim nTotNetosGravados As Double = 0
        Dim nTotImpIVA As Double = 0
        Dim nTotImpTrib As Double = 0
        Dim nCantReg As Integer
        Dim nX As Integer
        Dim nTotalCpb As Double

        Dim TribItem() As WS_FE.Tributo
        Dim oTributo As WS_FE.Tributo

        ' Asigna los tributos recibidos en el registro de la tabla.
        TribItem = New WS_FE.Tributo(TablaTributos.Count - 1) {}
        For nX = 0 To TablaTributos.Count - 1
            ' A fresh Tributo per pass keeps the array entries independent of each other.
            oTributo = New WS_FE.Tributo
            oTributo.Id = CType(TablaTributos.Item(nX), Tributos).Id
            oTributo.Desc = CType(TablaTributos.Item(nX), Tributos).Desc
            oTributo.BaseImp = CType(TablaTributos.Item(nX), Tributos).BaseImp
            oTributo.Alic = CType(TablaTributos.Item(nX), Tributos).Alic
            oTributo.Importe = CType(TablaTributos.Item(nX), Tributos).Importe

            TribItem(nX) = oTributo

            ' Each tributo amount is rounded to two decimals before it is added, so the total
            ' equals the sum of the rounded lines. Two lines of 1.004 give 1.00 + 1.00 = 2.00,
            ' while rounding the raw sum would give 2.01.
            nTotImpTrib = nTotImpTrib + System.Math.Round(CType(TablaTributos.Item(nX), Tributos).Importe, 2)
        Next

        ' Asigna las alícuotas y sus importes a la solicitud
        ImporteIVA_A = New WS_FE.AlicIva(TablaAlicuotasIVA.Count - 1) {}
        For nX = 0 To TablaAlicuotasIVA.Count - 1
            ImporteIVA = New WS_FE.AlicIva
            ImporteIVA.Id = CType(TablaAlicuotasIVA.Item(nX), TasasIVA).Id
            ImporteIVA.BaseImp = CType(TablaAlicuotasIVA.Item(nX), TasasIVA).BaseImp
            ImporteIVA.Importe = CType(TablaAlicuotasIVA.Item(nX), TasasIVA).Importe

            ImporteIVA_A(nX) = ImporteIVA
            ' Base amounts and IVA amounts are rounded per line for the same reason. ImpNeto and
            ' ImpIVA then match the sums of the rounded Iva entries actually sent.
            nTotNetosGravados = nTotNetosGravados + System.Math.Round(CType(TablaAlicuotasIVA.Item(nX), TasasIVA).BaseImp, 2)
            nTotImpIVA = nTotImpIVA + System.Math.Round(CType(TablaAlicuotasIVA.Item(nX), TasasIVA).Importe, 2)
        Next

        ' Asigna, de ser necesario, el array de cabecera
        nCantReg = Me.TablaCpbAsociado.Count
        ' CbteAsoc needs one slot per associated voucher, so its upper bound is Count - 1. With no
        ' associated vouchers it becomes a one-slot array holding Nothing, which is never attached
        ' because the detail takes CbtesAsoc only when the table has entries.
        If nCantReg > 0 Then
            nCantReg = nCantReg - 1
        Else
            nCantReg = 0
        End If

        ' Asigna, de ser necesario, los objetos múltiples del tipo cabecera
        ReDim CbteAsoc(nCantReg)
        Dim CbteAsocAntEnvia As New WS_FE.CbteAsoc
        If Me.TablaCpbAsociado.Count > 0 Then
            For nX = 0 To Me.TablaCpbAsociado.Count - 1
                ' A new CbteAsoc is created on every pass so each array slot is a separate object.
                ' Reusing one instance would leave every slot pointing at the last voucher.
                CbteAsocAntEnvia = New WS_FE.CbteAsoc
                CbteAsocAntEnvia.Tipo = CType(Me.TablaCpbAsociado.Item(nX), ComprobanteAsociado).Codigo
                CbteAsocAntEnvia.PtoVta = CType(Me.TablaCpbAsociado.Item(nX), ComprobanteAsociado).PVenta
                CbteAsocAntEnvia.Nro = CType(Me.TablaCpbAsociado.Item(nX), ComprobanteAsociado).NroComprobante
                CbteAsoc(nX) = CbteAsocAntEnvia
            Next
        End If

        ' Calcula el importe total del comprobante a partir de los importes gravados, no gravados, exentos, IVA e impuestos
        ' que se adjudcan al comprobante.
        nTotalCpb = nTotNetosGravados + nTotImpIVA + nTotImpTrib + Convert.ToDouble(ImpNetoNoGrav) + Convert.ToDouble(ImpExento)

        ' Carga los parámetros generales de la solicitud de CAE
        FeCabReq.PtoVta = CType(PtoVta, Integer)
        ' CantReg is 1 because exactly one detail goes in Detalles and CbteDesde equals CbteHasta.
        ' Each call therefore authorizes a single voucher number.
        FeCabReq.CantReg = 1
        FeCabReq.CbteTipo = CType(CbteTipo, Integer)
        With Detalle
            .Concepto = CType(Concepto, Integer)
            .DocTipo = CType(DoctoTipo, Integer)
            .DocNro = CType(DoctoNro, Int64)
            .CbteDesde = CType(CpbNro, Int64)
            .CbteHasta = CType(CpbNro, Int64)
            .CbteFch = CpbFecha
            .ImpTotal = System.Math.Round(nTotalCpb, 2)
            .ImpTotConc = System.Math.Round(Convert.ToDouble(ImpNetoNoGrav), 2)
            .ImpNeto = System.Math.Round(nTotNetosGravados, 2)
            .ImpOpEx = System.Math.Round(Convert.ToDouble(ImpExento), 2)
            .ImpIVA = System.Math.Round(nTotImpIVA, 2)
            .ImpTrib = System.Math.Round(nTotImpTrib, 2)
            .MonId = CotizID
            ' The exchange rate keeps six decimals, while every money amount is rounded to two.
            .MonCotiz = System.Math.Round(Convert.ToDouble(MontoCotiz), 6)
        End With

        ' Completamos con archivos comprobantes (en caso de corresponder)
        If Concepto <> "1" Then
            Detalle.FchServDesde = FchServDesde
            Detalle.FchServHasta = FchServHasta
            Detalle.FchVtoPago = FchVtoPago
        End If
        If Me.TablaTributos.Count > 0 Then
            Detalle.Tributos = TribItem
        End If
        If Me.TablaAlicuotasIVA.Count > 0 Then
            Detalle.Iva = ImporteIVA_A
        End If
        If Me.TablaCpbAsociado.Count > 0 Then
            Detalle.CbtesAsoc = CbteAsoc
        End If

        ' Se completa el item detalles para el envío de la solicitud
        oRequest.FeCabReq = FeCabReq
        Detalles(0) = Detalle
        oRequest.FeDetReq = Detalles

        ' The queued lines are spent on this request, so the next voucher starts with none.
        Me.TablaAlicuotasIVA.Clear()
        Me.TablaTributos.Clear()
        Me.TablaCpbAsociado.Clear()

        ' Se solicita el CAE
        cNombre = System.DateTime.Now.ToString("yyyyMMdd") & "_" & String.Format("{0:HHmmss}", System.DateTime.Now)

        Try

            ' The previous CAE is cleared so Nro_CAE and Fecha_CAE are empty, not left over from
            ' an earlier voucher, when this request fails.
            Me.cNroCAE = ""
            Me.cFechaCAE = ""
            oResponse = Me.WS.FECAESolicitar(Me.Autorizacion, oRequest)

            ' Escribe la solicitud en un archivo estándar
            Dim oXMLSerial_Solicitud As New XmlSerializer(oRequest.GetType)
            ' The request is written only after the service call returns. Because the name is
            ' fixed, each request replaces the previous CAESolicitud.xml.
            Dim StrWrite_Solicitud As New StreamWriter(Me.cPath & "CAESolicitud.xml")
            oXMLSerial_Solicitud.Serialize(StrWrite_Solicitud, oRequest)
            StrWrite_Solicitud.Close()

            ' An empty CAE means the voucher was not authorized. That path records the first
            ' observation or service error in cErrorFE and writes the response to a CAE_Error file.
            If oResponse.FeDetResp(0).CAE <> "" Then

                Me.cNroCAE = oResponse.FeDetResp(0).CAE
                Me.cFechaCAE = oResponse.FeDetResp(0).CAEFchVto

                Dim oXMLSerial As New XmlSerializer(oResponse.GetType)
                ' The accepted response is stored under the CAE number plus the timestamp, so each
                ' authorization gets its own file.
                Dim strWriter As New StreamWriter(Me.cPath & Me.cNroCAE & "_" & cNombre & ".xml")
                oXMLSerial.Serialize(strWriter, oResponse)
                strWriter.Close()
            Else
                bResp = False
                If oResponse.FeDetResp(0).Observaciones IsNot Nothing Then Me.cError = "(" & oResponse.FeDetResp(0).Observaciones(0).Code.ToString & ") " & oResponse.FeDetResp(0).Observaciones(0).Msg
            End If

        Catch ex As Exception
            bResp = False
            Me.cError = ex.Message
        End Try

        ' Both a rejected voucher and an exception thrown during the call or the file writing end
        ' up here. A service error, when there is one, takes the place of the observation or the
        ' exception's message.
        If Not bResp Then
            If oResponse.Errors IsNot Nothing Then Me.cError = "(" & oResponse.Errors(0).Code.ToString & ") " & oResponse.Errors(0).Msg
            Dim oXMLSerial_Error As New XmlSerializer(oResponse.GetType)
            Dim strWriter_Error As New StreamWriter(Me.cPath & "CAE_Error_" & cNombre & ".xml")
            oXMLSerial_Error.Serialize(strWriter_Error, oResponse)
            strWriter_Error.Close()
            bOk = False
        End If
        Obtener_CAE = bOk

    End Function

    ''' <summary>
    ''' Rewrites Puntos_de_Venta.xml and Puntos_de_Venta.txt in cPath. The text file holds one line
    ''' per point of sale as "Nro; EmisionTipo; Bloqueado; FchBaja".
    ''' </summary>
    Public Function Lee_Puntos_Venta()

        Dim bAutor As Boolean = True
        Dim PtoVtaResp As New WS_FE.FEPtoVentaResponse
        Dim salida_punto As String

        salida_punto = ""

        ' The text file is removed before the call and reopened for append. A successful run
        ' therefore holds only the current list, and a failed one holds none of the old list.
        If My.Computer.FileSystem.FileExists(Me.cPath & "Puntos_de_Venta.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Puntos_de_Venta.txt")
        End If

        Dim punto_vta_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Puntos_de_Venta.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            PtoVtaResp = Me.WS.FEParamGetPtosVenta(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Puntos_de_Venta.xml")
            Dim oXMLSerial As New XmlSerializer(PtoVtaResp.GetType)
            oXMLSerial.Serialize(strWriter, PtoVtaResp)
            strWriter.Close()

            ' Escribe los puntos de venta obtenidos en el archivo Puntos_de_Venta.TXT
            ' para que pueda ser leído luego por otro módulo de aplicación.
            For nX As Integer = 0 To PtoVtaResp.ResultGet.Length - 1
                salida_punto = PtoVtaResp.ResultGet(nX).Nro.ToString & "; " & PtoVtaResp.ResultGet(nX).EmisionTipo & "; " & PtoVtaResp.ResultGet(nX).Bloqueado & "; " & PtoVtaResp.ResultGet(nX).FchBaja
                punto_vta_afip.WriteLine(salida_punto)
            Next

            punto_vta_afip.Close()

        Catch ex As Exception
            Me.cError = If(PtoVtaResp.Errors Is Nothing, ex.Message, "(" & PtoVtaResp.Errors(0).Code.ToString & ") " & PtoVtaResp.Errors(0).Msg)
            punto_vta_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Puntos_Venta = bAutor

    End Function

    ''' <summary>
    ''' Same pattern as Lee_Puntos_Venta, with text lines "Id; Desc; FchDesde; FchHasta". Conceptos,
    ''' Documentos, IVA, Monedas and Datos_Opcionales use the same layout.
    ''' </summary>
    Public Function Lee_Tipos_Comprobantes()

        Dim bAutor As Boolean = True
        Dim CpbteTipoResp As New WS_FE.CbteTipoResponse
        Dim salida_comp As String

        salida_comp = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Comprobantes.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Comprobantes.txt")
        End If

        Dim comp_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Comprobantes.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            CpbteTipoResp = Me.WS.FEParamGetTiposCbte(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_Comprobantes.xml")
            Dim oXMLSerial As New XmlSerializer(CpbteTipoResp.GetType)
            oXMLSerial.Serialize(strWriter, CpbteTipoResp)
            strWriter.Close()

            For nX As Integer = 0 To CpbteTipoResp.ResultGet.Length - 1
                salida_comp = CpbteTipoResp.ResultGet(nX).Id.ToString & "; " & CpbteTipoResp.ResultGet(nX).Desc & "; " & CpbteTipoResp.ResultGet(nX).FchDesde & "; " & CpbteTipoResp.ResultGet(nX).FchHasta
                comp_afip.WriteLine(salida_comp)
            Next

            comp_afip.Close()

        Catch ex As Exception
            Me.cError = If(CpbteTipoResp.Errors Is Nothing, ex.Message, "(" & CpbteTipoResp.Errors(0).Code.ToString & ") " & CpbteTipoResp.Errors(0).Msg)
            comp_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_Comprobantes = bAutor

    End Function

    Public Function Lee_Tipos_Conceptos()

        Dim bAutor As Boolean = True
        Dim ConceptoTipoResp As New WS_FE.ConceptoTipoResponse
        Dim salida_conceptos As String

        salida_conceptos = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Conceptos.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Conceptos.txt")
        End If

        Dim conceptos_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Conceptos.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            ConceptoTipoResp = Me.WS.FEParamGetTiposConcepto(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_Conceptos.xml")
            Dim oXMLSerial As New XmlSerializer(ConceptoTipoResp.GetType)
            oXMLSerial.Serialize(strWriter, ConceptoTipoResp)
            strWriter.Close()

            For nX As Integer = 0 To ConceptoTipoResp.ResultGet.Length - 1
                salida_conceptos = ConceptoTipoResp.ResultGet(nX).Id.ToString & "; " & ConceptoTipoResp.ResultGet(nX).Desc & "; " & ConceptoTipoResp.ResultGet(nX).FchDesde & "; " & ConceptoTipoResp.ResultGet(nX).FchHasta
                conceptos_afip.WriteLine(salida_conceptos)
            Next

            conceptos_afip.Close()

        Catch ex As Exception
            Me.cError = If(ConceptoTipoResp.Errors Is Nothing, ex.Message, "(" & ConceptoTipoResp.Errors(0).Code.ToString & ") " & ConceptoTipoResp.Errors(0).Msg)
            conceptos_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_Conceptos = bAutor

    End Function

    Public Function Lee_Tipos_Documentos()

        Dim bAutor As Boolean = True
        Dim DocTipoResp As New WS_FE.DocTipoResponse
        Dim salida_docu As String

        salida_docu = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Documentos.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Documentos.txt")
        End If

        Dim docu_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Documentos.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            DocTipoResp = Me.WS.FEParamGetTiposDoc(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_Documentos.xml")
            Dim oXMLSerial As New XmlSerializer(DocTipoResp.GetType)
            oXMLSerial.Serialize(strWriter, DocTipoResp)
            strWriter.Close()

            For nX As Integer = 0 To DocTipoResp.ResultGet.Length - 1
                salida_docu = DocTipoResp.ResultGet(nX).Id.ToString & "; " & DocTipoResp.ResultGet(nX).Desc & "; " & DocTipoResp.ResultGet(nX).FchDesde & "; " & DocTipoResp.ResultGet(nX).FchHasta
                docu_afip.WriteLine(salida_docu)
            Next

            docu_afip.Close()

        Catch ex As Exception
            Me.cError = If(DocTipoResp.Errors Is Nothing, ex.Message, "(" & DocTipoResp.Errors(0).Code.ToString & ") " & DocTipoResp.Errors(0).Msg)
            docu_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_Documentos = bAutor

    End Function

    Public Function Lee_Tipos_IVA()

        Dim bAutor As Boolean = True
        Dim IVATipoResp As New WS_FE.IvaTipoResponse
        Dim salida_IVA As String

        salida_IVA = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_IVA.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_IVA.txt")
        End If

        Dim IVA_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_IVA.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            IVATipoResp = Me.WS.FEParamGetTiposIva(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_IVA.xml")
            Dim oXMLSerial As New XmlSerializer(IVATipoResp.GetType)
            oXMLSerial.Serialize(strWriter, IVATipoResp)
            strWriter.Close()

            For nX As Integer = 0 To IVATipoResp.ResultGet.Length - 1
                salida_IVA = IVATipoResp.ResultGet(nX).Id.ToString & "; " & IVATipoResp.ResultGet(nX).Desc & "; " & IVATipoResp.ResultGet(nX).FchDesde & "; " & IVATipoResp.ResultGet(nX).FchHasta
                IVA_afip.WriteLine(salida_IVA)
            Next

            IVA_afip.Close()

        Catch ex As Exception
            Me.cError = If(IVATipoResp.Errors Is Nothing, ex.Message, "(" & IVATipoResp.Errors(0).Code.ToString & ") " & IVATipoResp.Errors(0).Msg)
            IVA_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_IVA = bAutor

    End Function

    Public Function Lee_Tipos_Monedas()

        Dim bAutor As Boolean = True
        Dim monedaResp As New WS_FE.MonedaResponse
        Dim salida_moneda As String

        salida_moneda = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Monedas.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Monedas.txt")
        End If

        Dim moneda_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Monedas.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            monedaResp = Me.WS.FEParamGetTiposMonedas(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_Monedas.xml")
            Dim oXMLSerial As New XmlSerializer(monedaResp.GetType)
            oXMLSerial.Serialize(strWriter, monedaResp)
            strWriter.Close()

            For nX As Integer = 0 To monedaResp.ResultGet.Length - 1
                salida_moneda = monedaResp.ResultGet(nX).Id.ToString & "; " & monedaResp.ResultGet(nX).Desc & "; " & monedaResp.ResultGet(nX).FchDesde & "; " & monedaResp.ResultGet(nX).FchHasta
                moneda_afip.WriteLine(salida_moneda)
            Next

            moneda_afip.Close()

        Catch ex As Exception
            Me.cError = If(monedaResp.Errors Is Nothing, ex.Message, "(" & monedaResp.Errors(0).Code.ToString & ") " & monedaResp.Errors(0).Msg)
            moneda_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_Monedas = bAutor

    End Function

    Public Function Lee_Tipos_Datos_Opcionales()

        Dim bAutor As Boolean = True
        Dim OpcionalTipoResp As New WS_FE.OpcionalTipoResponse
        Dim salida_opcional As String

        salida_opcional = ""

        If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Datos_Opcionales.txt") Then
            My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Datos_Opcionales.txt")
        End If

        Dim opcional_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Datos_Opcionales.txt", True)

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            OpcionalTipoResp = Me.WS.FEParamGetTiposOpcional(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(Me.cPath & "Tipos_de_Datos_Opcionales.xml")
            Dim oXMLSerial As New XmlSerializer(OpcionalTipoResp.GetType)
            oXMLSerial.Serialize(strWriter, OpcionalTipoResp)
            strWriter.Close()

            For nX As Integer = 0 To OpcionalTipoResp.ResultGet.Length - 1
                salida_opcional = OpcionalTipoResp.ResultGet(nX).Id.ToString & "; " & OpcionalTipoResp.ResultGet(nX).Desc & "; " & OpcionalTipoResp.ResultGet(nX).FchDesde & "; " & OpcionalTipoResp.ResultGet(nX).FchHasta
                opcional_afip.WriteLine(salida_opcional)
            Next

            opcional_afip.Close()

        Catch ex As Exception
            Me.cError = If(OpcionalTipoResp.Errors Is Nothing, ex.Message, "(" & OpcionalTipoResp.Errors(0).Code.ToString & ") " & OpcionalTipoResp.Errors(0).Msg)
            opcional_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()
        Lee_Tipos_Datos_Opcionales = bAutor

    End Function

    ''' <summary>
    ''' Unlike most table reads, the old text file is deleted only after the call and the XML write
    ''' succeed. A failed call leaves the previous Tipos_de_Tributos.txt in place.
    ''' </summary>
    Public Function Lee_Tipos_Tributos()

        Dim bAutor As Boolean = True
        Dim TributosTipoResp As New WS_FE.FETributoResponse
        Dim salida_Tributos As String

        salida_Tributos = ""

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            TributosTipoResp = Me.WS.FEParamGetTiposTributos(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriterT As New StreamWriter(Me.cPath & "Tipos_de_Tributos.xml")
            Dim oXMLSerialT As New XmlSerializer(TributosTipoResp.GetType)
            oXMLSerialT.Serialize(strWriterT, TributosTipoResp)
            strWriterT.Close()

            If My.Computer.FileSystem.FileExists(Me.cPath & "Tipos_de_Tributos.txt") Then
                My.Computer.FileSystem.DeleteFile(Me.cPath & "Tipos_de_Tributos.txt")
            End If

            Dim Tributos_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Tipos_de_Tributos.txt", True)

            For nX As Integer = 0 To TributosTipoResp.ResultGet.Length - 1
                salida_Tributos = TributosTipoResp.ResultGet(nX).Id.ToString & "; " & TributosTipoResp.ResultGet(nX).Desc & "; " & TributosTipoResp.ResultGet(nX).FchDesde & "; " & TributosTipoResp.ResultGet(nX).FchHasta
                Tributos_afip.WriteLine(salida_Tributos)
            Next

            Tributos_afip.Close()

        Catch ex As Exception
            Me.cError = If(TributosTipoResp.Errors Is Nothing, ex.Message, "(" & TributosTipoResp.Errors(0).Code.ToString & ") " & TributosTipoResp.Errors(0).Msg)
            bAutor = False
        End Try

        Me.WS.Dispose()

        Lee_Tipos_Tributos = bAutor

    End Function

    ''' <summary>
    ''' ID_Moneda has no declared type and arrives as Object. Use a code listed by
    ''' Lee_Tipos_Monedas. The result ends up as one line "MonId; MonCotiz; FchCotiz" in
    ''' Cotizacion_Moneda_&lt;ID&gt;.txt.
    ''' </summary>
    Public Function Lee_Cotizacion_Moneda(ByVal ID_Moneda)

        ' Parámetros requeridos:
        '   ID_Moneda = Código de moneda, según el stock obtenido del método Lee_Tipos_Monedas

        If String.IsNullOrEmpty(ID_Moneda) Then
            Me.cError = "Debe ingresar un código de moneda."
            Return False
        End If

        Dim bAutor As Boolean = True
        Dim salida_dato As String
        Dim moneda_afip As System.IO.StreamWriter
        Dim cotizacionResp As New WS_FE.FECotizacionResponse
        Dim Cotiza_Moneda_Nom As String

        salida_dato = ""

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            cotizacionResp = Me.WS.FEParamGetCotizacion(Me.Autorizacion, ID_Moneda)
            Cotiza_Moneda_Nom = Me.cPath + "Cotizacion_Moneda_" + ID_Moneda + ".txt"

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriter As New StreamWriter(System.IO.Path.ChangeExtension(Cotiza_Moneda_Nom, ".xml"))
            Dim oXMLSerial As New XmlSerializer(cotizacionResp.GetType)
            oXMLSerial.Serialize(strWriter, cotizacionResp)
            strWriter.Close()

            If My.Computer.FileSystem.FileExists(Cotiza_Moneda_Nom) Then
                My.Computer.FileSystem.DeleteFile(Cotiza_Moneda_Nom)
            End If

            moneda_afip = My.Computer.FileSystem.OpenTextFileWriter(Cotiza_Moneda_Nom, True)

            salida_dato = cotizacionResp.ResultGet.MonId & "; " & cotizacionResp.ResultGet.MonCotiz.ToString & "; " & cotizacionResp.ResultGet.FchCotiz
            moneda_afip.WriteLine(salida_dato)

            moneda_afip.Close()

        Catch ex As Exception
            Me.cError = If(cotizacionResp.Errors Is Nothing, ex.Message, "(" & cotizacionResp.Errors(0).Code.ToString & ") " & cotizacionResp.Errors(0).Msg)
            If moneda_afip IsNot Nothing Then moneda_afip.Close()
            bAutor = False
        End Try

        Me.WS.Dispose()

        Return bAutor

    End Function

    ''' <summary>
    ''' Uses the same order as Lee_Tipos_Tributos, so a failed call keeps the previous Países.txt.
    ''' Each text line is "Id; Desc".
    ''' </summary>
    Public Function Lee_Paises() As Boolean

        Dim bAutor As Boolean = True
        Dim PaisesResp As New WS_FE.FEPaisResponse
        Dim salida_pais As String

        salida_pais = ""

        ' Reinicia el estado de errores
        Me.cError = ""

        Try

            PaisesResp = Me.WS.FEParamGetTiposPaises(Me.Autorizacion)

            ' Serializa la respuesta a un archivo XML, y evento de error
            Dim strWriterP As New StreamWriter(Me.cPath & "Países.xml")
            Dim oXMLSerialP As New XmlSerializer(PaisesResp.GetType)
            oXMLSerialP.Serialize(strWriterP, PaisesResp)
            strWriterP.Close()

            If My.Computer.FileSystem.FileExists(Me.cPath & "Países.txt") Then
                My.Computer.FileSystem.DeleteFile(Me.cPath & "Países.txt")
            End If

            Dim Paises_afip As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "Países.txt", True)

            For nX As Integer = 0 To PaisesResp.ResultGet.Length - 1
                salida_pais = PaisesResp.ResultGet(nX).Id.ToString & "; " & PaisesResp.ResultGet(nX).Desc
                Paises_afip.WriteLine(salida_pais)
            Next

            Paises_afip.Close()

        Catch ex As Exception
            Me.cError = If(PaisesResp.Errors Is Nothing, ex.Message, "(" & PaisesResp.Errors(0).Code.ToString & ") " & PaisesResp.Errors(0).Msg)
            bAutor = False
        End Try

        Me.WS.Dispose()

        Lee_Paises = bAutor

    End Function

    ''' <summary>
    ''' Each server that does not report "OK", in any letter case, adds its own line to cErrorFE, so
    ''' the message can hold up to three lines. The raw statuses stay readable through AuthServer,
    ''' AppServer and DbServer.
    ''' </summary>
    Public Function Verifica_Conexion() As Boolean

        Dim bAutor As Boolean = True
        ' Lee el estado de conexión entre la aplicación y los servidores de AFIP
        Dim DummyResp As New WS_FE.DummyResponse

        DummyResp = Me.WS.FEDummy
        Me.cError = ""

        ' Lee el estado de los servidores de AFIP
        Me.cAuthServer = DummyResp.AuthServer
        Me.cAppServer = DummyResp.AppServer
        Me.cDbServer = DummyResp.DbServer

        If Me.cAuthServer.ToUpper <> "OK" Then
            bAutor = False
            Me.cError = Me.cError & "El servidor de autorizaciones de AFIP (Dummy AuthServer), se encuentra fuera de servicio." & vbLf
        End If

        If Me.cAppServer.ToUpper <> "OK" Then
            bAutor = False
            Me.cError = cError & "El servidor de aplicaciones de AFIP (Dummy AppServer), se encuentra fuera de servicio." & vbLf
        End If

        If Me.cDbServer.ToUpper <> "OK" Then
            bAutor = False
            Me.cError = cError & "El servidor de datos de AFIP (Dummy DbServer), se encuentra fuera de servicio." & vbLf
        End If

        Me.WS.Dispose()
        Verifica_Conexion = bAutor

    End Function

    ''' <summary>
    ''' Disposes the WSFE proxy and forces a full garbage collection. It always returns True.
    ''' </summary>
    Public Function Finalizar() As Boolean
        ' Esta función es de propósito general, y sirve para liberar los objetos de la memoria.
        Me.WS.Dispose()
        GC.Collect()

        Return True

    End Function

    Public ReadOnly Property AuthServer() As String
        Get
            AuthServer = Me.cAuthServer
        End Get
    End Property

    Public ReadOnly Property AppServer() As String
        Get
            AppServer = Me.cAppServer
        End Get
    End Property

    Public ReadOnly Property DbServer() As String
        Get
            DbServer = Me.cDbServer
        End Get
    End Property

    Public ReadOnly Property Nro_CAE() As String
        Get
            Nro_CAE = Me.cNroCAE
        End Get
    End Property

    Public ReadOnly Property Fecha_CAE() As String
        Get
            Fecha_CAE = Me.cFechaCAE
        End Get
    End Property

    Public ReadOnly Property UltimoNroCpb() As Integer
        Get
            UltimoNroCpb = Me.UltimoNroAutorizado
        End Get
    End Property

    Public ReadOnly Property cErrorFE() As String
        Get
            cErrorFE = Me.cError
        End Get
    End Property

    ''' <summary>
    ''' File names are appended directly to this value, so it must end with a backslash: "C:\FE"
    ''' would give "C:\FEAFIP_TA.XML". The default is the current directory at the moment the object
    ''' is created.
    ''' </summary>
    Public Property Path() As String
        Get
            Path = Me.cPath
        End Get
        Set(ByVal value As String)
            Me.cPath = value
        End Set
    End Property

    ' ---------------------------------------------------------------------------------------------
    '       Funciones para la creación y envío de correo automastizado
    ' ---------------------------------------------------------------------------------------------

    Public Function eMail_Setup(ByVal Usuario_Mail As String, ByVal Usuario_Nombre As String, ByVal Usuario_Cuenta As String, ByVal Password As String, ByVal SMTP As String, ByVal Puerto As String, ByVal CuerpoHTML As String, ByVal EnableSSL As String, ByVal Prioridad As String) As Boolean
        ' Función de inicialización de datos para envío de correo automatizado.
        ' Parámetros requeridos:
        '   Usuario_Mail  = Dirección completa del destinatario
        '   Usuario_Nombre  = Nombre completo del destinatario
        '   Usuario_Cuenta  = Cuenta o usuario del servidor de correo
        '   Password  = (Cadena de caracteres) Clave de acceso del usuario
        '   SMTP  = (Cadena de caracteres) Dispositivo servidor
        '   Puerto  = (Cadena de caracteres) Puerto de salida
        '   CuerpoHTML  = (Lógico) Verdadero o True si el cuerpo de mail es código HTML
        '   EnableSSL  = (Lógico) Verdadero o True si la seguridad SSL está activada
        '   Prioridad  = (Numérico) 0 = Normal; 1 = Baja; 2 = Alta

        ' Verifica datos mínimos requeridos

        If String.IsNullOrEmpty(Usuario_Mail) Then
            ' Usuario_Mail becomes the sender (From) address in eMail_Enviar. It is required, as
            ' are the account, password, SMTP server and port; the display name may be empty.
            Me.cError = "Debe ingresar la cuenta de email del destinatario."
            Return False
        End If
        If String.IsNullOrEmpty(Usuario_Nombre) Then
            Usuario_Nombre = ""
        End If
        If String.IsNullOrEmpty(Usuario_Cuenta) Then
            Me.cError = "Debe ingresar el usuario para la cuenta de email del destinatario."
            Return False
        End If
        If String.IsNullOrEmpty(Password) Then
            Me.cError = "Debe ingresar el password o clave para la cuenta de email del destinatario."
            Return False
        End If
        If String.IsNullOrEmpty(SMTP) Then
            Me.cError = "Debe ingresar el servidor de correo saliente (SMTP)."
            Return False
        End If
        If String.IsNullOrEmpty(Puerto) Then
            Me.cError = "Debe ingresar el Nº de puerto del servidor de correo."
            Return False
        End If

        ' Inicializa campos del objeto

        Me.e_cUsuario_Mail = Usuario_Mail
        Me.e_cUsuario_Nombre = Usuario_Nombre
        Me.e_cUsuario_Cuenta = Usuario_Cuenta
        Me.e_cPassword = Password
        Me.e_cSMTP = SMTP
        ' Val reads the leading number, so "587x" gives 587 and text that is not numeric gives 0.
        Me.e_nPuerto = Val(Puerto)

        ' Only the exact text "F" turns this option off; "f", "False" or an empty string leave it
        ' on. EnableSSL follows the same rule.
        If CuerpoHTML = "F" Then
            Me.e_lCuerpoHTML = False
        Else
            Me.e_lCuerpoHTML = True
        End If
        If EnableSSL = "F" Then
            Me.e_lEnableSSL = False
        Else
            Me.e_lEnableSSL = True
        End If

        ' The codes are 0 = Normal, 1 = Low and 2 = High. eMail_Enviar maps any other value to
        ' Normal.
        Me.e_nPrioridad = Val(Prioridad)

        Return True

    End Function

    Public Function eMail_Adjuntos(ByVal Adjunto As String) As Boolean
        ' Función que sirve para informar los adjuntos.
        ' Parámetros requeridos:
        '   Adjunto  = Ruta del archivo a adjuntar.

        Dim oAdjunto As New eMail_Adjuntos

        ' Only the path is stored here. The file is opened when eMail_Enviar builds the message.
        oAdjunto.cArchivo = Adjunto
        Me.TablaAdjuntos.Add(oAdjunto)

        Return True

    End Function

    Public Function eMail_Direcciones(ByVal Correo As String, ByVal Nombre As String) As Boolean
        ' Función que sirve para ingresar los destinatarios de un correo.
        ' Parámetros requeridos:
        '   Correo  = Cuenta completa del usuario a recibir el correo.
        '   Nombre  = Nombre completo del usuario a recibir el correo.

        Dim oDestinatario As New eMail_Correos
        Dim Direccion As String = ""

        If Not String.IsNullOrEmpty(Nombre) Then
            ' With a name the entry becomes "Nombre<correo>", with no space before the bracket.
            ' Without a name it is the bare address.
            Direccion = Nombre + "<" + Correo + ">"
        Else
            Direccion = Correo
        End If
        oDestinatario.cDireccion = Direccion

        Me.TablaCorreos.Add(oDestinatario)

        Return True

    End Function

    ''' <summary>
    ''' Call eMail_Setup first. The message goes to every entry in TablaCorreos with every file in
    ''' TablaAdjuntos. Only SmtpException is caught, so a missing attachment, a malformed address or
    ''' a Nothing subject or body raises its exception to the caller.
    ''' </summary>
    Public Function eMail_Enviar(ByVal Asunto As String, ByVal Cuerpo_Texto As String) As Boolean

        Dim oMail As New System.Net.Mail.MailMessage
        Dim oSMTP As New SmtpClient
        Dim n As Integer, nn As Integer

        ' Realiza verificaciones mínimas
        If Not My.Computer.Network.IsAvailable Then
            Me.cError = "Verifique su conexión a internet."
            Return False
        End If

        If String.IsNullOrEmpty(Me.e_cUsuario_Cuenta) Then
            Me.cError = "Verifique la configuración de su cuenta de correo."
            Return False
        End If
        If String.IsNullOrEmpty(Me.e_cPassword) Then
            Me.cError = "Verifique la configuración de su cuenta de correo."
            Return False
        End If
        If String.IsNullOrEmpty(Me.e_cSMTP) Then
            Me.cError = "Verifique el SMTP en la configuración de su cuenta de correo."
            Return False
        End If
        If Me.e_nPuerto <= 0 Then
            Me.cError = "Verifique el puerto de conexión en la configuración de su cuenta de correo."
            Return False
        End If

        ' Configura el servidor de salida de correos
        oSMTP.Credentials = New Net.NetworkCredential(Me.e_cUsuario_Cuenta, Me.e_cPassword)
        oSMTP.Host = Me.e_cSMTP
        oSMTP.Port = Me.e_nPuerto
        oSMTP.EnableSsl = Me.e_lEnableSSL

        ' Crea el objeto para agregar el archivo adjunto.
        For n = 0 To Me.TablaAdjuntos.Count - 1
            Dim MiAdjunto As New Net.Mail.Attachment(CType(Me.TablaAdjuntos.Item(n), eMail_Adjuntos).cArchivo)
            oMail.Attachments.Add(MiAdjunto)
        Next

        ' Agrega los correos de los destinatarios
        For nn = 0 To Me.TablaCorreos.Count - 1
            ' TablaCorreos holds Object items, so cDireccion is resolved by late binding at run
            ' time.
            oMail.To.Add(Me.TablaCorreos.Item(nn).cDireccion)
        Next

        ' Configura el mensaje
        oMail.From = New MailAddress(Me.e_cUsuario_Mail, Me.e_cUsuario_Nombre, System.Text.Encoding.UTF8)
        oMail.Subject = Asunto.ToString
        oMail.SubjectEncoding = System.Text.Encoding.UTF8
        oMail.Body = Cuerpo_Texto.ToString
        oMail.BodyEncoding = System.Text.Encoding.UTF8
        oMail.IsBodyHtml = Me.e_lCuerpoHTML

        If Me.e_nPrioridad <= 0 Or Me.e_nPrioridad > 2 Then
            oMail.Priority = MailPriority.Normal
        ElseIf Me.e_nPrioridad = 1 Then
            oMail.Priority = MailPriority.Low
        Else
            oMail.Priority = MailPriority.High
        End If

        Try
            oSMTP.Send(oMail)
        Catch ex As SmtpException
            Me.cError = "(" & ex.StatusCode.ToString & ") " & ex.Message & "."
            Return False
        Finally
            ' Disposing the message releases the attached files. The attachments and addresses
            ' are spent on this message, so the next one starts with none.
            oMail.Dispose()
            oSMTP.Dispose()
            Me.TablaAdjuntos.Clear()
            Me.TablaCorreos.Clear()
        End Try

        Return True

    End Function

    ' ---------------------------------------------------------------------------------------------
    '       Fin de lista de funciones para la creación y envío de correo automastizado
    ' ---------------------------------------------------------------------------------------------

    Public Function WSCDC_Inicializa(ByVal URL_WSCDC As String) As Boolean

        ' Parámetros de inicialización

        Try

            ' Verificar disponibilidad de conexión a Internet
            If Not My.Computer.Network.IsAvailable Then
                Me.cError = "Verifique su conexión a internet."
                Return False
            End If

            ' Reuses the authentication URL, certificate, password, CUIT and license stored by a
            ' successful Inicializar, under service name wscdc with its own ticket file. Without
            ' that earlier call these values are empty strings.
            Me.oWSCDC_Autentica.Init_WSAA(Me.cURLAutentica, "wscdc", Me.cCertificado, Me.cPassword, Me.cClaveCUIT, Me.cLicenciaXML, Me.cPath & "AFIP_TA_CPB.xml")

            If Not String.IsNullOrEmpty(Me.oWSCDC_Autentica.cError) Then
                Me.cError = Me.oWSCDC_Autentica.cError
                Return False
            End If

            ' Inicializa y verifica el token y sign para el comprobante
            Me.URL_WSCDC = URL_WSCDC
            Me.WSCDC_Autoriza.Token = Me.oWSCDC_Autentica.Token
            Me.WSCDC_Autoriza.Sign = Me.oWSCDC_Autentica.Sign
            Me.WSCDC_Autoriza.Cuit = Me.oWSCDC_Autentica.cCUITRepresentado

        Catch ex As Exception
            Me.cError = "Error al inicializar el servicio de WSCDC. "
            Return False
        End Try

        Return True

    End Function

    Public Function WSCDC_VerificaCpb(ByVal CuitEmisor As String, ByVal PuntoVenta As String, ByVal CpbteTipo As String, ByVal CpbteNro As String, ByVal CpbteFecha As String, ByVal ImporteTotal As String, ByVal NroCAE As String) As Boolean

        ' Parámetros de la función
        '   CuitEmisor   = Número CUIT del emisor (propio).
        '   PuntoVenta   = Número del punto de venta asociado al comprobante (máximo 3 dígitos).
        '   CpbteTipo    = Código de comprobante (máximo 3 dígitos).
        '   CpbteNro     = Número único del comprobante (máximo 8 dígitos).
        '   CpbteFecha   = Fecha del comprobante, en formato YYYYMMDD.
        '   ImporteTotal = Importe total a pagar, sin separador de miles, con número de decimales y separador de decimal separator= "."
        '   Nro. CAE     = Número de CAE que se va a verificar.

        Dim strWriter As StreamWriter
        Dim cNombre As String
        Dim XMLSerial As XmlSerializer

        Dim WSCDC_Comprobante As New WS_Verifica_CPB.CmpDatos
        Dim WSCDC_Respuesta As New WS_Verifica_CPB.CmpResponse
        Dim WSCDC_Servicio As New WS_Verifica_CPB.Service

        cNombre = ""

        Try

            ' Authenticates again on every verification, using the URL stored by WSCDC_Inicializa,
            ' so that method must have run once before. Its failure ends the verification.
            If Not Me.WSCDC_Inicializa(URL_WSCDC) Then Return False

            ' cTipoServ is shared with Inicializar. After this call it holds "CAE" until
            ' Inicializar sets "wsfe" again.
            Me.cTipoServ = "CAE" ' Para verificar facturas electrónicas
            WSCDC_Servicio.Url = URL_WSCDC

            ' Inicializa los datos del comprobante
            WSCDC_Comprobante.CbteModo = Me.cTipoServ
            WSCDC_Comprobante.CuitEmisor = CuitEmisor
            WSCDC_Comprobante.PtoVta = Val(PuntoVenta)
            WSCDC_Comprobante.CbteTipo = Val(CpbteTipo)
            WSCDC_Comprobante.CbteNro = Val(CpbteNro)
            WSCDC_Comprobante.CbteFch = CpbteFecha
            ' Val needs "." as the decimal separator: "1234.56" gives 1234.56, but "1234,56" gives
            ' 1234.
            WSCDC_Comprobante.ImpTotal = Val(ImporteTotal)
            WSCDC_Comprobante.CodAutorizacion = NroCAE
            ' The receiver document is the represented CUIT taken from the wscdc ticket.
            WSCDC_Comprobante.DocNroReceptor = Me.oWSCDC_Autentica.cCUITRepresentado
            WSCDC_Comprobante.DocTipoReceptor = "80"

            ' Envía el requerimiento para obtener los comprobantes vigentes
            WSCDC_Respuesta = WSCDC_Servicio.ComprobanteConstatar(Me.WSCDC_Autoriza, WSCDC_Comprobante)

            ' Mándalo a guardar en el disco.
            cNombre = "WSCDC.XML"
            ' The file name is fixed, so each verification replaces WSCDC.XML.
            strWriter = New StreamWriter(Me.cPath & cNombre)
            XMLSerial = New XmlSerializer(WSCDC_Respuesta.GetType)
            XMLSerial.Serialize(strWriter, WSCDC_Respuesta)
            strWriter.Close()

            ' Coteja errores
            Me.WSCDC_Resulta = WSCDC_Respuesta.Resultado
            ' Only a result of "R" can make this method return False; any other result returns
            ' True. The result stays readable through WSCDC_Resultado.
            If Me.WSCDC_Resulta = "R" Then
                If WSCDC_Respuesta.Errors IsNot Nothing AndAlso Not String.IsNullOrEmpty(WSCDC_Respuesta.Errors(0).Msg) Then
                    Me.cError = WSCDC_Respuesta.Errors(0).Code.ToString & " " & WSCDC_Respuesta.Errors(0).Msg
                    Return False
                End If
                If Not String.IsNullOrEmpty(WSCDC_Respuesta.Observaciones(0).Msg) Then
                    Me.cError = WSCDC_Respuesta.Observaciones(0).Code.ToString & " " & WSCDC_Respuesta.Observaciones(0).Msg
                    Return False
                End If
            End If

        Catch ex As Exception
            Me.cError = "WSCDC. Error no determinado al verificar el comprobante solicitado. "
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Needs WSCDC_Autoriza and the URL filled by WSCDC_Inicializa. Writes
    ''' WSCDC_Modos_Autoriza_Cpb.xml and .txt in cPath, with text lines "Cod; Desc".
    ''' </summary>
    Public Function WSCDC_Modos_Autoriza_Cpb() As Boolean

        Dim bAutor As Boolean = True
        Dim strWriter As StreamWriter
        Dim oXMLSerial As XmlSerializer
        Dim salidaModos As StreamWriter

        Dim WSCDC_ModosResultado As New WS_Verifica_CPB.FacModTipoResponse
        Dim WSCDC_Servicio As New WS_Verifica_CPB.Service
        Dim salida_datos As String

        salida_datos = ""
        Me.cError = ""

        Try

            WSCDC_Servicio.Url = Me.URL_WSCDC
            WSCDC_ModosResultado = WSCDC_Servicio.ComprobantesModalidadConsultar(Me.WSCDC_Autoriza)

            ' Escribe el resultado en formato XML
            strWriter = New StreamWriter(Me.cPath & "WSCDC_Modos_Autoriza_Cpb.xml")
            oXMLSerial = New XmlSerializer(WSCDC_ModosResultado.GetType)
            oXMLSerial.Serialize(strWriter, WSCDC_ModosResultado)
            strWriter.Close()

            ' Escribe el resultado en formato de texto
            If My.Computer.FileSystem.FileExists(Me.cPath & "WSCDC_Modos_Autoriza_Cpb.txt") Then
                My.Computer.FileSystem.DeleteFile(Me.cPath & "WSCDC_Modos_Autoriza_Cpb.txt")
            End If

            salidaModos = My.Computer.FileSystem.OpenTextFileWriter(Me.cPath & "WSCDC_Modos_Autoriza_Cpb.txt", True)

            For nX As Integer = 0 To WSCDC_ModosResultado.ResultGet.Length - 1
                salida_datos = WSCDC_ModosResultado.ResultGet(nX).Cod.ToString & "; " & WSCDC_ModosResultado.ResultGet(nX).Desc
                salidaModos.WriteLine(salida_datos)
            Next

            salidaModos.Close()

        Catch ex As Exception
            Me.cError = If(WSCDC_ModosResultado.Errors Is Nothing, ex.Message, "(" & WSCDC_ModosResultado.Errors(0).Code.ToString & ") " & WSCDC_ModosResultado.Errors(0).Msg)
            bAutor = False
        End Try

        Return bAutor

    End Function

    Public ReadOnly Property WSCDC_Resultado() As String
        Get
            WSCDC_Resultado = Me.WSCDC_Resulta
        End Get
    End Property

    Public Function Padron_CUIT_Inicializa(ByVal URL_Padron_CUIT As String) As Boolean

        ' Parámetros de inicialización

        Try

            ' Verificar disponibilidad de conexión a Internet
            If Not My.Computer.Network.IsAvailable Then
                Me.cError = "Verifique su conexión a internet."
                Return False
            End If

            ' Uses the same stored credentials as Inicializar, under service name ws_sr_padron_a4
            ' with ticket file AFIP_CUIT.xml.
            Me.oWS_CUIT_Autentica.Init_WSAA(Me.cURLAutentica, "ws_sr_padron_a4", Me.cCertificado, Me.cPassword, Me.cClaveCUIT, Me.cLicenciaXML, Me.cPath & "AFIP_CUIT.xml")

            If Not String.IsNullOrEmpty(Me.oWS_CUIT_Autentica.cError) Then
                Me.cError = Me.oWS_CUIT_Autentica.cError
                Return False
            End If

            ' Inicializa y verifica el token y sign para el comprobante
            Me.URL_Padron_CUIT = URL_Padron_CUIT
            Me.oWS_CUIT_Token = Me.oWS_CUIT_Autentica.Token
            Me.oWS_CUIT_Sign = Me.oWS_CUIT_Autentica.Sign
            Me.oWS_CUIT_cCUITRepresentado = Me.oWS_CUIT_Autentica.cCUITRepresentado

        Catch ex As Exception
            Me.cError = "Error al inicializar el servicio de WSCDC. "
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Needs Padron_CUIT_Inicializa first for the URL, token, sign and represented CUIT. oPersona
    ''' is replaced only when the call succeeds, so after a failure the CUIT_ properties still show
    ''' the previous result.
    ''' </summary>
    Public Function Padron_CUIT(ByVal CUIT As String) As Boolean

        ' Parámetro de la función:
        '   CUIT  = CUIT con guíones a consultar

        Dim oPadron_AFIP As New WS_Consulta_CUIT.PersonaServiceA4
        Dim oCUIT As WS_Consulta_CUIT.personaReturn

        Padron_CUIT = True

        oPadron_AFIP.Url = Me.URL_Padron_CUIT
        Me.cError = ""

        Try

            ' Val turns both CUIT strings into numbers, reading only up to the first character
            ' that is not part of a number, so the dashes of the queried CUIT are taken out first.
            oCUIT = oPadron_AFIP.getPersona(Me.oWS_CUIT_Token, Me.oWS_CUIT_Sign, Val(Me.oWS_CUIT_cCUITRepresentado), Val(CUIT.Replace("-", "")))
            Me.oPersona = oCUIT.persona

        Catch ex As Exception
            Me.cError = "Problemas en la obtención de los datos del CUIT ingresado. Verifique." & vbNewLine & ex.Message
            Padron_CUIT = False
        End Try

        Me.WS.Dispose()

    End Function

    Public ReadOnly Property CuitPadron() As Object
        Get
            CuitPadron = Me.oPersona
        End Get
    End Property

    Public ReadOnly Property CUIT_IDPersona() As String
        Get
            ' oPersona is Nothing until a Padron_CUIT call succeeds, and these properties read it
            ' by late binding, so they throw before then. A member missing from the returned
            ' object also fails only at run time.
            CUIT_IDPersona = Me.oPersona.idPersona.ToString
        End Get
    End Property

    Public ReadOnly Property CUIT_FormaJuridica() As String
        Get
            CUIT_FormaJuridica = Me.oPersona.FormaJuridica
        End Get
    End Property

    Public ReadOnly Property CUIT_NroInscripcion() As String
        Get
            CUIT_NroInscripcion = Me.oPersona.NumeroInscripcion.ToString
        End Get
    End Property

    Public ReadOnly Property CUIT_Actividades() As Object
        Get
            CUIT_Actividades = Me.oPersona.actividad
        End Get
    End Property

    Public ReadOnly Property CUIT_Domicilios() As Object
        Get
            CUIT_Domicilios = Me.oPersona.Domicilio
        End Get
    End Property

    Public ReadOnly Property CUIT_Impuestos() As Object
        Get
            CUIT_Impuestos = Me.oPersona.Impuesto
        End Get
    End Property

    Public ReadOnly Property CUIT_Categorias() As Object
        Get
            CUIT_Categorias = Me.oPersona.Categoria
        End Get
    End Property

    Public ReadOnly Property CUIT_Regimenes() As Object
        Get
            CUIT_Regimenes = Me.oPersona.Regimen
        End Get
    End Property

    Public ReadOnly Property CUIT_Relaciones() As Object
        Get
            CUIT_Relaciones = Me.oPersona.Relacion
        End Get
    End Property

    Public ReadOnly Property CUIT_Telefonos() As Object
        Get
            CUIT_Telefonos = Me.oPersona.Telefono
        End Get
    End Property

    Public ReadOnly Property CUIT_emails() As Object
        Get
            CUIT_emails = Me.oPersona.email
        End Get
    End Property

    Public ReadOnly Property CUIT_Dependencia() As Object
        Get
            CUIT_Dependencia = Me.oPersona.Dependencia
        End Get
    End Property

End Class
