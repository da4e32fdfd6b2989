' Part of the AFIP stubs: a working replacement for WSCDC, AFIP's voucher-check service. It checks
' a voucher against those that the WSFEv1 replacement of the same process authorized, and lists
' the authorization modes of datos/tablas.txt.

Public Class Wscdc

    Private ReadOnly wsfe As Wsfe
    Private ReadOnly datos As Datos

    Public Sub New(ByVal oWsfe As Wsfe, ByVal oDatos As Datos)
        Me.wsfe = oWsfe
        Me.datos = oDatos
    End Sub

    Public Function Atender(ByVal op As XmlElement) As Object
        Select Case op.LocalName
            Case "ComprobantesModalidadConsultar"
                Return New WS_Verifica_CPB.FacModTipoResponse With {.ResultGet = Me.datos.Filas(Of WS_Verifica_CPB.FacModTipo)()}
            Case "ComprobanteConstatar"
                Return Constatar(Servidor.Leer(Of WS_Verifica_CPB.CmpDatos)(op, "CmpReq"))
        End Select
        Throw New InvalidOperationException("Operación desconocida: " & op.LocalName)
    End Function

    ''' <summary>
    ''' "A" where the voucher was authorized with all the data given, else "R" with an observation
    ''' for each datum that doesn't match.
    ''' </summary>
    Private Function Constatar(ByVal pedido As WS_Verifica_CPB.CmpDatos) As WS_Verifica_CPB.CmpResponse
        Dim observaciones As New List(Of WS_Verifica_CPB.Obs)
        Dim oComprobante As Comprobante = Me.wsfe.Buscar(pedido.CuitEmisor, pedido.PtoVta, pedido.CbteTipo, pedido.CbteNro)

        If oComprobante Is Nothing Then
            observaciones.Add(Observacion(102, "No existe un comprobante autorizado con ese emisor, punto de venta, tipo y número."))
        Else
            If pedido.CbteFch <> oComprobante.Detalle.CbteFch Then observaciones.Add(Observacion(103, "La fecha del comprobante no coincide con la autorizada."))
            If Math.Round(pedido.ImpTotal, 2) <> Math.Round(oComprobante.Detalle.ImpTotal, 2) Then observaciones.Add(Observacion(104, "El importe total no coincide con el autorizado."))
            If pedido.CodAutorizacion <> oComprobante.CAE Then observaciones.Add(Observacion(105, "El código de autorización no coincide con el otorgado."))
            If pedido.DocTipoReceptor <> oComprobante.Detalle.DocTipo.ToString OrElse pedido.DocNroReceptor <> oComprobante.Detalle.DocNro.ToString Then
                observaciones.Add(Observacion(106, "El documento del receptor no coincide con el autorizado."))
            End If
        End If

        Dim respuesta As New WS_Verifica_CPB.CmpResponse With {.CmpResp = pedido, .FchProceso = DateTime.Now.ToString("yyyyMMddHHmmss"), .Resultado = "A"}
        If observaciones.Count > 0 Then
            respuesta.Resultado = "R"
            respuesta.Observaciones = observaciones.ToArray
        End If
        Return respuesta
    End Function

    Private Shared Function Observacion(ByVal nCodigo As Integer, ByVal cMensaje As String) As WS_Verifica_CPB.Obs
        Return New WS_Verifica_CPB.Obs With {.Code = nCodigo, .Msg = cMensaje}
    End Function

End Class
