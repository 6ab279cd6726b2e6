''' <summary>
''' Field-only holder for drag-and-drop origin data; callers set each field directly.
''' </summary>
Public Class DataOrigenDragDrop
    Public Origen As OrigenDragDrop
    Public ID As String
    Public NOrigen As String
    Public EjecutarProceso As Boolean

End Class
