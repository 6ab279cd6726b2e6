' Partial class whose constructor calls InitializeComponent, which the other partial declaration
' must define, to build its components.
Partial Public Class MntoVendedor

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
