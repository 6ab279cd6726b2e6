Partial Public Class AccionFacturaElectronica

#Region "IAction Members"
    ''' <summary>
    ''' Generates (and, as the user chooses, signs and mails) the electronic invoices of the
    ''' invoices selected: the dialog's choice, the invoices that pass the checks, then the log of
    ''' the run, and the screen that ran it is read again.
    ''' </summary>
    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Expertis.Engine.IAction.Execute
        If record Is Nothing OrElse record.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado registros para generar la Factura Electrónica.")
            Exit Sub
        End If

        log = New Business.General.LogProcess
        Dim tipoFichero As Integer? = GenerarFacturasElectronicas(record)
        If tipoFichero.HasValue Then
            MostrarResultadoProceso(tipoFichero.Value)
            FacturacionElectronicaGeneral.ActionRefreshForm(programID)
        End If
    End Sub
#End Region

End Class
