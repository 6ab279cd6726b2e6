' Declares a public enumeration where Origen is 0, and so the default of an unassigned variable,
' and Destino is 1.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega

    Public Enum enumTipoEnvio
        Origen
        Destino
    End Enum

End Namespace
