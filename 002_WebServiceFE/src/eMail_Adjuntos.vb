''' <summary>
''' Plain holder for one string field, cArchivo, with no behaviour or validation.
''' </summary>
Public Class eMail_Adjuntos
    Public cArchivo As String
End Class
