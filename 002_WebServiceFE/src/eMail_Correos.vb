''' <summary>
''' Plain holder for one string field, cDireccion, with no behaviour or validation.
''' </summary>
Public Class eMail_Correos
    Public cDireccion As String
End Class
