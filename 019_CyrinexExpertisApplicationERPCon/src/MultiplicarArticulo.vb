''' <summary>
''' The quantity pad the till (MntoTPVPV, F2 on the code box) opens to multiply the article typed:
''' the till's quantity dialog (FrmSelCantidad) under the name that screen uses.
''' </summary>
Public Class MultiplicarArticulo
    Inherits FrmSelCantidad
End Class
