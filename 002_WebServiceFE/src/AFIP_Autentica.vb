' Gets an authentication ticket for a web service. It fills in a default URL and service name when
' they are empty, and requires a certificate path and a CUIT. It then passes the request to
' LoginTicket, after turning the password into a SecureString. On success it copies the ticket
' fields into its public fields and records the represented CUIT and the certificate's folder. On
' failure it returns False and puts the reason in cError.
Imports System.Security

Public Class AFIP_Autentica

    Public UniqueId As UInt32
    Public GenerationTime As Date
    Public ExpirationTime As Date
    Public Service As String
    Public Sign As String
    Public Token As String
    Public Destination As String
    Public cCUITRepresentado As String = ""

    Public cError As String = ""

    Public strTicketRespuesta As String

    Public cPathCertificado As String = ""

    Public Function Init_WSAA(ByVal cURLAutentica As String, ByVal cServicio As String, ByVal cCertificado As String, ByVal cPassword As String, ByVal cCUIT As String, ByVal cLicenciaXML As String, ByVal cPath As String) As Boolean

        Dim strPassword As Security.SecureString

        If String.IsNullOrEmpty(cURLAutentica) Then
            cURLAutentica = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
        End If

        If String.IsNullOrEmpty(cServicio) Then
            cServicio = "wsfe"
        End If

        If String.IsNullOrEmpty(cCertificado) Then
            cError = "Falta enviar parámetro del certificado y su ubicación."
            Return False
        End If

        If String.IsNullOrEmpty(cCUIT) Then
            cError = "Falta enviar parámetro del Nº de CUIT."
            Return False
        End If

        ' Genero el Login Ticket
        Dim objTicket As New LoginTicket

        Try
            strPassword = Str_To_Security(cPassword)
            strTicketRespuesta = objTicket.ObtenerLoginTicketResponse(cServicio, cURLAutentica, cCertificado, strPassword, cPath)

            If Not String.IsNullOrEmpty(objTicket.cError) Then
                ' Every failure message from LoginTicket starts with "***Error", and on failure
                ' ObtenerLoginTicketResponse returns that message. In that case strTicketRespuesta
                ' holds the error text, not a ticket.
                If objTicket.cError.Substring(0, 8) = "***Error" Then
                    cError = objTicket.cError
                    Return False
                End If
            End If

            UniqueId = objTicket.UniqueId
            GenerationTime = objTicket.GenerationTime
            ExpirationTime = objTicket.ExpirationTime
            Service = objTicket.Service
            Sign = objTicket.Sign
            Token = objTicket.Token
            Destination = objTicket.Destination

            cCUITRepresentado = cCUIT

            ' Only the folder is kept, so "C:\cert\a.pfx" gives "C:\cert".
            cPathCertificado = System.IO.Path.GetDirectoryName(cCertificado)

        Catch ex As Exception
            ' LoginTicket reports its own failures through cError, so an exception here comes
            ' from outside it, such as a Nothing password, and gives the reason.
            cError = ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Str_To_Security(ByVal cPassword As String)
        Dim pass As New Security.SecureString
        For Each c As Char In cPassword
            pass.AppendChar(c)
        Next c
        ' ObtieneCertificadoDesdeArchivo checks IsReadOnly to decide whether to use the password.
        ' An empty password therefore stays writable, and the certificate is loaded without a
        ' password.
        If pass.Length > 0 Then
            pass.MakeReadOnly()
        End If
        Return pass
    End Function

End Class
