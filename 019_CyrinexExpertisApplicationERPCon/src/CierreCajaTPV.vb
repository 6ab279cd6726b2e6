''' <summary>Whether a till closing (tbTPVCaja.Cerrado) is still open or already closed, as the cash count screen filters it.</summary>
Public Enum CierreCajaTPV
    Abierto = 0
    Cerrado = 1
End Enum
