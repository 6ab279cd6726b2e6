' Maintains change-in-equity records in an editable grid, where the identifier can be typed only
' while Grid.Row is -1 and a save is cancelled unless both identifier and description are filled.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoCambioPatrimonio
    Inherits GridMnto

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If e.Column.Key = "IDCambioPatrimonio" AndAlso Grid.Row <> -1 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_RecordAdding_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord, Grid.AddingRecord

        ' Checked on both add and update; one message covers either empty field.
        If Length(Grid.Value("IDCambioPatrimonio")) = 0 OrElse Length(Grid.Value("DescCambioPatrimonio")) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Identificador y la Descripción del Cambio de Patrimonio.")
            e.Cancel = True
        End If

    End Sub

End Class
End Namespace
