' Grid maintenance form for income/expense states, built like the equity-account form: the
' identifier column is locked on any row but -1, and a record without identifier or description is
' neither added nor updated.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Public Class MntoEstadoIngresoGasto
        Inherits GridMnto

        Public Sub New()
            MyBase.New()

            'El Diseñador de Windows Forms requiere esta llamada.
            InitializeComponent()

            'Agregar cualquier inicialización después de la llamada a InitializeComponent()

        End Sub

        Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
            ' Cancelling the edit leaves an existing record's identifier as it was.
            If e.Column.Key = "IDEstadoIngresoGasto" AndAlso Grid.Row <> -1 Then
                e.Cancel = True
            End If
        End Sub
        Private Sub Grid_RecordAdding_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord, Grid.AddingRecord
            ' If either length is zero, the message is shown and the add or update is cancelled.
            If Length(Grid.Value("IDEstadoIngresoGasto")) = 0 OrElse Length(Grid.Value("DescEstadoIngresoGasto")) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Identificador y la Descripción del Estado.")
                e.Cancel = True
            End If
        End Sub
    End Class
End Namespace
