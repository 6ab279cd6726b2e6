Option Compare Text

Partial Class MntoOTACrear

    ''' <summary>
    ''' Generates a work order for each planned row shown (the preventive orders ticked in the
    ''' generation screen) with the counter chosen, for the site work, work, customer and billable flag
    ''' the screen was opened with, and tells the numbers generated.
    ''' </summary>
    Private Sub EjecutarProceso()
        Dim dt As DataTable = TryCast(Me.Grid.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim datos As New Cyrinex.Expertis.Business.Mnto.MntoOT.DatosGenerarNuevaOT
        datos.Dt = dt
        datos.IDContador = Nz(Me.AdvContador.Value, String.Empty)
        Dim ht As Hashtable = TryCast(Me.Params, Hashtable)
        If Not ht Is Nothing Then
            datos.IDObra = Nz(ht("IDObra"), 0)
            datos.IDTrabajo = Nz(ht("IDTrabajo"), 0)
            datos.IDCliente = Nz(ht("IDCliente"), String.Empty)
            datos.Facturable = Nz(ht("Facturable"), False)
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim res As Cyrinex.Expertis.Business.Mnto.NuevaOTUpdateInfo
        Try
            res = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOT.DatosGenerarNuevaOT, Cyrinex.Expertis.Business.Mnto.NuevaOTUpdateInfo)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOT.GenerarNuevaOT, datos)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        If Not res Is Nothing AndAlso Not res.OTsGeneradas Is Nothing AndAlso res.OTsGeneradas.Length > 0 Then
            ExpertisApp.GenerateMessage("Se han generado las Órdenes de Trabajo: |", MessageBoxButtons.OK, MessageBoxIcon.Information, String.Join(", ", res.OTsGeneradas))
            Me.Close()
        Else
            ExpertisApp.GenerateMessage("No se ha generado ninguna Orden de Trabajo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Class
