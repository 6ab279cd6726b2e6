Option Compare Text

Public Class BdgGrupo
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.Grid
            ' Both tariff columns search BdgTarifa by IDTarifa, so any value entered must exist
            ' there.
            .AdvSearchColumns.Add(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTarifaT", "BdgTarifa", "IDTarifa"))
            .AdvSearchColumns.Add(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTarifaB", "BdgTarifa", "IDTarifa"))
            ' Assigning the collection back to itself runs the property setter again once both
            ' columns are added.
            .AdvSearchColumns = .AdvSearchColumns
        End With
    End Sub

End Class
