' Posts a remittance's accounting entries and then updates the receipts those entries cover.
' RegisterTasks opens a transaction and copies the advance data into the shared ProcessInfoRemesa
' service. It then runs the nested PrcAddApuntes process, and
' TratarElementosContabilizadosCorrectamente walks each entry state marked Correcta, gathering
' receipt IDs from that entry's lines for ActualizarCobrosRemesa. ActualizarCobrosRemesa marks
' plain receipts as posted, or, for advances, updates their remittances and linked purchase
' invoices, and saves everything in one UpdatePackage. PrepararInformacionProceso must run first,
' because ActualizarCobrosRemesa branches on the Anticipo flag and reads the credit date and
' reference it stores.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]

Public Class PrcAddApuntesRemesa
    Inherits Process(Of DataPrcAddApuntesRemesas, DataResultadoAddApuntes)
    ''' <summary>
    ''' Order matters: the transaction is opened before any work, advance data is stored before
    ''' PrcAddApuntes runs, and the posted-entry handling runs on PrcAddApuntes's
    ''' DataResultadoAddApuntes before GetResultadoAddApuntes produces the process output.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesRemesas)(AddressOf Business.General.Comunes.BeginTransaction)
        AddTask(Of DataPrcAddApuntesRemesas)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()
        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesRemesas, ByVal services As ServiceProvider)
        Dim oProcessInfoRemesa As ProcessInfoRemesa = services.GetService(Of ProcessInfoRemesa)()
        If data.Anticipo Then
            oProcessInfoRemesa.FechaAbono = CType(data.FechaAbono, Date)
            oProcessInfoRemesa.ReferenciaAbono = data.ReferenciaAbono
            oProcessInfoRemesa.Anticipo = data.Anticipo
        End If
    End Sub

    ''' <summary>
    ''' Al contabilizar una remesa, si existen elementos que están contabilizados cambiarles el valor del
    ''' asiento contable para que no se contabilicen nuevamente 
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' Entry states and generated entries come from the DataResultadoAddApuntes held in
        ' services, while the entry lines are read from the task's own data argument.
        Dim oResultadoAddApuntes As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not oResultadoAddApuntes.Estados Is Nothing Then
            For Each oEstadoDoc As DataAsientoEstado In oResultadoAddApuntes.Estados.Items.Values
                ' Only entries whose state is Correcta are processed; entries in any other state
                ' are left as they are.
                If oEstadoDoc.Estado = enumAsientoEstado.Correcta Then
                    Dim oFilterApuntes As New Filter
                    oFilterApuntes.Add(New StringFilterItem("IDEjercicio", oEstadoDoc.IDEjercicio))
                    oFilterApuntes.Add(New NumberFilterItem("NAsiento", oEstadoDoc.NAsiento))
                    ' The filter is composed in ADO syntax so it can be passed to
                    ' DataTable.Select; for example, exercise X and entry 5 select every line of
                    ' entry 5 in exercise X.
                    Dim sfilterApuntes As String = oFilterApuntes.Compose(New AdoFilterComposer)
                    Dim dr() As DataRow = data.Asientos.Apuntes.Select(sfilterApuntes)
                    If dr.Length > 0 Then
                        ' The array grows by one slot per line with a non-empty IDDocumento; lines
                        ' with IDDocumento 10, blank and 12 yield {10, 12}.
                        Dim aIDCobros() As Integer = {}
                        For Each drApunte As DataRow In dr
                            If Length(drApunte.Item("IDDocumento")) > 0 Then
                                ReDim Preserve aIDCobros(aIDCobros.Length)
                                aIDCobros(aIDCobros.Length - 1) = drApunte.Item("IDDocumento")
                            End If
                        Next
                        ' The exercise and entry date are taken from the first matching line and
                        ' applied to all of that entry's receipts.
                        Dim dtr As New DataActualizarCobrosRemesa(aIDCobros, dr(0).Item("IDEjercicio"), dr(0).Item("FechaApunte"))
                        ProcessServer.ExecuteTask(Of DataActualizarCobrosRemesa)(AddressOf ActualizarCobrosRemesa, dtr, services)

                        ' The entry number and the result's Asientos are passed to
                        ' ProcesoAddApuntes.EliminarAsientosGenerados after the receipts have been
                        ' updated.
                        Dim dtrEliminarAsientosGenerados As New ProcesoAddApuntes.DataEliminarAsientosGenerados(dr(0).Item("IDEjercicio"), oEstadoDoc.NAsiento, oResultadoAddApuntes.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dtrEliminarAsientosGenerados, services)
                        ' A commit is issued after each Correcta entry is handled, so each one is
                        ' committed on its own before the loop moves on.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Business.General.Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    <Serializable()> _
    Public Class DataActualizarCobrosRemesa
        Public IDCobros() As Integer
        Public IDEjercicio As String
        Public FechaApunte As Date
        Public Sub New(ByVal IDCobros() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDCobros = IDCobros
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

    <TaskAttribute()> _
    Public Shared Sub ActualizarCobrosRemesa(ByVal data As DataActualizarCobrosRemesa, ByVal services As ServiceProvider)
        Dim oParCntConfig As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim oEjerciciosInfo As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        Dim oProcessInfoRemesa As ProcessInfoRemesa = services.GetService(Of ProcessInfoRemesa)()
        Dim oContabilizacionesDobles As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()
        Dim dtRemesa As DataTable
        ' Serves two roles depending on the Anticipo flag: in the advance path it maps each
        ' advance remittance ID to itself to keep IDs distinct; otherwise it caches, per
        ' remittance ID, whether that remittance is an issued remittance.
        Dim hsRemesas As New Hashtable
        Dim cuentaCredito As Boolean

        Dim dtRemesasAnticipo As DataTable
        Dim dtFacturas As DataTable

        ' Distinct advance remittance IDs in the order first seen; receipts with remittances 7, 7,
        ' 9 yield {7, 9}.
        Dim aIDRemesas() As Object = {}

        Dim IDCobros() As Object
        ' The Integer IDs are copied into an Object array for the InListFilterItem number list.
        ReDim IDCobros(data.IDCobros.Length - 1)
        data.IDCobros.CopyTo(IDCobros, 0)

        Dim fltRemesa As New Filter
        fltRemesa.Add(New InListFilterItem("IDCobro", IDCobros, FilterType.NumberList))

        Dim oCobro As New Cobro()
        Dim dt As DataTable = oCobro.Filter(fltRemesa)

        For Each rwCobro As DataRow In dt.Rows
            ' For advances, each receipt is marked with the posted advance state and only its
            ' remittance is collected; the receipt's own Contabilizado, exercise and dates are not
            ' changed.
            If oProcessInfoRemesa.Anticipo Then
                rwCobro.Item("EstadoAnticipo") = enumEstadoAnticipo.Contabilizada
                If Length(rwCobro.Item("IDRemesaAnticipo")) > 0 Then
                    If Not hsRemesas.ContainsKey(rwCobro.Item("IDRemesaAnticipo")) Then
                        ReDim Preserve aIDRemesas(aIDRemesas.Length)
                        aIDRemesas(aIDRemesas.Length - 1) = rwCobro.Item("IDRemesaAnticipo")
                        hsRemesas(rwCobro.Item("IDRemesaAnticipo")) = rwCobro.Item("IDRemesaAnticipo")
                    End If
                End If
            Else
                ' The remittance is looked up only the first time its ID appears.
                ' Later receipts of the same remittance reuse the cached result, and receipts
                ' with no remittance take False.
                If Length(rwCobro.Item("IDRemesa")) > 0 AndAlso Not hsRemesas.ContainsKey(rwCobro.Item("IDRemesa")) Then
                    ' A remittance counts as a credit account (cuentaCredito) only if it exists
                    ' with the issued-remittance negotiation type.
                    Dim fltRem As New Filter
                    fltRem.Add(New NumberFilterItem("IDRemesa", rwCobro.Item("IDRemesa")))
                    fltRem.Add(New NumberFilterItem("IDTipoNegociacion", enumTipoNegociacion.enumTnRemesaEmitida))
                    dtRemesa = New Business.Negocio.Remesa().Filter(fltRem)
                    cuentaCredito = dtRemesa.Rows.Count > 0
                    hsRemesas(rwCobro.Item("IDRemesa")) = cuentaCredito
                Else
                    cuentaCredito = Length(rwCobro.Item("IDRemesa")) > 0 AndAlso CBool(hsRemesas(rwCobro.Item("IDRemesa")))
                End If

                ' Receipts not yet posted get their state computed here; an already-posted receipt
                ' raises an error unless multiple accounting is on and it was registered in
                ' ContabilizacionesDobles.
                If rwCobro.Item("Contabilizado") <> enumContabilizado.Contabilizado Then
                    If Not oProcessInfoRemesa.Anticipo Then
                        'les asigno el estado
                        Dim data1 As New Comunes.DataValidarEstado(rwCobro.Item("IDCobro"), enumDiarioTipoApunte.adtCobro)
                        rwCobro.Item("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, data1, services)
                        ' Under multiple accounting, a receipt that ends up posted is registered
                        ' so that a later call finding it already posted skips the already-posted
                        ' error.
                        If oParCntConfig.ContabilidadMultiple Then
                            If rwCobro.Item("Contabilizado") = enumContabilizado.Contabilizado Then
                                oContabilizacionesDobles.AddElement(rwCobro.Item("IDCobro"), enumDiarioTipoApunte.adtCobro)
                            End If

                            ' A non-tax exercise is used as is; for a tax exercise, the first
                            ' exercise whose IDEjercicioTributario equals it is used instead, and
                            ' if there is none the receipt's IDEjercicio stays unchanged.
                            Dim oEjercicioContableInfo As EjercicioContableInfo = oEjerciciosInfo.GetEntity(data.IDEjercicio)
                            If Not oEjercicioContableInfo.EjercicioTributario Then
                                rwCobro.Item("IDEjercicio") = data.IDEjercicio
                            Else
                                If oEjercicioContableInfo.EjercicioTributario Then
                                    Dim dtEjercicioTributarioIDEjercicio As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                                    If dtEjercicioTributarioIDEjercicio.Rows.Count > 0 AndAlso Length(dtEjercicioTributarioIDEjercicio.Rows(0)("IDEjercicio")) > 0 Then
                                        rwCobro.Item("IDEjercicio") = dtEjercicioTributarioIDEjercicio.Rows(0)("IDEjercicio")
                                    End If
                                End If
                            End If

                        Else
                            rwCobro.Item("IDEjercicio") = data.IDEjercicio
                        End If

                        rwCobro.Item("FechaContabilizacion") = Today
                        ' The collection date is set to the entry date when
                        ' ProcesoContabilizacion.NotTipoRemesaBancoAEfectosDescontados returns
                        ' True or the remittance is not an issued one; the invoice declaration
                        ' date and the payment date are then recalculated from the updated row.
                        If (ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Boolean)(AddressOf ProcesoContabilizacion.NotTipoRemesaBancoAEfectosDescontados, Nothing, services) OrElse cuentaCredito = False) Then
                            rwCobro.Item("FechaCobro") = data.FechaApunte
                            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(rwCobro), services)
                            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(rwCobro), services)
                        End If
                    End If
                Else
                    If Not oParCntConfig.ContabilidadMultiple OrElse Not oContabilizacionesDobles.ExistElement(rwCobro.Item("IDCobro"), enumDiarioTipoApunte.adtCobro) Then
                        ApplicationService.GenerateError("El cobro ya está contabilizado.")
                    End If
                End If

            End If
        Next

        ' Runs only when the advance path has collected at least one remittance ID.
        If aIDRemesas.Length > 0 Then
            dtRemesasAnticipo = New Remesa().Filter(New InListFilterItem("IDRemesa", aIDRemesas, FilterType.NumberList))
            For Each rwRemesaAnticipo As DataRow In dtRemesasAnticipo.Rows
                ' The credit date is written only when PrepararInformacionProceso stored a
                ' non-empty date.
                If Nz(oProcessInfoRemesa.FechaAbono, Date.MinValue) <> Date.MinValue Then
                    rwRemesaAnticipo.Item("FechaCargo") = oProcessInfoRemesa.FechaAbono
                End If

                ' The advance exercise follows the same rule as for receipts: under multiple
                ' accounting, a tax exercise is mapped to the first exercise that points to it,
                ' and otherwise the column is not set; without multiple accounting,
                ' data.IDEjercicio is used directly.
                If oParCntConfig.ContabilidadMultiple Then
                    Dim oEjercicioContableInfo As EjercicioContableInfo = oEjerciciosInfo.GetEntity(data.IDEjercicio)
                    If oEjercicioContableInfo.EjercicioTributario Then
                        Dim dtEjercicioTributarioIDEjercicio As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio))
                        If dtEjercicioTributarioIDEjercicio.Rows.Count > 0 Then
                            rwRemesaAnticipo.Item("IDEjercicioAnticipo") = dtEjercicioTributarioIDEjercicio.Rows(0)("IDEjercicio")
                        End If
                    End If
                Else
                    rwRemesaAnticipo.Item("IDEjercicioAnticipo") = data.IDEjercicio
                End If

                ' The posted state of every advance remittance is computed from the first receipt
                ' ID alone, using the advance-payment entry type.
                If IDCobros.Count > 0 Then
                    Dim data1 As New Comunes.DataValidarEstado(IDCobros(0), enumDiarioTipoApunte.adtPago_Anticipo)
                    rwRemesaAnticipo.Item("ContabilizadoAnticipo") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, data1, services)
                Else
                    rwRemesaAnticipo.Item("ContabilizadoAnticipo") = enumContabilizado.Contabilizado
                End If

                Dim fltRemesaCobro As New Filter
                fltRemesaCobro.Add(New NumberFilterItem("IDRemesa", rwRemesaAnticipo("IDRemesa")))
                fltRemesaCobro.Add(New BooleanFilterItem("IncluirEnAsientoAnticipo", True))

                ' Only the first remittance-invoice link flagged IncluirEnAsientoAnticipo is used,
                ' and its purchase invoice takes the remittance's posted state as its Estado.
                Dim dtRemesaFra As DataTable = New RemesaCobroFacturaCompra().Filter(fltRemesaCobro)
                If dtRemesaFra.Rows.Count > 0 Then
                    Dim dtFacturaCompra As DataTable = New FacturaCompraCabecera().SelOnPrimaryKey(dtRemesaFra.Rows(0)("IDFacturaCompra"))
                    If dtFacturaCompra.Rows.Count > 0 Then
                        dtFacturaCompra.Rows(0).Item("Estado") = rwRemesaAnticipo.Item("ContabilizadoAnticipo")

                        ' The first invoice table is copied to keep its schema; later invoices are
                        ' added with ImportRow, which keeps each row's modified state so the
                        ' update package saves them.
                        If dtFacturas Is Nothing Then
                            dtFacturas = dtFacturaCompra.Copy
                        Else
                            dtFacturas.ImportRow(dtFacturaCompra.Rows(0))
                        End If
                    End If
                End If

                If Length(oProcessInfoRemesa.ReferenciaAbono) > 0 Then
                    rwRemesaAnticipo.Item("ReferenciaAbonoAnticipo") = oProcessInfoRemesa.ReferenciaAbono
                End If
            Next
        End If

        ' The receipts table is always saved; the remittance and invoice tables are added only
        ' when they hold rows.
        Dim updatePackage As New UpdatePackage(dt)
        If Not dtRemesasAnticipo Is Nothing AndAlso dtRemesasAnticipo.Rows.Count > 0 Then
            updatePackage.Add(dtRemesasAnticipo)
        End If
        If Not dtFacturas Is Nothing AndAlso dtFacturas.Rows.Count > 0 Then
            updatePackage.Add(dtFacturas)
        End If

        BusinessHelper.UpdatePackage(updatePackage)
    End Sub

End Class
