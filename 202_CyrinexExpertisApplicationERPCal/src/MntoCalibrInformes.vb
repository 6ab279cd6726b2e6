''' <summary>
''' Report maintenance form; records are navigated by NCalibracionInforme.
''' </summary>
Public Class MntoCalibrInformes

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class
