''' <summary>
''' Runs the base constructor first, then InitializeComponent to set up its components.
''' </summary>
Public Class frmArticuloPlano

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
