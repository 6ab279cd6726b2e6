''' <summary>
''' Adds no members, so its behavior comes entirely from Engine.UI.SimpleMnto.
''' </summary>
Public Class MntoTipoEstructuras
    Inherits Engine.UI.SimpleMnto

End Class
