Public Class MntoMonedasUnidades

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Base controls (Grid, Toolbar) must exist before InitializeComponent configures them.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

End Class
