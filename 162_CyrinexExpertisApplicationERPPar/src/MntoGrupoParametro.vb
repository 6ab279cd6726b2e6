Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Mesg
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Engine.PropertyAttributes

Public Class MntoGrupoParametro
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private Sub jngSubgrupos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSubgrupos.EditingCell
        If e.Column.Key = "IdSubGrupoParametro" Then
            ' Editing the subgroup code is cancelled on every row except -1, the grid's new row,
            ' so an existing subgroup keeps its code.
            e.Cancel = (GridSubgrupos.Row <> -1)
        End If
    End Sub


End Class
