Imports Cyrinex.Expertis.Business.EMCS

Namespace Expertis.Application.ERP.EMCS
Partial Public Class frmEnvioCertificadoRecepcion

    ' Accept: with the data checked, the receipt the user certified (date, result, tax authority
    ' and the lines' shortages, excesses, refused quantities and reasons) is sent to the agency
    ' for an electronic DAA (IE118 internal, IE818 intra-community) or kept on the DAA for a paper
    ' one. The dialog closes with OK, or Retry when the agency answered with errors (the DAA
    ' screen then shows its control records).
    Protected Overridable Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not ValidarDatosObligatorios() Then Exit Sub

        Me.GridLineasMercancia.UpdateData()
        Dim lineas As DataTable = CType(Me.GridLineasMercancia.DataSource, DataTable)
        Dim datos As New DataCertificadoRecepcionMercancias(mIDDaa, CDate(clbFechaRecepcionMercancia.Value), cmbResultadoRecepcion.Value & String.Empty, txtObservaciones.Text, IIf(cmbAutoridadFiscal.Visible, cmbAutoridadFiscal.Value & String.Empty, String.Empty), lineas)

        Dim log As Cyrinex.Expertis.Business.General.LogProcess = Nothing
        Select Case mTipoEnvioDaa
            Case BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno
                log = New ServiciosEMCS().EnvioCertificadoRecepcionMercanciasInterno(datos)
            Case BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario
                log = New ServiciosEMCS().EnvioCertificadoRecepcionMercanciasIntracomunitario(datos)
            Case Else
                ExpertisApp.ExecuteTask(Of DataCertificadoRecepcionMercancias)(AddressOf Business.EMCS.EMCSGeneral.GuardarCertificadoRecepcion, datos)
        End Select

        If Not log Is Nothing AndAlso Not log.Errors Is Nothing AndAlso log.Errors.Length > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Retry
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

End Class
End Namespace
