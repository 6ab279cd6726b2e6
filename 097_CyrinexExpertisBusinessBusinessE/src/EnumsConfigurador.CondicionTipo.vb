Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>Whether a condition or an action of an evaluation (017 MntoEvaluador's grids, column Tipo)
    ''' belongs to the item's structure or to its route (the values of enumTipoCondicionAccion).</summary>
    Public Enum enumCondicionTipo
        Estructura = enumTipoCondicionAccion.Estructura
        Ruta = enumTipoCondicionAccion.Ruta
    End Enum

End Namespace
