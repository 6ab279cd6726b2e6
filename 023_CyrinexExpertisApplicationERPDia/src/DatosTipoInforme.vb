' Bundles an identifier string, a title string and a balance-type enum into one assembly-internal
' value.
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Friend Structure DatosTipoInforme
        ''' <summary>
        ''' Dim fields in a Structure are public, and each assignment copies the whole value.
        ''' </summary>
        Dim IDInforme As String
        Dim TituloInforme As String
        Dim TipoBalance As Cyrinex.Expertis.Business.BusinessEnum.enumbpTipoBalance
    End Structure

End Namespace
