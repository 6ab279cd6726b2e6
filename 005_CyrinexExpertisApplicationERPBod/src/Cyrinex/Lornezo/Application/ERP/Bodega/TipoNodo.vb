' Declares an assembly-private enumeration of 17 members with implicit Integer values 0 through
' 16, so reordering members changes their numbers.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega

    Friend Enum TipoNodo
        SalidaVino
        EntradaVino
        TratamientoVino
        AnalisisVino
        EntradaUva
        CompraVino
        Materiales
        SalidaAV
        OtrasEntradas
        AjusteMas
        AjusteMenos
        EntradaOF
        SalidaOF
        TransferenciaMas
        TransferenciaMenos
        Inventario
        OtrasSalidas
    End Enum

End Namespace
