''' <summary>
''' Plain data holders for invoice amounts: VAT rate bases and amounts, other taxes, and VAT
''' subtotals.
''' </summary>
Public Class TasasIVA

    Public Id As Integer
    Public BaseImp As Double
    Public Importe As Double

End Class

Public Class Tributos

    Public Id As Integer
    Public Desc As String
    Public BaseImp As Double
    Public Alic As Double
    Public Importe As Double

End Class

Public Class SubTotalesIVA

    Public Id As Integer
    Public Importe As Double

End Class
