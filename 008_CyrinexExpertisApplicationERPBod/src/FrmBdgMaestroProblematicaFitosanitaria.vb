' Declares an empty class; Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Public Class FrmBdgMaestroProblematicaFitosanitaria

End Class
