''' <summary>
''' The options of the wine origin tree (005 BdgOrigenVino, its options dialog): what the trace shows.
''' Public fields, since 005's General keeps them by name in the user's ParametrosTraza file.
''' </summary>
<Serializable()> Public Class DataOpcionesTraza
    Public VerTratamientos As Boolean
    Public VerCosteEstanciaNave As Boolean
    Public VerCosteElaboracion As Boolean
    Public VerCosteInicial As Boolean
    Public NivelMaximo As Integer
    Public VerDetalleOperaciones As Boolean
    Public VerDetalleAnalisis As Boolean
    Public VerDetalleEntradasUva As Boolean
    Public VerDetalleEntradasVino As Boolean
    Public VerDetalleSalidasAV As Boolean
    Public VerDetalleOtrasEntradas As Boolean
    Public VerDetalleAjustes As Boolean
    Public VerDetalleOfs As Boolean
    Public VerDetalleTransferencias As Boolean
    Public VerDetalleInventarios As Boolean
    Public VerDetalleOtrasSalidas As Boolean
    Public VerPorcentajes As Boolean
    Public SoloVinosEnExistencias As Boolean
End Class
