' Declares a public two-member enumeration: OperacionDeposito is 0 and EntradaDepositoPendiente is
' 1.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega

    Public Enum OrigenDragDrop
        OperacionDeposito
        EntradaDepositoPendiente
    End Enum

End Namespace
