Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.General

Partial Public Class MntoCentroBodega : Inherits MntoCentro

    Public Sub New()
        ' Runs before InitializeComponent, which adds the unit-of-measure lookup to controls
        ' inherited from MntoCentro.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class
