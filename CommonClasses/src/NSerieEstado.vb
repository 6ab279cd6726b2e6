''' <summary>
''' States (IDEstadoActivo) the serial dialog gives the serials picked (ValorPorDefectoSeleccionEstado
''' takes the number as text): Baja "0", the serial leaves the available stock or comes back written
''' off; Reservado "4", the serial is kept for the customer's shipment.
''' </summary>
Public Enum NSerieEstado
    Baja = 0
    Reservado = 4
End Enum
