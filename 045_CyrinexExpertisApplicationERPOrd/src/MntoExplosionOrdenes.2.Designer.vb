Partial Public Class MntoExplosionOrdenes
    Inherits Engine.UI.SimpleMnto

    Friend WithEvents cboEstadoNodo As Engine.UI.ComboBox
    Friend WithEvents LblFechaFinPadre As Engine.UI.Label
End Class
