''' <summary>
''' Plain data holder for three Int32 public fields, Codigo, PVenta and NroComprobante, with no
''' behaviour.
''' </summary>
Public Class ComprobanteAsociado
    Public Codigo As Int32
    Public PVenta As Int32
    Public NroComprobante As Int32
End Class
