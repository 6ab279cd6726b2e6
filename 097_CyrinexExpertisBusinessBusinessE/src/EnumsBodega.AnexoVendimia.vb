Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' What a harvest report's sales notes declare (tbBdgMaestroInformeVendimia.AnexoVendimia; enum
    ''' rows enumBdgAnexoVendimia, the value list of 005 BdgMntoInformeVendimia's AnexoVendimia
    ''' column): grapes, must or wine.
    ''' </summary>
    Public Enum enumBdgAnexoVendimia
        Uva = 0
        Mosto = 1
        Vino = 2
    End Enum

    ''' <summary>
    ''' Where a harvest report's product goes (tbBdgMaestroInformeVendimia.Destino; enum rows
    ''' enumBdgDestinoAnexoVendimia, the value list of 005 BdgMntoInformeVendimia's Destino column),
    ''' as the first destinations of 064's enumBdgDestinoProducto.
    ''' </summary>
    Public Enum enumBdgDestinoAnexoVendimia
        VinificacionDeclarante = 0
        EntregadoCooperativa = 1
        VentaVinificador = 2
    End Enum

End Namespace
