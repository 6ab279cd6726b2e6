''' <summary>
''' What a CtrlImage shows and how: the record whose photo it shows (DatosEntidad), the images for
''' no photo (InitialImage) and for a photo that cannot be read (ErrorImage), and, when
''' Reposicionamiento is set, how it grows while the mouse is over it: from its size at rest
''' (OriginalWidth x OriginalHeight, at MPoint, its location at rest) up to MaxWidth x MaxHeight,
''' placed as PosicionReposicionamiento says.
''' </summary>
Public Class DatosConfigFotoInfo
    Public DatosEntidad As EntidadFotoInfo
    Public InitialImage As Image
    Public ErrorImage As Image
    Public Reposicionamiento As Boolean
    Public PosicionReposicionamiento As CtrlImage.EnumPosicion = CtrlImage.EnumPosicion.MPoint
    Public MPoint As Point
    Public OriginalWidth As Integer
    Public OriginalHeight As Integer
    Public MaxWidth As Integer
    Public MaxHeight As Integer
End Class
