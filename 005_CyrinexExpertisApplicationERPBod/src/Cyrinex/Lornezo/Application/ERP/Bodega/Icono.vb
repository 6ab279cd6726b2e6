' Declares an enumeration visible only inside its own assembly, whose members take implicit
' Integer values counting up from 0 in the order listed.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
    Friend Enum Icono
        Deposito
        Uva
        Barrica
        Compra
        Tratamiento
        OperEntrada
        OperSalida
        OperTratamiento
        EntradaUva
        Analisis
        CompraVino
        AlbaranVenta
        OtrasEntradas
        AjusteMas
        AjusteMenos
        EntradaOF
        SalidaOF
        TransferenciaMas
        TransferenciaMenos
        Inventario
        OtrasSalidas
        ''' <summary>
        ''' As the 22nd member this equals 21, and inserting or reordering members above it shifts
        ''' every later number.
        ''' </summary>
        AlbaranTransferencia
    End Enum
End Namespace
