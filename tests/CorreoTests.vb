''' <summary>
''' Sends mail through WebServices_FE to a local aiosmtpd server started as a child process. It then
''' reads what landed in that server's Maildir to check the recipients and the attachment. A second
''' send checks that neither the earlier addresses nor the attachment carry over.
''' </summary>
Public Class CorreoTests

    ' Sends through an SMTP server of Debian's, aiosmtpd, that keeps each message in a Maildir.
    <Fact>
    Public Sub eMail_Enviar_LlegaAAmbosDestinatariosConElAdjunto()
        Dim cCarpeta As String = Servicios.Carpeta()
        ' Binding to port 0 lets the system choose a free port, and the listener is stopped at
        ' once so the SMTP server can bind it.
        Dim oLibre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oLibre.Start()
        Dim nPuerto As Integer = CType(oLibre.LocalEndpoint, Net.IPEndPoint).Port
        oLibre.Stop()
        Dim oSMTP As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & nPuerto.ToString & " -c aiosmtpd.handlers.Mailbox " & cCarpeta & "buzon") With {.UseShellExecute = False})
        Try
            ' Waits up to about ten seconds (100 tries, 100 ms apart) for the server to accept a
            ' connection. If it never does, the loop just ends and the sends below fail.
            For nIntento As Integer = 1 To 100
                Try
                    Using oPrueba As New Net.Sockets.TcpClient("127.0.0.1", nPuerto)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next

            File.WriteAllText(cCarpeta & "factura.xml", "<factura/>")
            Dim oFE As New WebServices_FE
            Assert.True(oFE.eMail_Setup("ventas@example.com", "Ventas", "ventas", "clave", "127.0.0.1", nPuerto.ToString, "F", "F", "2"))
            Assert.True(oFE.eMail_Direcciones("uno@example.com", "Cliente Uno"))
            Assert.True(oFE.eMail_Direcciones("dos@example.com", ""))
            Assert.True(oFE.eMail_Adjuntos(cCarpeta & "factura.xml"))
            Assert.True(oFE.eMail_Enviar("Factura", "Le enviamos su factura."), oFE.cErrorFE)

            ' Single asserts that exactly one message arrived: the one addressed to both
            ' recipients.
            Dim cMensaje As String = File.ReadAllText(Directory.GetFiles(cCarpeta & "buzon/new").Single)
            ' aiosmtpd's message handlers add X-RcptTo with the envelope recipients, so this shows
            ' both addresses went in one message.
            Assert.Contains("X-RcptTo: uno@example.com, dos@example.com", cMensaje)
            Assert.Contains("factura.xml", cMensaje)

            ' The next message goes only to its own address, with no attachment.
            Assert.True(oFE.eMail_Direcciones("tres@example.com", ""))
            Assert.True(oFE.eMail_Enviar("Aviso", "Sin adjuntos."), oFE.cErrorFE)
            ' The Maildir now holds two messages, so the new one is picked out by its recipient
            ' header.
            cMensaje = File.ReadAllText(Directory.GetFiles(cCarpeta & "buzon/new").Single(Function(c) File.ReadAllText(c).Contains("X-RcptTo: tres@example.com")))
            Assert.DoesNotContain("factura.xml", cMensaje)
        Finally
            ' Killing the server in Finally stops it even when an assertion above fails.
            oSMTP.Kill()
        End Try

        Dim oSinCuenta As New WebServices_FE
        ' An empty user name, the third argument, makes Setup return False with this message.
        Assert.False(oSinCuenta.eMail_Setup("ventas@example.com", "Ventas", "", "clave", "127.0.0.1", "25", "F", "F", "0"))
        Assert.Equal("Debe ingresar el usuario para la cuenta de email del destinatario.", oSinCuenta.cErrorFE)
    End Sub

End Class
