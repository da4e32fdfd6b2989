Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs

''' <summary>
''' Signing and certificate-loading helpers. Both return Nothing on any failure instead of
''' throwing.
''' </summary>
Friend Class CertificadosX509Lib


    Public Shared Function FirmaBytesMensaje(ByVal argBytesMsg As Byte(), ByVal argCertFirmante As X509Certificate2) As Byte()
        Try
            ' Pongo el mensaje en un objeto ContentInfo (requerido para construir el obj SignedCms)
            Dim infoContenido As New ContentInfo(argBytesMsg)
            ' Content is attached, not detached, so the encoded CMS carries the XML itself.
            Dim cmsFirmadoPkcs7 As New SignedCms(infoContenido)

            ' Creo objeto CmsSigner que especifica el certificado usado para firmar
            Dim cmsFirmante As New CmsSigner(argCertFirmante)
            ' Only the signer's own certificate is embedded, not its chain.
            cmsFirmante.IncludeOption = X509IncludeOption.EndCertOnly

            ' Needs the certificate's private key; without it this throws and the method
            ' returns Nothing.
            cmsFirmadoPkcs7.ComputeSignature(cmsFirmante)

            ' Encodeo el mensaje PKCS #7.
            Return cmsFirmadoPkcs7.Encode()
        Catch excepcionFirmandoMensaje As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function ObtieneCertificadoDesdeArchivo(ByVal argArchivo As String, ByVal argPassword As SecureString) As X509Certificate2
        ' Trato de obtener el certificado
        Try
            ' Str_To_Security makes the password read-only only when it is non-empty. An empty
            ' password therefore imports the file without one.
            If argPassword.IsReadOnly Then
                ' Levanto certificado de disco
                Return New X509Certificate2(My.Computer.FileSystem.ReadAllBytes(argArchivo), argPassword, X509KeyStorageFlags.PersistKeySet)
            Else
                ' Levanto certificado de disco
                Return New X509Certificate2(My.Computer.FileSystem.ReadAllBytes(argArchivo))
            End If
        Catch excepcionImportandoCertificado As Exception
            Return Nothing
        End Try
    End Function

End Class
