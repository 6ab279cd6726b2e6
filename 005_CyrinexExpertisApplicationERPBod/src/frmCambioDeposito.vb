''' <summary>
''' Asks for the deposit a destination line of an operation moves to (the operation control's
''' "Modificar Depósito" action): it shows the line's deposit and offers the others.
''' </summary>
Public Class frmCambioDeposito

    Public Function AbrirCambioDeposito(ByVal strIDDeposito As String) As System.Windows.Forms.DialogResult
        Me.txtDepositoAnterior.Text = strIDDeposito & String.Empty
        ShowDialog()
        Return Me.DialogResult
    End Function

    ''' <summary>The line's own deposit is not offered.</summary>
    Private Sub AdvNuevoDeposito_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvNuevoDeposito.SetPredefinedFilter
        If Length(txtDepositoAnterior.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDDeposito", FilterOperator.Distinct, txtDepositoAnterior.Text))
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Length(AdvNuevoDeposito.Value) > 0 Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        Else
            ExpertisApp.GenerateMessage("Para cambiar de Depósito es necesario indicar el nuevo Depósito.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Class
