Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmCrearNuevoEjercicio

    ''' <summary>
    ''' Creates the new year of the type chosen from the source year (the following one with its
    ''' dates and period length; a tax, consolidation or elimination year with the source's dates)
    ''' and closes with OK, keeping its ID for the caller. A refused creation raises its message.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.mEjercicioOrigen Is Nothing Then Exit Sub
        Dim data As New Business.Financiero.EjercicioContable.DataCrearNuevoEjercicio(Me.mEjercicioOrigen("IDEjercicio") & String.Empty, _
            Me.txtIDEjercicio.Text, Me.txtDescripcion.Text, Me.rbtSiguiente.Checked, Me.rbtTributario.Checked, _
            Me.rbtConsolidacion.Checked, Me.rbtEliminacion.Checked)
        If Me.rbtSiguiente.Checked Then
            If Length(Me.cbxFechaDesde.Value) > 0 Then data.FechaDesde = CDate(Me.cbxFechaDesde.Value)
            If Length(Me.cbxFechaHasta.Value) > 0 Then data.FechaHasta = CDate(Me.cbxFechaHasta.Value)
            If Length(Me.nbxCadenciaPeriodo.Value) > 0 Then data.CadenciaPeriodoCierre = CInt(Me.nbxCadenciaPeriodo.Value)
        End If
        Me.mIDEjercicioCreado = ExpertisApp.ExecuteTask(Of Business.Financiero.EjercicioContable.DataCrearNuevoEjercicio, String)(AddressOf Business.Financiero.EjercicioContable.CrearNuevoEjercicio, data)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
End Namespace
