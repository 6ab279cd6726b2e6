''' <summary>
''' Preset whose constructor sets both inherited flags, mostrarConjuntosReglas and
''' activacionConjuntos, to True.
''' </summary>
Public Class clsConfiguracionAgregados
    Inherits clsConfiguracionDepuracion

    Public Sub New()
        mostrarConjuntosReglas = True
        activacionConjuntos = True
    End Sub

End Class
