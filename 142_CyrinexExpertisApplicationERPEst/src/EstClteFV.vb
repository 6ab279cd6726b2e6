Option Compare Text
Partial Public Class EstClteFV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        ' InitializeComponent configures inherited FilterPanel, Grid and MainPanel, so base runs
        ' first.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class
