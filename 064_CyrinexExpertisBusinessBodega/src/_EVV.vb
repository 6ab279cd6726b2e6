' Column-name string constants for tbBdgEntradaVinoVariedad, each one holding exactly its own
' name.
Option Compare Text

<System.Serializable()> _
Public Class _EVV
  ' Tabla: tbBdgEntradaVinoVariedad
  Public Const NEntrada As String = "NEntrada"
  Public Const IDVariedad As String = "IDVariedad"
  Public Const Porcentaje As String = "Porcentaje"
  Public Const Cantidad As String = "Cantidad"
End Class
