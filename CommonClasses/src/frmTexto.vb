''' <summary>
''' Plain text editor dialog: the FormularioTexto dialog without the predefined observations, for
''' long descriptions. Text is the caption; Texto holds the text, and takes the edited text only
''' when the user accepts.
''' </summary>
Public Class frmTexto
    Inherits FormularioTexto

    Public Sub New()
        MyBase.New()
        Me.CrearObservaciones = False
    End Sub

End Class
