Imports Web_Service_FE
Public Class Form1
    ''' <summary>
    ''' A single WebServices_FE instance serves both buttons, so its results stay set between
    ''' clicks. Autentica runs again on every click before any service call.
    ''' </summary>
    Dim oFE As WebServices_FE = New WebServices_FE

    Private Sub CUIT_Padron_Click(sender As System.Object, e As System.EventArgs) Handles CUIT_Padron.Click


        Dim Inicializar_Ok As Boolean = True
        ' Autentica shows its own error message, so a False result here only needs to exit.
        Inicializar_Ok = Autentica()

        If Inicializar_Ok = False Then

            ' El método Inicializar ya emitió el mensahe de error
            Exit Sub

        End If


        ' The padrón service needs its own initialization on top of the WSAA and WSFE setup done
        ' by Autentica.
        Inicializar_Ok = oFE.Padron_CUIT_Inicializa("https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA4")

        If Inicializar_Ok = False Then
            ' cErrorFE holds the message of the call that just failed.
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Exit Sub
        End If

        'Consutla Padrón - Tiene como parametro de entrada CUIT A consultar 
        Inicializar_Ok = oFE.Padron_CUIT(Me.NroCUIT.Text)

        If Inicializar_Ok = False Then
            ' Invalid or unknown CUITs come back as False with the reason in cErrorFE. CUIT_Datos
            ' keeps any text from an earlier query.
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Exit Sub

        End If

        'Apertura cabecera Datos Persona

        'CUIT
        Me.CUIT_Datos.Text = "CUIT              : " & oFE.CUIT_IDPersona & vbCrLf

        'Razon Social
        Me.CUIT_Datos.Text += "Razón Social      : " + oFE.CuitPadron.razonSocial + vbCrLf

        'Nombre
        Me.CUIT_Datos.Text += "Apellido y Nombres: " + oFE.CuitPadron.Nombre + " " + oFE.CuitPadron.Apellido + vbCrLf

        'Tipo Persona (F/J)
        Me.CUIT_Datos.Text += "Tipo Persona      : " + oFE.CuitPadron.tipoPersona + vbCrLf

        'Tipo Clave 
        Me.CUIT_Datos.Text += "Tipo Clave        : " + oFE.CuitPadron.tipoClave + vbCrLf

        'Estado Clave
        Me.CUIT_Datos.Text += "Estado Clave      : " + oFE.CuitPadron.estadoClave + vbCrLf

        'Tipo Documento 
        Me.CUIT_Datos.Text += "Tipo Docto        : " + oFE.CuitPadron.tipoDocumento + vbCrLf

        'Número Documento
        Me.CUIT_Datos.Text += "Nro Docto         : " + oFE.CuitPadron.numeroDocumento + vbCrLf

        'Cierre Ejercicio - PF
        Me.CUIT_Datos.Text += "Mes cierre        : " & oFE.CuitPadron.mesCierre.ToString & vbCrLf

        'Fecha Insciripción
        Me.CUIT_Datos.Text += "Fecha inscripción : " + oFE.CuitPadron.fechaInscripcion + vbCrLf

        'Fecha Contrato Social - PF
        Me.CUIT_Datos.Text += "Fecha contrato    : " + oFE.CuitPadron.fechaContratoSocial + vbCrLf

        'Fecha Fallecimiento - PF
        Me.CUIT_Datos.Text += "Fallecimiento     : " + oFE.CuitPadron.fechaFallecimiento + vbCrLf

        'Fecha Nacimiento - PF
        Me.CUIT_Datos.Text += "Nacimiento        : " + oFE.CuitPadron.fechaNacimiento + vbCrLf

        'Fecha Jubilado - PF - solo vigente para servicio A3
        Me.CUIT_Datos.Text += "Fecha Jubilado    : " + oFE.CuitPadron.fechaJubilado + vbCrLf

        '(M/F) Sexo Persona Física
        Me.CUIT_Datos.Text += "Sexo              : " + oFE.CuitPadron.sexo + vbCrLf

        'Forma Juridica - PJ (ver tabla de códigos)
        Me.CUIT_Datos.Text += "Forma Juridica    : " & oFE.CUIT_FormaJuridica & vbCrLf

        ' Blank line separates personal data from the registration data that follows.
        Me.CUIT_Datos.Text += vbCrLf

        'Porcentaje Capital Nacional
        Me.CUIT_Datos.Text += "porcentaje Capital          : " & oFE.CuitPadron.porcentajeCapitalNacional.ToString & vbCrLf

        'Se desconoce su uso
        Me.CUIT_Datos.Text += "ley Jubilación              : " & oFE.CuitPadron.leyJubilacion.ToString & vbCrLf

        'Número de Inscripción
        Me.CUIT_Datos.Text += "Número de Inscripción       : " & oFE.CUIT_NroInscripcion & vbCrLf

        'Organismo de Inscripción
        Me.CUIT_Datos.Text += "Organismo de Inscripción    : " + oFE.CuitPadron.organismoInscripcion + vbCrLf

        'Localidad de Inscripción
        Me.CUIT_Datos.Text += "Localidad de Inscripción    : " + oFE.CuitPadron.localidadInscripcion + vbCrLf

        'Provincia de Inscripción
        Me.CUIT_Datos.Text += "Provincia de Inscripción    : " + oFE.CuitPadron.provinciaInscripcion + vbCrLf

        'Tipo de Residencia
        Me.CUIT_Datos.Text += "Tipo de Residencia          : " + oFE.CuitPadron.tipoResidencia + vbCrLf

        'fecha Vencimiento Migración - PMonotributo
        Me.CUIT_Datos.Text += "fecha Vencimiento Migración : " + oFE.CuitPadron.fechaVencimientoMigracion + vbCrLf

        'Cantidad Socios Empresa Monotributo
        Me.CUIT_Datos.Text += "Cantidad Socios Empresa Mono: " & oFE.CuitPadron.cantidadSociosEmpresaMono.ToString & vbCrLf

        'Tipo Organismo Originante
        Me.CUIT_Datos.Text += "Tipo Organismo Originante   : " + oFE.CuitPadron.tipoOrganismoOriginante + vbCrLf

        'Organismo Originante
        Me.CUIT_Datos.Text += "Organismo Originante        : " + oFE.CuitPadron.organismoOriginante + vbCrLf

        Me.CUIT_Datos.Text += vbCrLf

        '*************************************************************
        '**    Domicilios
        '*************************************************************
        Me.CUIT_Datos.Text += "DOMICILIO:" & vbCrLf
        ' Each section heading is written even when its list is empty, so the layout stays the
        ' same for every taxpayer.
        Me.CUIT_Datos.Text += "==========" & vbCrLf

        ' Both tests are evaluated, since And does not short-circuit, but neither dereferences the
        ' list. When the list is Nothing only the heading above is written, with no entries under
        ' it.
        If oFE.CUIT_Domicilios IsNot DBNull.Value And oFE.CUIT_Domicilios IsNot Nothing Then

            'Domicilios
            For i As Integer = 0 To oFE.CUIT_Domicilios.Length - 1

                'Tipo 
                Me.CUIT_Datos.Text += "  * Tipo: " + oFE.CUIT_Domicilios(i).tipoDomicilio + vbCrLf

                'Direccion
                Me.CUIT_Datos.Text += "  - Domicilio: " + oFE.CUIT_Domicilios(i).Direccion + vbCrLf

                'Codigo Postal
                Me.CUIT_Datos.Text += "  - CPA      : " + oFE.CUIT_Domicilios(i).CodPostal + vbCrLf

                'Localidad
                Me.CUIT_Datos.Text += "  - Localidad: " + oFE.CUIT_Domicilios(i).Localidad + vbCrLf

                'Provincia
                Me.CUIT_Datos.Text += "  - Provincia: " + oFE.CUIT_Domicilios(i).idProvincia.ToString + " " + oFE.CUIT_Domicilios(i).descripcionProvincia + vbCrLf + vbCrLf

            Next

        End If

        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "ACTIVIDADES:" & vbCrLf
        Me.CUIT_Datos.Text += "============" & vbCrLf

        'Actividad
        If oFE.CUIT_Actividades IsNot DBNull.Value And oFE.CUIT_Actividades IsNot Nothing Then


            'Actividades
            For i As Integer = 0 To oFE.CUIT_Actividades.Length - 1

                'Actividad
                Me.CUIT_Datos.Text += "  - " + oFE.CUIT_Actividades(i).idactividad.ToString + " " + oFE.CUIT_Actividades(i).descripcionActividad + vbCrLf

            Next

        End If


        'Impuestos
        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "IMPUESTOS:" & vbCrLf
        Me.CUIT_Datos.Text += "==========" & vbCrLf

        ' Impuestos, Categorias and Regimenes all carry IdImpuesto or idImpuesto, so entries can
        ' be matched across the three sections.
        If oFE.CUIT_Impuestos IsNot DBNull.Value And oFE.CUIT_Impuestos IsNot Nothing Then


            'Impuestos
            For i As Integer = 0 To oFE.CUIT_Impuestos.Length - 1

                'Impuesto 
                Me.CUIT_Datos.Text += "  * Impuesto       : " + oFE.CUIT_Impuestos(i).idImpuesto.ToString + " " + oFE.CUIT_Impuestos(i).descripcionImpuesto + vbCrLf

                'Estado 
                Me.CUIT_Datos.Text += "  - Estado         : " + oFE.CUIT_Impuestos(i).Estado + vbCrLf

                'Periodo
                Me.CUIT_Datos.Text += "  - Período        : " & oFE.CUIT_Impuestos(i).Periodo.ToString & vbCrLf

                'Dia Periodo
                Me.CUIT_Datos.Text += "  - Día Período    : " & oFE.CUIT_Impuestos(i).diaPeriodo.ToString & vbCrLf

                'Fecha Inscricpción
                Me.CUIT_Datos.Text += "  - Fecha Inscripc.: " + oFE.CUIT_Impuestos(i).ffInscripcion + vbCrLf + vbCrLf

            Next

        End If

        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "CATEGORIAS:" & vbCrLf
        Me.CUIT_Datos.Text += "===========" & vbCrLf

        'Categorias
        If oFE.CUIT_Categorias IsNot DBNull.Value And oFE.CUIT_Categorias IsNot Nothing Then


            'Categorias
            For i As Integer = 0 To oFE.CUIT_Categorias.Length - 1

                'Categoria 
                Me.CUIT_Datos.Text += "  * Categoría  : " + oFE.CUIT_Categorias(i).idCategoria.ToString + " " + oFE.CUIT_Categorias(i).descripcionCategoria + vbCrLf

                'Id Impuesto 
                Me.CUIT_Datos.Text += "  - ID Impuesto: " & oFE.CUIT_Categorias(i).IdImpuesto.ToString & vbCrLf

                ' Estado 
                Me.CUIT_Datos.Text += "  - Estado     : " + oFE.CUIT_Categorias(i).Estado + vbCrLf

                ' Periodo 
                Me.CUIT_Datos.Text += "  - Período    : " & oFE.CUIT_Categorias(i).Periodo.ToString & vbCrLf

            Next

        End If


        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "RÉGIMEN DE INSCRIPCIÓN:" & vbCrLf
        Me.CUIT_Datos.Text += "=======================" & vbCrLf

        'Regimenes
        If oFE.CUIT_Regimenes IsNot DBNull.Value And oFE.CUIT_Regimenes IsNot Nothing Then


            'Regimenes
            For i As Integer = 0 To oFE.CUIT_Regimenes.Length - 1

                'Regimen 
                Me.CUIT_Datos.Text += "  * Régimen    : " + oFE.CUIT_Regimenes(i).idRegimen.ToString + " " + oFE.CUIT_Regimenes(i).descripcionRegimen + vbCrLf

                'Id Impuesto 
                Me.CUIT_Datos.Text += "  - ID Impuesto: " & oFE.CUIT_Regimenes(i).IdImpuesto.ToString & vbCrLf

                ' Estado 
                Me.CUIT_Datos.Text += "  - Estado     : " + oFE.CUIT_Regimenes(i).Estado + vbCrLf

                ' Periodo 
                Me.CUIT_Datos.Text += "  - Período    : " & oFE.CUIT_Regimenes(i).Periodo.ToString & vbCrLf

                ' Tipo  
                Me.CUIT_Datos.Text += "  - Tipo       : " + oFE.CUIT_Regimenes(i).tipoRegimen + vbCrLf

            Next


        End If

        'Relaciones
        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "RELACIONES DE CLAVES:" & vbCrLf
        Me.CUIT_Datos.Text += "=====================" & vbCrLf

        ' Each relation prints both CUITs, so the queried taxpayer may appear as either the
        ' principal or the associated side.
        If oFE.CUIT_Relaciones IsNot DBNull.Value And oFE.CUIT_Relaciones IsNot Nothing Then


            'Relaciones
            For i As Integer = 0 To oFE.CUIT_Relaciones.Length - 1

                'CUIT Principal / Relacionado  
                Me.CUIT_Datos.Text += "  * CUIT Principal: " + oFE.CUIT_Relaciones(i).idPersona + vbCrLf

                'CUIT Asociado 
                Me.CUIT_Datos.Text += "  - CUIT Asociado : " + oFE.CUIT_Relaciones(i).idPersonaAsociada + vbCrLf

                ' Tipo Relación 
                Me.CUIT_Datos.Text += "  - Tipo Relación : " + oFE.CUIT_Relaciones(i).tipoRelacion + vbCrLf

                ' Subtipo Relación 
                Me.CUIT_Datos.Text += "  - Sub Tipo      : " + oFE.CUIT_Relaciones(i).subtipoRelacion + vbCrLf

                ' Fecha Relación 
                Me.CUIT_Datos.Text += "  - Fecha Relación: " + oFE.CUIT_Relaciones(i).FfRelacion + vbCrLf

                ' Fecha Vencimiento 
                Me.CUIT_Datos.Text += "  - Fecha Vencim. : " + oFE.CUIT_Relaciones(i).FfVencimiento + vbCrLf

            Next


        End If

        'Telefonos
        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "TELÉFONO:" & vbCrLf
        Me.CUIT_Datos.Text += "=========" & vbCrLf

        ' Phones and emails follow the same Nothing check; an empty array simply skips the loop.
        If oFE.CUIT_Telefonos IsNot DBNull.Value And oFE.CUIT_Telefonos IsNot Nothing Then


            'Telefonos

            For i As Integer = 0 To oFE.CUIT_Telefonos.Length - 1

                'Numero 
                Me.CUIT_Datos.Text += "  * Teléfonos       : " + oFE.CUIT_Telefonos(i).Numero + vbCrLf

                'Tipo Linea 
                Me.CUIT_Datos.Text += "  - Tipo de Línea   : " + oFE.CUIT_Telefonos(i).TipoLinea + vbCrLf

                'Tipo Telefono 
                Me.CUIT_Datos.Text += "  - Tipo de teléfono: " + oFE.CUIT_Telefonos(i).TipoTelefono + vbCrLf

            Next

        End If

        'Emails
        Me.CUIT_Datos.Text += vbCrLf
        Me.CUIT_Datos.Text += "DIRECCIÓN DE CORREO:" & vbCrLf
        Me.CUIT_Datos.Text += "====================" & vbCrLf

        'Emails
        If oFE.CUIT_emails IsNot DBNull.Value And oFE.CUIT_emails IsNot Nothing Then


            For i As Integer = 0 To oFE.CUIT_emails.Length - 1

                'Dirección
                Me.CUIT_Datos.Text += "  * Dirección: " + oFE.CUIT_emails(i).Direccion + vbCrLf

                'TIpo 
                Me.CUIT_Datos.Text += "  - Tipo     : " + oFE.CUIT_emails(i).TipoeMail + vbCrLf

                'Estado 
                Me.CUIT_Datos.Text += "  - Estado   : " + oFE.CUIT_emails(i).Estado + vbCrLf


            Next

        End If

    End Sub


    Private Sub ButtonFE_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFE.Click
        Dim Inicializar_Ok As Boolean = True

        'Limpia los mensajes de error
        CAE.Text = Nothing
        FECHA_CAE.Text = Nothing
        ' Both boxes are cleared before authenticating, so any early exit below leaves them empty
        ' instead of showing the previous CAE and date.
        Inicializar_Ok = Autentica()

        If Inicializar_Ok = False Then
            ' El método Inicializar ya emitió el mensahe de error
            Exit Sub

        End If


        'si es un comprobante de cobro o pago es el lugar para ejecutar los dos métodos de web service que dan el nro de comprobante
        'solicitar CAE ante AFIP
        Inicializar_Ok = oFE.ObtenerUltimoNro("1", "1")
        ' If the last number cannot be read, nothing else is sent, because the next number could
        ' not be built.
        If Inicializar_Ok = False Then
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Return
        End If


        ' Este el método para informar los distintos % de IVA 3, 4, 5 y 6
        Dim UltimoCpb As Integer
        ' UltimoCpb is filled by the ObtenerUltimoNro call above, so it must be read after that
        ' call succeeds and before Obtener_CAE builds the next number from it.
        UltimoCpb = oFE.UltimoNroCpb
        ' Amounts are strings with a comma as decimal separator and are passed as written. Each
        ' rate is checked before the next, so any failure stops before a CAE is requested.
        Inicializar_Ok = oFE.InformarIVA("4", "90,60", "9,51")
        If Inicializar_Ok = False Then
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Return
        End If
        Inicializar_Ok = oFE.InformarIVA("5", "50,00", "10,50")
        If Inicializar_Ok = False Then
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Return
        End If


        ' Only the date part of Now is used, in local machine time.
        Dim dfe As Date = Now()
        Dim Referencia As String
        ' Format with "yyyyMMdd" gives eight digits with no separators, padding month and day to
        ' two digits each.
        Referencia = Format(dfe.Date, "yyyyMMdd")
        ' The request uses the next invoice number. The same Referencia, eight digits
        ' year-month-day, fills all four date arguments.
        Inicializar_Ok = oFE.Obtener_CAE("1", "1", "1", "80", "30000000001", (UltimoCpb + 1).ToString, "0", "0", Referencia, Referencia, Referencia, Referencia, "1", "PES")

        If Inicializar_Ok = False Then
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
            Return
        End If


        'Manejar errores
        If Inicializar_Ok = True And Not String.IsNullOrEmpty(oFE.Nro_CAE) Then
            ' Success needs both a True result and a non-empty Nro_CAE. A True result with an
            ' empty code falls to the Else branch and shows cErrorFE instead.
            CAE.Text = oFE.Nro_CAE
            FECHA_CAE.Text = oFE.Fecha_CAE
            MessageBox.Show("Operación exitosa.")
            Me.Show()


        Else
            MessageBox.Show(oFE.cErrorFE)
            Me.Show()
        End If

        'Fin manejo de errores

    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub


    ''' <summary>
    ''' Initializes oFE with the certificate and test endpoints, then checks the servers. It returns
    ''' False only after showing its own message, so callers just exit. It has no As clause, so it
    ''' returns Object holding a Boolean.
    ''' </summary>
    Function Autentica()

        'aca en pathtra se graban los archivos de traza generados por SOAP , los XML de ida y vuelta a AFIP
        ' y los logs de errores ademas de otros archivos de uso interno del web service .. ver si usamos uno
        'temporal en C:\temp o para windows 7 C:\users\*usuario*\AppData\Local\temp
        ' o si hay alguna carpeta predeterminada para logs o errores en cada pc... investigar. 
        '  lo pongo dentro de la solucion parque parece que toda pc con windows tiene las carpetas de programa sin 
        'importar si son de 32 o 64 bits.. 
        oFE.Path = "\eFactura\"


        ' Ejemplo De Inicializacion de Representante y certificado
        Dim nombreCertificado = "\eFactura\MELRADEXTest.PFX"
        ' Representative CUIT, certificate and XML paths are passed together to Inicializar below.
        ' Changing one without the others would pair mismatched credentials.
        Dim cuitRepresentante As String = "20000000001"
        Dim XmlRepresentante As String = "\eFactura\CUIT.xml"
        ' Both URLs point at the homologation (test) services; the padrón call uses a test URL as
        ' well.
        Dim WsaaUrl As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
        Dim WsfeUrl As String = "https://wswhomo.afip.gov.ar/wsfev1/service.asmx"

        'Inicializar con la cadena de conexion
        ' en un entorno de producción si se utilza conexión a bases de datos se pasaría es este parámetro
        Dim WsfeConx As String = ""

        ' si manejamos varias bases de datos la forma de pasar parámetros podría ser un combo conteniendo
        ' los datos de conexión necesarios para cada db, cada item podría ser un array ItemData como en 
        'http://www.codeproject.com/KB/combobox/comboboxwithd2.aspx
        'Pero si armo el string de conexión podría pasar de una a otra referenciando tablas con fully qualifed names. 

        Dim Inicializar_Ok As Boolean = oFE.Inicializar(nombreCertificado, cuitRepresentante, XmlRepresentante, WsaaUrl, WsfeUrl, WsfeConx)

        If (Inicializar_Ok = False) Then
            MessageBox.Show("Se ha producido un error en la inicialización del comprobante. " & oFE.cErrorFE & ". VERIFIQUE.")
            Return False
        End If

        ' When the check fails, AuthServer, AppServer and DbServer are tested in that order, and
        ' only the first one not "OK" is reported through cErrorFE.
        Inicializar_Ok = oFE.Verifica_Conexion()
        If (Inicializar_Ok = False) Then

            If oFE.AuthServer <> "OK" Then
                MessageBox.Show(oFE.cErrorFE)
                Me.Show()
                Return False
            End If

            If oFE.AppServer <> "OK" Then
                MessageBox.Show(oFE.cErrorFE)
                Me.Show()
                Return False
            End If


            If oFE.DbServer <> "OK" Then
                MessageBox.Show(oFE.cErrorFE)
                Me.Show()
                Return False
            End If

        End If

        Return True

    End Function


End Class
