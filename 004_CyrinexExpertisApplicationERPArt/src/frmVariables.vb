' Edits the variables of one characteristic. AbrirFrmVariables filters the grid to that
' characteristic and shows the form modally. Aceptar saves and returns OK, while Cancelar returns
' Cancel without saving.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class frmVariables
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Function AbrirFrmVariables(ByVal StrIDCaract As String) As System.Windows.Forms.DialogResult

        Dim dtsDatos As New DataEngine
        Dim objFiltro As New Filter

        objFiltro.Add(New StringFilterItem("IDCaracteristica", StrIDCaract))
        GridVariables.Filter = objFiltro


        ' New rows added in the grid inherit the characteristic being edited.
        Me.GridVariables.Columns("IDCaracteristica").DefaultValue = StrIDCaract

        Return Me.ShowDialog()

    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' Saves before setting DialogResult, which closes the modal dialog.
        UpdateData(True)
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

End Class
