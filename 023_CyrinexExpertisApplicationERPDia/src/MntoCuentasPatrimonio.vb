' Grid maintenance form for equity accounts: its identifier column can be edited only while the
' current row is -1, and adding or updating a record is refused until identifier and description
' are both filled in.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Public Class MntoCuentasPatrimonio
        Inherits GridMnto

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()

            'El Diseñador de Windows Forms requiere esta llamada.
            InitializeComponent()

            'Agregar cualquier inicialización después de la llamada a InitializeComponent()

        End Sub

        Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
            ' The key is compared without regard to case because of Option Compare Text.
            If e.Column.Key = "IDCuentaPatrimonio" AndAlso Grid.Row <> -1 Then
                e.Cancel = True
            End If
        End Sub
        Private Sub Grid_RecordAdding_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord, Grid.AddingRecord
            ' Both add and update pass through here, so neither can store a blank field.
            If Length(Grid.Value("IDCuentaPatrimonio")) = 0 OrElse Length(Grid.Value("DescCuentaPatrimonio")) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Identificador y la Descripción de la Cuenta de Patrimonio.")
                e.Cancel = True
            End If
        End Sub

    End Class
End Namespace
