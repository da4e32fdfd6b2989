Imports System
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml

Public Class Encriptacion

    ''' <summary>
    ''' Runs the XPath in clave against nodoPadre and returns its last child's value, such as the
    ''' text of an element; declared without a return type, so it yields Object.
    ''' </summary>
    Private Function GetValor(ByVal nodoPadre As XmlNode, ByVal clave As String)
        Dim cValor As Object
        Dim nodo As XmlNode
        nodo = nodoPadre.SelectSingleNode(clave)
        cValor = nodo.LastChild.Value
        Return cValor
    End Function


    ''' <summary>
    ''' Base64-decodes cCadena, decrypts it with TripleDES using a fixed key and IV, and reads the
    ''' bytes as UTF-8; bad Base64, wrong key or bad padding throws to the caller.
    ''' </summary>
    Public Function Desencriptar(ByVal cCadena As String) As String
        Dim mClave() As Byte
        Dim mIV() As Byte

        Dim mBuffer() As Byte
        mIV = Text.Encoding.ASCII.GetBytes("YOUR_IV8")
        mClave = Convert.FromBase64String("YOUR_TRIPLEDES_KEY_BASE64")
        mBuffer = Convert.FromBase64String(cCadena)
        Dim TripleDes As New TripleDESCryptoServiceProvider
        TripleDes.Key = mClave
        TripleDes.IV = mIV

        Desencriptar = System.Text.Encoding.UTF8.GetString(TripleDes.CreateDecryptor.TransformFinalBlock(mBuffer, 0, mBuffer.Length))

    End Function

    ''' <summary>
    ''' Reads the text at Grupo, then SubGrupo, then Clave; any failure returns an empty string.
    ''' </summary>
    Public Function XML_Lee(ByVal Carpeta As String, ByVal Clave As String, Optional ByVal Grupo As String = "", Optional ByVal SubGrupo As String = "") As String
        Dim cCarpeta As String
        Dim xd As XmlDocument
        Dim nodosPadre As XmlNode
        Dim nodos As XmlNode

        Try
            cCarpeta = Carpeta
            xd = New XmlDocument()
            ' Stops the document from resolving external DTDs or entities while loading.
            xd.XmlResolver = Nothing
            If File.Exists(cCarpeta) Then
                xd.Load(cCarpeta)
            End If

            ' With no file loaded, this yields Nothing, so the next line throws and the Catch
            ' returns "".
            nodosPadre = xd.SelectSingleNode(Grupo)
            nodos = nodosPadre.SelectSingleNode(SubGrupo)
            XML_Lee = Convert.ToString(GetValor(nodos, Clave))
        Catch ex As Exception
            XML_Lee = ""
        End Try
    End Function

End Class
