' Part of the AFIP stubs: a working replacement for WSFEv1, AFIP's invoicing service. It takes only
' tokens that its WSAA issued for wsfe, checks each voucher's number and amounts before it
' authorizes it with a new CAE, keeps what it authorized in memory and answers the parameter
' tables from datos/tablas.txt.

''' <summary>
''' One voucher that this service authorized.
''' </summary>
Public Class Comprobante
    Public Detalle As WS_FE.FECAEDetRequest
    Public CAE As String
    Public CAEFchVto As String
    Public FchProceso As String
End Class

Public Class Wsfe

    Private ReadOnly wsaa As Wsaa
    Private ReadOnly datos As Datos
    Private ReadOnly operaciones As New Dictionary(Of String, Func(Of XmlElement, WS_FE.FEAuthRequest, Object))
    Private ReadOnly ultimos As New Dictionary(Of String, Long)
    Private ReadOnly comprobantes As New Dictionary(Of String, Comprobante)
    Private ReadOnly azar As New Random

    Public Sub New(ByVal oWsaa As Wsaa, ByVal oDatos As Datos)
        Me.wsaa = oWsaa
        Me.datos = oDatos
        Me.operaciones("FECAESolicitar") = AddressOf Solicitar
        Me.operaciones("FECompUltimoAutorizado") = AddressOf UltimoAutorizado
        Me.operaciones("FECompConsultar") = AddressOf Consultar
        Me.operaciones("FEParamGetCotizacion") = AddressOf Cotizacion
        Me.operaciones("FEParamGetPtosVenta") = Function(op, auth) New WS_FE.FEPtoVentaResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.PtoVenta)()}
        Me.operaciones("FEParamGetTiposCbte") = Function(op, auth) New WS_FE.CbteTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.CbteTipo)()}
        Me.operaciones("FEParamGetTiposConcepto") = Function(op, auth) New WS_FE.ConceptoTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.ConceptoTipo)()}
        Me.operaciones("FEParamGetTiposDoc") = Function(op, auth) New WS_FE.DocTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.DocTipo)()}
        Me.operaciones("FEParamGetTiposIva") = Function(op, auth) New WS_FE.IvaTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.IvaTipo)()}
        Me.operaciones("FEParamGetTiposMonedas") = Function(op, auth) New WS_FE.MonedaResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.Moneda)()}
        Me.operaciones("FEParamGetTiposOpcional") = Function(op, auth) New WS_FE.OpcionalTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.OpcionalTipo)()}
        Me.operaciones("FEParamGetTiposTributos") = Function(op, auth) New WS_FE.FETributoResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.TributoTipo)()}
        Me.operaciones("FEParamGetTiposPaises") = Function(op, auth) New WS_FE.FEPaisResponse With {.ResultGet = Me.datos.Filas(Of WS_FE.PaisTipo)()}
    End Sub

    Public Function Atender(ByVal op As XmlElement) As Object
        If op.LocalName = "FEDummy" Then Return New WS_FE.DummyResponse With {.AppServer = "OK", .DbServer = "OK", .AuthServer = "OK"}
        If Not Me.operaciones.ContainsKey(op.LocalName) Then Throw New InvalidOperationException("Operación desconocida: " & op.LocalName)

        Dim auth As WS_FE.FEAuthRequest = Servidor.Leer(Of WS_FE.FEAuthRequest)(op, "Auth")
        If auth Is Nothing OrElse Me.wsaa.Servicio(auth.Token) <> "wsfe" Then
            ' The answer of the operation's own type, with the error alone.
            Dim rechazo As Object = Activator.CreateInstance(GetType(WS_FE.Service).GetMethod(op.LocalName).ReturnType)
            rechazo.Errors = New WS_FE.Err() {Falla(600, "ValidacionDeToken: el token no fue emitido por WSAA para wsfe.")}
            Return rechazo
        End If
        Return Me.operaciones(op.LocalName)(op, auth)
    End Function

    ''' <summary>
    ''' The voucher authorized under that CUIT, point of sale, type and number, or Nothing.
    ''' </summary>
    Public Function Buscar(ByVal nCuit As Long, ByVal nPtoVta As Integer, ByVal nCbteTipo As Integer, ByVal nCbteNro As Long) As Comprobante
        Dim cClave As String = Clave(nCuit, nPtoVta, nCbteTipo) & "|" & nCbteNro.ToString
        If Me.comprobantes.ContainsKey(cClave) Then Return Me.comprobantes(cClave)
        Return Nothing
    End Function

    Private Function UltimoAutorizado(ByVal op As XmlElement, ByVal auth As WS_FE.FEAuthRequest) As Object
        Dim respuesta As New WS_FE.FERecuperaLastCbteResponse With {.PtoVta = CInt(Servidor.Texto(op, "PtoVta")), .CbteTipo = CInt(Servidor.Texto(op, "CbteTipo"))}
        respuesta.CbteNro = CInt(Ultimo(Clave(auth.Cuit, respuesta.PtoVta, respuesta.CbteTipo)))
        Return respuesta
    End Function

    Private Function Solicitar(ByVal op As XmlElement, ByVal auth As WS_FE.FEAuthRequest) As Object
        Dim pedido As WS_FE.FECAERequest = Servidor.Leer(Of WS_FE.FECAERequest)(op, "FeCAEReq")
        Dim cabecera As WS_FE.FECAECabRequest = pedido.FeCabReq
        Dim bRechazo As Boolean = False
        Dim detalles As New List(Of WS_FE.FECAEDetResponse)
        Dim cFchProceso As String = DateTime.Now.ToString("yyyyMMddHHmmss")
        Dim cClave As String = Clave(auth.Cuit, cabecera.PtoVta, cabecera.CbteTipo)

        For Each detalle As WS_FE.FECAEDetRequest In pedido.FeDetReq
            Dim fallas As List(Of WS_FE.Obs) = Verificar(cClave, detalle)
            Dim respuesta As New WS_FE.FECAEDetResponse With {.Concepto = detalle.Concepto, .DocTipo = detalle.DocTipo, .DocNro = detalle.DocNro, .CbteDesde = detalle.CbteDesde, .CbteHasta = detalle.CbteHasta, .CbteFch = detalle.CbteFch, .Resultado = "R", .CAE = "", .CAEFchVto = ""}
            If fallas.Count = 0 Then
                Dim oComprobante As New Comprobante With {.Detalle = detalle, .CAE = NuevoCAE(), .FchProceso = cFchProceso}
                oComprobante.CAEFchVto = DateTime.ParseExact(detalle.CbteFch, "yyyyMMdd", CultureInfo.InvariantCulture).AddDays(10).ToString("yyyyMMdd")
                Me.ultimos(cClave) = detalle.CbteHasta
                Me.comprobantes(cClave & "|" & detalle.CbteDesde.ToString) = oComprobante
                respuesta.Resultado = "A"
                respuesta.CAE = oComprobante.CAE
                respuesta.CAEFchVto = oComprobante.CAEFchVto
            Else
                ' As AFIP does, what is wrong with a voucher comes back as its observations.
                respuesta.Observaciones = fallas.ToArray
                bRechazo = True
            End If
            detalles.Add(respuesta)
        Next

        Dim resultado As New WS_FE.FECAEResponse
        ' Reproceso is always N here. WSFEv1 answers an identical request for a voucher it already
        ' authorized with Reproceso S and that voucher's CAE. This stub instead runs the repeat
        ' through Verificar, where its number is no longer the next one, so it gets 10016.
        resultado.FeCabResp = New WS_FE.FECAECabResponse With {.Cuit = auth.Cuit, .PtoVta = cabecera.PtoVta, .CbteTipo = cabecera.CbteTipo, .FchProceso = cFchProceso, .CantReg = cabecera.CantReg, .Resultado = If(bRechazo, "R", "A"), .Reproceso = "N"}
        resultado.FeDetResp = detalles.ToArray
        Return resultado
    End Function

    ''' <summary>
    ''' What is wrong with the voucher: its number must be the next one, each VAT line's amount its
    ''' base times the rate of its Id, the totals the sums of their lines, the date a date and the
    ''' currency one of the table. Amounts are compared to the cent.
    ''' </summary>
    Private Function Verificar(ByVal cClave As String, ByVal detalle As WS_FE.FECAEDetRequest) As List(Of WS_FE.Obs)
        Dim fallas As New List(Of WS_FE.Obs)
        Dim fecha As DateTime

        ' This stub accepts one voucher per detail, since CbteHasta must equal CbteDesde. WSFEv1
        ' also takes a range of numbers in one detail for some vouchers, such as Factura B to
        ' final consumers.
        If detalle.CbteDesde <> Ultimo(cClave) + 1 OrElse detalle.CbteHasta <> detalle.CbteDesde Then
            fallas.Add(Observacion(10016, "El número de comprobante " & detalle.CbteDesde.ToString & " no es el próximo a autorizar, " & (Ultimo(cClave) + 1).ToString & "."))
        End If
        If Not DateTime.TryParseExact(detalle.CbteFch, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) Then
            fallas.Add(Observacion(10015, "La fecha del comprobante (CbteFch) debe tener el formato yyyymmdd."))
        End If

        Dim nNeto As Double = 0, nIva As Double = 0, nTributos As Double = 0
        For Each alicuota As WS_FE.AlicIva In If(detalle.Iva, New WS_FE.AlicIva() {})
            Dim tasa As WS_FE.IvaTipo = Me.datos.Filas(Of WS_FE.IvaTipo)().FirstOrDefault(Function(t) t.Id = alicuota.Id.ToString)
            If tasa Is Nothing Then
                fallas.Add(Observacion(10018, "La alícuota de IVA " & alicuota.Id.ToString & " no existe."))
            ElseIf Not Igual(alicuota.BaseImp * Double.Parse(tasa.Desc.TrimEnd("%"c), CultureInfo.InvariantCulture) / 100, alicuota.Importe) Then
                fallas.Add(Observacion(10051, "El importe de IVA de la alícuota " & alicuota.Id.ToString & " no es su base imponible por el " & tasa.Desc & "."))
            End If
            nNeto += alicuota.BaseImp
            nIva += alicuota.Importe
        Next
        For Each tributo As WS_FE.Tributo In If(detalle.Tributos, New WS_FE.Tributo() {})
            nTributos += tributo.Importe
        Next

        If Not Igual(nNeto, detalle.ImpNeto) Then fallas.Add(Observacion(10048, "ImpNeto no es la suma de las bases imponibles de IVA."))
        If Not Igual(nIva, detalle.ImpIVA) Then fallas.Add(Observacion(10047, "ImpIVA no es la suma de los importes de IVA."))
        If Not Igual(nTributos, detalle.ImpTrib) Then fallas.Add(Observacion(10045, "ImpTrib no es la suma de los importes de los tributos."))
        If Not Igual(detalle.ImpTotConc + detalle.ImpNeto + detalle.ImpOpEx + detalle.ImpTrib + detalle.ImpIVA, detalle.ImpTotal) Then
            fallas.Add(Observacion(10044, "ImpTotal no es la suma de ImpTotConc, ImpNeto, ImpOpEx, ImpTrib e ImpIVA."))
        End If
        If Not Me.datos.Filas(Of WS_FE.Moneda)().Any(Function(m) m.Id = detalle.MonId) Then
            fallas.Add(Observacion(10038, "La moneda " & detalle.MonId & " no existe."))
        End If
        Return fallas
    End Function

    Private Function Consultar(ByVal op As XmlElement, ByVal auth As WS_FE.FEAuthRequest) As Object
        Dim pedido As WS_FE.FECompConsultaReq = Servidor.Leer(Of WS_FE.FECompConsultaReq)(op, "FeCompConsReq")
        Dim oComprobante As Comprobante = Buscar(auth.Cuit, pedido.PtoVta, pedido.CbteTipo, pedido.CbteNro)
        If oComprobante Is Nothing Then
            Return New WS_FE.FECompConsultaResponse With {.Errors = New WS_FE.Err() {Falla(602, "No existen datos en nuestros registros para los parámetros ingresados.")}}
        End If

        Dim resultado As New WS_FE.FECompConsResponse
        For Each propiedad As Reflection.PropertyInfo In GetType(WS_FE.FEDetRequest).GetProperties
            propiedad.SetValue(resultado, propiedad.GetValue(oComprobante.Detalle, Nothing), Nothing)
        Next
        resultado.Resultado = "A"
        resultado.CodAutorizacion = oComprobante.CAE
        resultado.EmisionTipo = "CAE"
        resultado.FchVto = oComprobante.CAEFchVto
        resultado.FchProceso = oComprobante.FchProceso
        resultado.PtoVta = pedido.PtoVta
        resultado.CbteTipo = pedido.CbteTipo
        Return New WS_FE.FECompConsultaResponse With {.ResultGet = resultado}
    End Function

    Private Function Cotizacion(ByVal op As XmlElement, ByVal auth As WS_FE.FEAuthRequest) As Object
        Dim cMoneda As String = Servidor.Texto(op, "MonId")
        Dim oCotizacion As WS_FE.Cotizacion = Me.datos.Filas(Of WS_FE.Cotizacion)().FirstOrDefault(Function(c) c.MonId = cMoneda)
        If oCotizacion Is Nothing Then
            Return New WS_FE.FECotizacionResponse With {.Errors = New WS_FE.Err() {Falla(602, "No existe cotización para la moneda " & cMoneda & ".")}}
        End If
        Return New WS_FE.FECotizacionResponse With {.ResultGet = oCotizacion}
    End Function

    Private Function Ultimo(ByVal cClave As String) As Long
        If Me.ultimos.ContainsKey(cClave) Then Return Me.ultimos(cClave)
        Return 0
    End Function

    Private Function NuevoCAE() As String
        Dim cCAE As String
        Do
            cCAE = Me.azar.Next(10000000, 99999999).ToString & Me.azar.Next(0, 999999).ToString("000000")
        Loop While Me.comprobantes.Values.Any(Function(c) c.CAE = cCAE)
        Return cCAE
    End Function

    Private Shared Function Clave(ByVal nCuit As Long, ByVal nPtoVta As Integer, ByVal nCbteTipo As Integer) As String
        Return nCuit.ToString & "|" & nPtoVta.ToString & "|" & nCbteTipo.ToString
    End Function

    Private Shared Function Igual(ByVal nImporte As Double, ByVal nOtro As Double) As Boolean
        Return Math.Abs(Math.Round(nImporte, 2) - Math.Round(nOtro, 2)) < 0.005
    End Function

    Private Shared Function Observacion(ByVal nCodigo As Integer, ByVal cMensaje As String) As WS_FE.Obs
        Return New WS_FE.Obs With {.Code = nCodigo, .Msg = cMensaje}
    End Function

    Private Shared Function Falla(ByVal nCodigo As Integer, ByVal cMensaje As String) As WS_FE.Err
        Return New WS_FE.Err With {.Code = nCodigo, .Msg = cMensaje}
    End Function

End Class
