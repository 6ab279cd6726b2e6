''' <summary>
''' Holds a nullable hacienda value and a nullable test-mode flag, where Nothing means not yet set.
''' </summary>
Public Class BdgSilicieParametrosCache
    Private mHacienda As Nullable(Of SilicieHacienda)
    Private mModoPruebas As Nullable(Of Boolean)
End Class
