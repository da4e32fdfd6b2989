''' <summary>
''' Pairs an integer identifier with a free-text value in two public fields.
''' </summary>
Public Class Opcionales
    Public Id As Integer
    Public Valor As String
End Class
