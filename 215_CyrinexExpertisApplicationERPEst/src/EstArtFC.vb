Imports Cyrinex.Expertis.Engine.UI

''' -----------------------------------------------------------------------------
''' <summary>
''' se calcula por mes
''' </summary>
''' -----------------------------------------------------------------------------
Public Class EstArtFC
    Inherits CIMnto

    Public Sub New()
        ' The base constructor must run first, because InitializeComponent configures
        ' inherited FilterPanel, Grid and MainPanel.
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub
End Class
