''' <summary>
''' Preset whose constructor sets both inherited flags to False, the opposite of
''' clsConfiguracionAgregados.
''' </summary>
Public Class clsConfiguracionCdRom
    Inherits clsConfiguracionDepuracion

    Public Sub New()
        mostrarConjuntosReglas = False
        activacionConjuntos = False
    End Sub

End Class
