' Declares two two-member enumerations on the partial MntoObras class, one private and one public.
Imports Cyrinex.Expertis.Business.Financiero.RangoFechasTypedPartial
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoObras
    Inherits SimpleMnto

    Private Enum IconoValoracionAvance
        Buena
        Mala
    End Enum

    ''' <summary>
    ''' Public, unlike IconoValoracionAvance; its members default to 0 and 1.
    ''' </summary>
    Public Enum eTipoArbol
        enumtipoEstructura
        enumtipoCoste
    End Enum


End Class
