''' <summary>
''' The project a budget is added to (MntoObraPresup, "Añadir Presupuesto en Proyecto"): a project of
''' the budget's client and work type; its class (mIDClase) goes with the budget. Aceptar closes it
''' with OK once a project is chosen, Cancelar with Cancel.
''' </summary>
Public Class frmAddPresupObra
    Inherits System.Windows.Forms.Form

    Public IDCliente As String
    Public IDTipoObra As String
    Public mIDClase As enumClaseObra

    Friend WithEvents AdvIDObra As New Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Añadir Presupuesto en Proyecto"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(340, 80)
        Dim lbl As New System.Windows.Forms.Label
        lbl.Text = "Proyecto" : lbl.SetBounds(12, 15, 90, 20)
        AdvIDObra.Name = "AdvIDObra"
        AdvIDObra.EntityName = "ObraCabecera"
        AdvIDObra.DisplayField = "NObra"
        AdvIDObra.SecondaryDataFields = "IDObra"
        AdvIDObra.SetBounds(108, 12, 220, 23)
        cmdAceptar.SetBounds(152, 46, 84, 26) : cmdAceptar.Text = "Aceptar"
        cmdCancelar.SetBounds(244, 46, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        Me.CancelButton = cmdCancelar
        Me.Controls.AddRange(New Control() {lbl, AdvIDObra, cmdAceptar, cmdCancelar})
    End Sub

    Private Sub AdvIDObra_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDObra.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", IDCliente))
        e.Filter.Add(New StringFilterItem("IDTipoObra", IDTipoObra))
    End Sub

    Private Sub AdvIDObra_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvIDObra.SelectionChanged
        mIDClase = CType(Nz(e.Selected.Rows(0)("IDClase"), enumClaseObra.Proyecto), enumClaseObra)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        If Length(AdvIDObra.Value) > 0 Then
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Seleccione un Proyecto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Class
