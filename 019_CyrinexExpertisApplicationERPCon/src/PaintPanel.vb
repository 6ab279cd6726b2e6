''' <summary>
''' The resource diagram's drawing surface: the double-buffered panel of 026's diagram, under the
''' name the diagram's designer gives it.
''' </summary>
Public Class PaintPanel
    Inherits Cyrinex.Expertis.Application.ERP.Empresa.PaintPanel
End Class
