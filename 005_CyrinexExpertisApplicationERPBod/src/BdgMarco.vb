Option Compare Text

''' <summary>
''' Everything on this screen is set in the designer: the BdgMarco entity and its two grid columns.
''' </summary>
Public Class BdgMarco
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

End Class
