' Column-name string constants for tbBdgEntradaVinoFinca, each constant equal to its own name.
Option Compare Text

<System.Serializable()> _
Public Class _EVF
  ' Tabla: tbBdgEntradaVinoFinca
  Public Const NEntrada As String = "NEntrada"
  Public Const IDFinca As String = "IDFinca"
  Public Const Porcentaje As String = "Porcentaje"
  Public Const Cantidad As String = "Cantidad"
End Class
