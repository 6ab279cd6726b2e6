Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class CISimulacionCont

        ''' <summary>
        ''' Posts the simulation (Aceptar): the entries shown, less the kinds unchecked with multiple
        ''' accounting, with their analytic split, go to the journal through the posting process of
        ''' the simulated kind, which also moves the documents to their new state. Rejected entries
        ''' are listed and the window stays open; otherwise it closes.
        ''' </summary>
        Private Sub Añadir()
            Me.Grid.UpdateData()
            If Not EliminarContabilidadDesmarcada() Then Exit Sub
            Dim dtApuntes As DataTable = IIf(mContabilidadMultiple, Simulacion.Asientos, CType(Me.Grid.DataSource, DataTable))
            Dim dtAnalitica As DataTable = Simulacion.Analitica
            If dtApuntes Is Nothing OrElse dtApuntes.Select().Length = 0 Then
                ExpertisApp.GenerateMessage("No hay apuntes que contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim tipo As enumTipoContabilizacion
            If Not mdataSimulacion Is Nothing Then
                tipo = mdataSimulacion.TipoContabilizacion
            Else
                tipo = CType(mintIdProceso, enumTipoContabilizacion)
            End If

            Dim proceso As Type
            Dim data As DataPrcAddApuntes
            Select Case tipo
                Case enumTipoContabilizacion.PrcContabFV
                    proceso = GetType(PrcAddApuntesFV) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabFC
                    proceso = GetType(PrcAddApuntesFC) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabCobro
                    proceso = GetType(PrcAddApuntesCobro) : data = New DataPrcAddApuntesSituacionConBanco(dtApuntes, dtAnalitica, mstrBancoPropio, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabCobroEfectoRdo
                    proceso = GetType(PrcAddApuntesCobroEfectoRdo) : data = New DataPrcAddApuntesSituacionConBanco(dtApuntes, dtAnalitica, mstrBancoPropio, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabCobroAutomatico
                    proceso = GetType(PrcAddApuntesCobroAuto) : data = New DataPrcAddApuntesSituacion(dtApuntes, dtAnalitica, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabFPP
                    proceso = GetType(PrcAddApuntesPago) : data = New DataPrcAddApuntesSituacionConBanco(dtApuntes, dtAnalitica, mstrBancoPropio, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabPagoEfecto
                    proceso = GetType(PrcAddApuntesEfectos) : data = New DataPrcAddApuntesSituacionConBanco(dtApuntes, dtAnalitica, mstrBancoPropio, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabRemesa
                    proceso = GetType(PrcAddApuntesRemesa) : data = New DataPrcAddApuntesRemesas(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabCobroDevolucion
                    proceso = GetType(PrcAddApuntesCobroDevol) : data = New DataPrcAddApuntesCobroDevol(dtApuntes, dtAnalitica, mGenerarFactura, mFacturaDevolucion, mdtCobrosDevolucion)
                Case enumTipoContabilizacion.PrcContabFPCL
                    proceso = GetType(PrcAddApuntesTalon) : data = New DataPrcAddApuntesSituacion(dtApuntes, dtAnalitica, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabGasto
                    proceso = GetType(PrcAddApuntesGasto) : data = New DataPrcAddApuntesSituacion(dtApuntes, dtAnalitica, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabVarios
                    proceso = GetType(PrcAddApuntesVarios) : data = New DataPrcAddApuntesSituacion(dtApuntes, dtAnalitica, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabLeasing
                    proceso = GetType(PrcAddApuntesLeasing) : data = New DataPrcAddApuntesSituacion(dtApuntes, dtAnalitica, mintNuevaSituacion)
                Case enumTipoContabilizacion.PrcContabPagoConcesion
                    proceso = GetType(PrcAddApuntesPagoConcesion) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.ProcesoCierreIVA
                    proceso = GetType(PrcAddApuntesCierreIVA) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.ProcesoBajaElemento
                    proceso = GetType(PrcAddApuntesBajaElemento) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabAmortizacionContable
                    proceso = GetType(PrcAddApuntesAmortizacionContable) : data = New DataPrcAddApuntesAmortizacionContable(dtApuntes, dtAnalitica, mblnBajaParcial, mVCRbaja, mVAbaja)
                Case enumTipoContabilizacion.PrcContabPlusvalia
                    proceso = GetType(PrcAddApuntesAmortizacionPlusvalia) : data = New DataPrcAddApuntesAmortizacionContable(dtApuntes, dtAnalitica, False)
                Case enumTipoContabilizacion.PrcContabCompensacion
                    proceso = GetType(PrcAddApuntesCompensacion) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabCaja
                    proceso = GetType(PrcAddApuntesCaja) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabMovimiento
                    proceso = GetType(PrcAddApuntesMovimiento) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabStocks
                    proceso = GetType(PrcAddApuntesMovtoStocks) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabOFControl
                    proceso = GetType(PrcAddApuntesOFControl) : data = New DataPrcAddApuntesOFControl(dtApuntes, dtAnalitica, mlstProduccionCantidad)
                Case enumTipoContabilizacion.PrcContabAV, enumTipoContabilizacion.PrcContabACProvision
                    proceso = GetType(PrcAddApuntesAlbaranVenta) : data = New DataPrcAddApuntesAlbaran(dtApuntes, dtAnalitica)
                Case enumTipoContabilizacion.PrcContabACompra
                    proceso = GetType(PrcAddApuntesAlbaranCompra) : data = New DataPrcAddApuntesAlbaran(dtApuntes, dtAnalitica)
                Case Else
                    ' The entries of the other kinds (distributed and predefined entries, currency
                    ' regularisation, recalculation) carry no document to update.
                    proceso = GetType(PrcAddApuntes) : data = New DataPrcAddApuntes(dtApuntes, dtAnalitica)
            End Select

            Dim oRes As DataResultadoAddApuntes = New Cyrinex.Expertis.Engine.BE.DataEngine().RunProcess(proceso, data)
            If Not oRes Is Nothing AndAlso Not oRes.Estados Is Nothing AndAlso oRes.Estados.Items().Count > 0 Then
                Dim errores As String = String.Empty
                For Each odae As DataAsientoEstado In oRes.Estados.Items().Values
                    If odae.Estado <> ResultadoADDApuntes.Correcto Then
                        Dim mensaje As String = ExpertisApp.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, odae)
                        errores &= ExpertisApp.Traslate(ParseFormatString("| (Ejercicio: |; NAsiento: |)|", mensaje, odae.IDEjercicio, odae.NAsiento, Environment.NewLine))
                    End If
                Next
                If Length(errores) > 0 Then
                    ExpertisApp.GenerateMessage(errores, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            blnEjecutado = True
            Me.Close()
        End Sub

    End Class
End Namespace
