Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The entry type the journal's entry screen (023 AsientoNuevo) always offers: the manual entry,
    ''' the value enumDiarioTipoApunte gives it.
    ''' </summary>
    Public Enum enumTipoApunte
        MANUAL = enumDiarioTipoApunte.Manual
    End Enum
End Namespace
