' Backs the till cash-count screen: it checks whether the till can be closed, changes the counter
' and type of cash-paid delivery notes, invoices checked delivery notes, loads the summary grids
' and works out the summary cash figures. Every action reads the same filter controls
' (ClbFechaAlbDesde, AdvCentroGestion, CmbTPV) and, where relevant, the checked rows of
' GrdVentasAlb. It then runs a business task through ExpertisApp.ExecuteTask or
' DataEngine.RunProcess and calls Execute to reload the form. CalcularCantidadesResumen takes
' totals straight from GrdAlbaranesRes, GrdFacturasRes and GrdDiarioCajaRes, so its figures
' reflect whatever LoadDatosGridsResumen or the form last loaded into them. Option Compare Text
' makes string comparisons in the class case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.TPV.AlbaranVentaFormaPago
Imports Cyrinex.Expertis.Business.TPV.TPVCaja
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class CIArqueoCaja
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Variables Privadas "



    ''' <summary>
    ''' Returns True only if the final-balance check passes, or if the user then sets a balance in
    ''' frmSaldoFinalCaja. It returns False when the centre or TPV is empty, when parked delivery
    ''' notes exist, or when the user declines either prompt. Checks run in this order: centre, then
    ''' TPV, then parked notes, then balance.
    ''' </summary>
    Private Function ComprobarCierre() As Boolean
        'comprueba el saldo final de caja

        Dim dataTask As Business.TPV.TPVCaja.DataComprobarSaldoFinal
        Dim retval As Boolean
        Dim frm As frmSaldoFinalCaja
        Dim dtAlbaranes As DataTable
        ' The parked-note filter uses only the date (from that day onward) and the management
        ' centre; the TPV is not part of it.
        Dim flt As New Filter

        'annadir el filtro para los albaranes aparcados

        With Me
            ' With no date selected, no date condition is added and parked notes from any date are
            ' found.
            If Length(.ClbFechaAlbDesde.Value) > 0 Then
                flt.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.ClbFechaAlbDesde.Value)
            End If
            If Length(.AdvCentroGestion.Text) > 0 Then
                If Length(Me.CmbTPV.Text) > 0 Then

                    ' The centre condition is added only after both the centre and the TPV are
                    ' known to be filled in.
                    flt.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Text)


                    dtAlbaranes = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmTpvAlbAparcadosArqueo", flt)


                    ' A single parked row is enough to block the close; the '|' in the message is
                    ' replaced by the selected date.
                    If Not IsNothing(dtAlbaranes) AndAlso dtAlbaranes.Rows.Count > 0 Then
                        ExpertisApp.GenerateMessage("Existen albaranes aparcados para el dia: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, Me.ClbFechaAlbDesde.Value)
                        Return False
                    Else
                        ' The task data carries the TPV text and the selected date for the balance
                        ' check.
                        dataTask = New Business.TPV.TPVCaja.DataComprobarSaldoFinal(Me.CmbTPV.Text, CDate(Me.ClbFechaAlbDesde.Value), -1)
                        ' Runs ComprobarSaldoFinal, imported from TPVCaja, through the application
                        ' task runner; its Boolean result decides whether the close can go ahead.
                        retval = ExpertisApp.ExecuteTask(Of Business.TPV.TPVCaja.DataComprobarSaldoFinal, Boolean)(AddressOf ComprobarSaldoFinal, dataTask)

                        If retval = True Then
                            'si es correcto, no hace nada
                            Return True
                        Else

                            'si no es correcto, le pide el saldo final, y si no ha introducido ninguno, no hace nada.
                            retval = ExpertisApp.GenerateMessage("Tiene que establecer el Saldo Final de Caja para poder Cerrar la Caja. ¿Desea Establecer el Saldo Final de la Caja?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
                            ' Only a Yes answer opens the final-balance form; No returns False and
                            ' leaves the till unchanged.
                            If retval = True Then
                                'abre el formulario de saldo final
                                frm = New frmSaldoFinalCaja
                                frm.IDCaja = Me.CmbTPV.Text
                                frm.Fecha = CDate(Me.ClbFechaAlbDesde.Value)
                                ' OK from the dialog is taken to mean that a final balance was
                                ' stored for this TPV and date.
                                retval = frm.ShowDialog = Windows.Forms.DialogResult.OK
                                If retval = True Then
                                    'si quiere establecerlo, comprobamos de nuevo.
                                    Me.Execute()
                                    Return True
                                Else
                                    'no lo ha establecido, no cambiamos el estado de la caja
                                    Return False
                                End If
                            Else
                                'no cambiamos el estado de la caja
                                Return False
                            End If
                        End If
                    End If
                Else
                    ' The TPV check is nested inside the centre check, so a user who left both
                    ' empty sees only the centre message.
                    ExpertisApp.GenerateMessage("La Máquina es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Else
                ExpertisApp.GenerateMessage("El Centro de Gestion es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Opens frmGestionCaja with the current centre, TPV and date range, each passed through Nz and
    ''' CStr. It also hands over the DataTable behind GrdVentasAlb as a reference, so the dialog
    ''' works on the same table instance the grid shows.
    ''' </summary>
    Private Sub AccionGestionCaja()
        Dim frm As frmGestionCaja

        frm = New frmGestionCaja
        frm.IDCentroGestion = CStr(Nz(Me.AdvCentroGestion.Value, Nothing))
        frm.IDTPV = CStr(Nz(Me.CmbTPV.Text, Nothing))
        frm.FechaDesde = CStr(Nz(Me.ClbFechaAlbDesde.Value, Nothing))
        frm.FechaHasta = CStr(Nz(Me.ClbFechaAlbHasta.Value, Nothing))
        frm.DtDatos = CType(Me.GrdVentasAlb.DataSource, DataTable)

        ' Only an OK result shows the completion message and refreshes; any other result leaves
        ' the screen as it was.
        If frm.ShowDialog = DialogResult.OK Then
            ExpertisApp.GenerateMessage("Proceso Completado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Collects the IDAlbaran of each checked row whose PredContado is 1, asks for a new counter
    ''' and type, then applies them to all collected notes in one task. Example: albaran 7 is
    ''' checked with a PredContado = 1 row, but the grid also holds a PredContado = 0 row for
    ''' albaran 7. The warning is shown, all rows are unchecked and nothing is changed.
    ''' </summary>
    Private Sub AccionCambiarContador()
        Dim frm As frmCambiarContador
        Dim dt As DataTable
        Dim dtMarcados As DataTable

        Dim drRemove As DataRow
        Dim result As Boolean
        Dim dc As DataRow()
        Dim drOtras As DataRow()
        Dim oTask As Business.TPV.AlbaranVentaFormaPago.DataCambioContadoresTipo
        Dim i As Integer
        Dim ids() As Integer


        dtMarcados = Me.GrdVentasAlb.CheckedRecords

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            ' tenemos que asegurarnos de que los albaranes seleccionados no tienen múltiples formas de pago
            ids = New Integer() {}
            dt = CType(Me.GrdVentasAlb.DataSource, DataTable)
            ' Checked rows that are not cash-default are silently left out of the change rather
            ' than rejected.
            dc = dtMarcados.Select("PredContado = 1")
            i = 0
            While i < dc.Length
                drRemove = dc(i)
                ' Searches the whole grid table, not just the checked rows, so an unchecked line
                ' of the same delivery note still blocks the change.
                drOtras = dt.Select("PredContado <> 1 AND IDAlbaran = " & drRemove("IDAlbaran"))
                If drOtras.Length > 0 Then
                    ExpertisApp.GenerateMessage("No se puede cambiar de contador albaranes que tengan múltiples formas de pago.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbCrLf)
                    Me.GrdVentasAlb.UnCheckAllRecords()
                    Exit Sub
                Else
                    ' The array grows by one per matching row, so a note with several checked
                    ' PredContado = 1 rows is added once per row.
                    ReDim Preserve ids(UBound(ids) + 1)
                    ids(UBound(ids)) = drRemove("IDAlbaran")
                End If
                i += 1
            End While


            ' The array is empty when none of the checked rows is cash-default, which leads to the
            ' message below.
            If Not ids Is Nothing AndAlso ids.Length > 0 Then
                frm = New frmCambiarContador
                ' The dialog supplies Contador and TipoAlbaran; they are read only after it closes
                ' with OK and the user confirms.
                result = frm.ShowDialog() = System.Windows.Forms.DialogResult.OK
                If result Then
                    If ExpertisApp.GenerateMessage("¿Desea cambiar el contador y tipo de los albaranes seleccionados?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        oTask = New Business.TPV.AlbaranVentaFormaPago.DataCambioContadoresTipo()
                        oTask.ID = ids
                        oTask.IDContador = frm.Contador
                        oTask.IDTipoAlbaran = frm.TipoAlbaran
                        ' All collected IDs go to CambiarContadoresTipo in a single call, followed
                        ' by the success message, unchecking and reload.
                        ExpertisApp.ExecuteTask(Of Business.TPV.AlbaranVentaFormaPago.DataCambioContadoresTipo)(AddressOf Business.TPV.AlbaranVentaFormaPago.CambiarContadoresTipo, oTask)
                        ExpertisApp.GenerateMessage("Se han cambiado los contadores y los tipos de los albaranes seleccionados.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        Me.UnCheckAllRecords()
                        Me.Execute()
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se han seleccionado albaranes de con forma de pago Contado.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty table with the five columns used for invoicing rows; LeerGrid fills it.
    ''' </summary>
    Public Function CrearDTFacturacion() As DataTable

        Dim dtFac As DataTable

        dtFac = New DataTable

        'crear las columnas
        dtFac.Columns.Add("IDAlbaran", GetType(Integer))
        dtFac.Columns.Add("IDLineaAlbaran", GetType(Integer))
        dtFac.Columns.Add("Autofacturacion", GetType(Boolean))
        dtFac.Columns.Add("IDCliente", GetType(String))
        dtFac.Columns.Add("SuFechaFactura", GetType(Date))

        Return dtFac

    End Function

    ''' <summary>
    ''' Turns the checked rows into invoicing rows, one per checked row, and returns Nothing when
    ''' nothing is checked.
    ''' </summary>
    Private Function LeerGrid(ByVal dtMarcados As DataTable) As DataTable
        Dim dtFac As DataTable
        Dim oAliniaFac As DataRow
        Dim oFria As DataRow
        Dim i As Integer
        Dim odrFac() As DataRow


        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            dtFac = Me.CrearDTFacturacion
            ' leer marcados
            odrFac = dtMarcados.Select()
            i = 0
            While i < odrFac.Length
                oFria = odrFac(i)
                oAliniaFac = dtFac.NewRow()

                oAliniaFac("IDAlbaran") = oFria("IDAlbaran")
                ' The 0 is stored in a Boolean column, so it becomes False. IDLineaAlbaran and
                ' SuFechaFactura are left as DBNull.
                oAliniaFac("Autofacturacion") = 0
                oAliniaFac("IDCliente") = oFria("IDCliente")

                dtFac.Rows.Add(oAliniaFac)
                i += 1
            End While


            Return dtFac
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Invoicing runs in stages: confirm, fetch the default invoice counter, collect the checked
    ''' IDs, and ask for date and counter. Then PrcFacturacionGeneral builds a proposal, the user
    ''' reviews it, and PrcActualizarFactura commits it. Last come log handling, posting and a
    ''' reload.
    ''' </summary>
    Private Sub AccionGenerarFactura()
        Dim dtMarcados As DataTable
        Dim oCtr As Business.General.Contador.DefaultCounter
        Dim oFrm As frmFechaFactura
        Dim idalb() As Integer
        Dim oRow As DataRow
        Dim dataTask As Business.Negocio.DataPrcFacturacionGeneral
        Dim eng As Cyrinex.Expertis.Engine.BE.DataEngine
        Dim FrmFacturas As frmFacturacionProvisional
        Dim aceptado As Windows.Forms.DialogResult
        Dim result As Business.Negocio.ResultFacturacion
        Dim oTask As Business.Negocio.DataPrcActualizarFactura

        dtMarcados = Me.GrdVentasAlb.CheckedRecords

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea facturar los albaranes seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The default counter is looked up by the type name of FacturaVentaCabecera.
                oCtr = ExpertisApp.ExecuteTask(Of String, Business.General.Contador.DefaultCounter)(AddressOf Business.General.Contador.GetDefaultCounterValue, GetType(Business.Negocio.FacturaVentaCabecera).Name)
                idalb = New Integer() {}
                ' Sacar los id de albaran
                For Each oRow In dtMarcados.Rows
                    ' Same grow-by-one pattern as in AccionCambiarContador; every checked row adds
                    ' its IDAlbaran, duplicates included.
                    ReDim Preserve idalb(UBound(idalb) + 1)
                    idalb(UBound(idalb)) = oRow("IDAlbaran")
                Next

                ' Pedir fecha de factura
                oFrm = New frmFechaFactura
                ' The invoice date defaults to the selected till date, or to today when that
                ' control is empty; the user may change both date and counter.
                oFrm.Fecha = CDate(Nz(Me.ClbFechaAlbDesde.Value, Date.Today))
                oFrm.Contador = oCtr.CounterID
                If oFrm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The proposal uses the counter and date as returned by the dialog, not the
                    ' defaults fetched earlier.
                    dataTask = New Business.Negocio.DataPrcFacturacionGeneral(idalb, oFrm.Contador, oFrm.Fecha, True)
                    eng = New Cyrinex.Expertis.Engine.BE.DataEngine
                    ' The same DataEngine instance runs both the proposal process and the later
                    ' update process.
                    result = CType(eng.RunProcess(GetType(Business.Negocio.PrcFacturacionGeneral), dataTask), Business.Negocio.ResultFacturacion)
                    FrmFacturas = New frmFacturacionProvisional
                    ' Nothing is written unless the proposal form returns OK; otherwise only a
                    ' cancellation message is shown.
                    aceptado = FrmFacturas.AbrirFormulario(result.PropuestaFacturas)
                    If aceptado = DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        ' The update process receives the entire proposal result and replaces
                        ' result with its own output, whose Log and PropuestaFacturas are used
                        ' next.
                        oTask = New Business.Negocio.DataPrcActualizarFactura(result, Cyrinex.Expertis.Business.BusinessEnum.enumTipoFactura.Facturas)
                        result = CType(eng.RunProcess(GetType(Business.Negocio.PrcActualizarFactura), oTask), Business.Negocio.ResultFacturacion)
                        ' The log is handled once before posting and once after it; the two calls
                        ' differ only in their fourth argument.
                        CommonClasses.CommonMembers.TratarLog(result.Log, Business.BusinessEnum.enumTipoDocumentoCreado.Factura, False, False, Nothing)
                        General.ContabilizarFactura(result.PropuestaFacturas)
                        CommonClasses.CommonMembers.TratarLog(result.Log, Business.BusinessEnum.enumTipoDocumentoCreado.Factura, False, True, Nothing)
                        Me.UnCheckAllRecords()
                        Me.Execute()
                        Me.Cursor = Cursors.Default
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the invoice and cash-diary summary grids with two separate filters. The invoice view
    ''' matches FechaFactura and the diary view matches FechaApunte, both equal to the single From
    ''' date; the To date plays no part.
    ''' </summary>
    Private Sub LoadDatosGridsResumen()

        Dim flt As Filter
        Dim fltt As Filter

        flt = New Filter
        With Me
            If Length(.ClbFechaAlbDesde.Value) > 0 Then
                flt.Add("FechaFactura", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
            End If
            If Length(.AdvCentroGestion.Value) > 0 Then
                flt.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
            End If
            If Length(.CmbTPV.Text) > 0 Then
                flt.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
            End If
            ' Both grids drop their current data before either one is queried again.
            Me.GrdFacturasRes.CancelData()
            Me.GrdDiarioCajaRes.CancelData()
            Me.GrdFacturasRes.ReQuery(flt)

            fltt = New Filter
            If Length(.AdvCentroGestion.Value) > 0 Then
                fltt.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
            End If
            If Length(.CmbTPV.Text) > 0 Then
                fltt.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
            End If
            If Length(.ClbFechaAlbDesde.Value) > 0 Then
                fltt.Add("FechaApunte", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
            End If
            Me.GrdDiarioCajaRes.ReQuery(fltt)
        End With
    End Sub

    ''' <summary>
    ''' Works out the summary boxes from views and grids. Example: cash sales 300, card 150, total
    ''' 500, expenses 100, collections 40, payments -25 and opening balance 50. Cash becomes 340 and
    ''' purchases 75, so total cash is 265, other sales are 50 and the computed closing figure is
    ''' 315; a counted final balance of 310 leaves a difference of 5.
    ''' </summary>
    Private Sub CalcularCantidadesResumen()
        With Me
            Dim oBE As Cyrinex.Expertis.Engine.BE.DataEngine
            Dim dtIC As DataTable
            Dim dtT As DataTable
            Dim dtTV As DataTable
            Dim gastos As Double
            Dim dtGastos As DataTable
            Dim flt As Filter
            Dim fltf As Filter
            Dim DtApuntesCaja As DataTable
            Dim ImportePago As Double
            Dim ImporteCobro As Double
            Dim DRArray As DataRow()

            oBE = New Cyrinex.Expertis.Engine.BE.DataEngine
            flt = New Filter

            ' With no date, the cash, card and total-sales boxes keep whatever values they already
            ' had.
            If Not IsNothing(.ClbFechaAlbDesde.Value) Then
                If Length(Me.AdvCentroGestion.Value) > 0 Then
                    flt.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
                End If
                ' The date condition is always added inside this block, so the three sales views
                ' are read for that single day.
                flt.Add("Fecha", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
                If Length(Me.CmbTPV.Text) > 0 Then
                    flt.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
                End If
                dtIC = oBE.Filter("vFrmMntoTPVImporteContado", flt)
                If Not IsNothing(dtIC) AndAlso dtIC.Rows.Count > 0 Then
                    ' SUM returns DBNull when no Importe values are present, and the Length test
                    ' falls back to 0; IIf evaluates Compute on both branches, so the sum is
                    ' computed twice.
                    .NtbSaldoEfectivoCaja.Value = IIf(Length(dtIC.Compute("SUM (Importe)", Nothing)) > 0, dtIC.Compute("SUM (Importe)", Nothing), 0)
                    ' Cash sales copy the cash balance before till collections are added to it
                    ' further down.
                    .NtbVtasEfectivo.Value = .NtbSaldoEfectivoCaja.Value
                Else
                    .NtbSaldoEfectivoCaja.Value = 0
                    .NtbVtasEfectivo.Value = 0
                End If

                dtT = oBE.Filter("vFrmMntoTPVImporteTarjeta", flt)

                If Not IsNothing(dtT) AndAlso dtT.Rows.Count > 0 Then
                    .NtbVtasTarjeta.Value = IIf(Length(dtT.Compute("SUM (Importe)", Nothing)) > 0, dtT.Compute("SUM (Importe)", Nothing), 0)
                Else
                    .NtbVtasTarjeta.Value = 0
                End If

                dtTV = oBE.Filter("vFrmMntoTPVImporteTotal", flt)

                If Not IsNothing(dtTV) AndAlso dtTV.Rows.Count > 0 Then
                    .NtbTotalVentas.Value = IIf(Length(dtTV.Compute("SUM (Importe)", Nothing)) > 0, dtTV.Compute("SUM (Importe)", Nothing), 0)
                Else
                    .NtbTotalVentas.Value = 0
                End If
            End If

            ' Uses the total cash left from the previous calculation; the value is recomputed from
            ' the fresh figures near the end.
            .NtbCajaFinal.Value = Me.NtbSaldoInicialCaja.Value + Nz(.NtbTotalEfectivo.Value, 0)

            fltf = New Filter
            If Length(.ClbFechaAlbDesde.Value) > 0 Then
                fltf.Add("FechaFactura", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
            End If
            If Length(.AdvCentroGestion.Value) > 0 Then
                fltf.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
            End If

            ' The expenses view is filtered by invoice date and centre only, returning the
            ' ImpTotal column.
            dtGastos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmTPVGastosRes", fltf, "ImpTotal")
            If Not dtGastos Is Nothing AndAlso dtGastos.Rows.Count > 0 Then
                gastos = dtGastos.Compute("SUM(ImpTotal)", "")
            Else
                gastos = 0
            End If
            .NtbComprasEfectivo.Value = gastos

            ' The total collected adds the Importe sum of GrdAlbaranesRes to the ImpTotal sum of
            ' GrdFacturasRes as those grids currently stand.
            .NtbTotalCobrado.Value = .GrdAlbaranesRes.GetTotal(Me.GrdAlbaranesRes.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum) + .GrdFacturasRes.GetTotal(GrdFacturasRes.Columns("ImpTotal"), Janus.Windows.GridEX.AggregateFunction.Sum)

            ' Till movements are applied only when both a TPV and a centre are selected.
            If Length(CmbTPV.Text) > 0 AndAlso Length(Me.AdvCentroGestion.Value) > 0 Then
                ' obtenemos la lista de movimientos del arqueo
                DtApuntesCaja = CType(Me.GrdDiarioCajaRes.DataSource, DataTable)
                If Not DtApuntesCaja Is Nothing AndAlso DtApuntesCaja.Rows.Count > 0 Then
                    ' separamos los cobros y los pagos
                    DRArray = DtApuntesCaja.Select("IDTipoMovimiento = " & 1)
                    If DRArray.Length > 0 Then
                        ImporteCobro = DtApuntesCaja.Compute("SUM(ImporteA)", "IDTipoMovimiento = " & 1)
                        ' si hay cobros se los sumamos a la caja
                        ' si los cobros se quieren contabilizar en otra cuenta, hay que restarlos de la caja
                        ' porque no están físicamente en la caja
                    End If
                    DRArray = DtApuntesCaja.Select("IDTipoMovimiento = " & 0)
                    If DRArray.Length > 0 Then
                        ImportePago = DtApuntesCaja.Compute("SUM(ImporteA)", "IDTipoMovimiento = " & 0)
                        ' si hay pagos los sumamos a las compras
                    End If
                    ' estos importes hay que tenerlos en cuenta en los cálculos
                    ' los cobros siempre son positivos y los pagos negativos
                    ' por tanto si los sumamos esta teniendo en cuenta el signo
                    If ImporteCobro <> 0 Then
                        ' A collection of 40 on cash of 300 raises the cash balance to 340.
                        .NtbSaldoEfectivoCaja.Value = .NtbSaldoEfectivoCaja.Value + ImporteCobro
                    End If
                    If ImportePago <> 0 Then
                        ' Payments are added with their own sign, so a payment of -25 on expenses
                        ' of 100 gives 75.
                        .NtbComprasEfectivo.Value = .NtbComprasEfectivo.Value + ImportePago
                    End If
                End If
            End If
            ' Total cash is the cash balance minus purchases: 340 - 75 = 265.
            .NtbTotalEfectivo.Value = .NtbSaldoEfectivoCaja.Value - .NtbComprasEfectivo.Value

            ' Whatever is not cash or card. Example: total sales 500, cash sales 300, card 150
            ' gives 500 - 450 = 50. Expenses and till movements do not affect this figure.
            .NtbOtrasVentas.Value = .NtbTotalVentas.Value - (.NtbVtasEfectivo.Value + .NtbVtasTarjeta.Value)


            ' Closing cash is the opening balance plus total cash: 50 + 265 = 315.
            .NtbCajaFinal.Value = Me.NtbSaldoInicialCaja.Value + .NtbTotalEfectivo.Value
            ' The difference is the computed closing cash minus the entered final balance: 315 -
            ' 310 = 5, positive when the computed figure is higher.
            .NtbDiferenciaCaja.Value = Me.NtbCajaFinal.Value - Me.NtbSaldoFinalCaja.Value
        End With
    End Sub

    ''' <summary>
    ''' Opens the local connection setup only when both a centre and a TPV are selected; otherwise
    ''' it returns with no message. The TPV passed in is MIDMaquina, not the combo text.
    ''' </summary>
    Private Sub AccionConfigConexionLocal()
        Dim p As frmConfigConexionLocal

        p = New frmConfigConexionLocal()
        If Length(Me.AdvCentroGestion.Value) > 0 Then
            If Length(Me.CmbTPV.Text) > 0 Then
                p.CentroGestion = CStr(Me.AdvCentroGestion.Value)
                p.IDTPV = MIDMaquina
                Try
                    ' Any exception raised while the dialog is open is shown as a message, and the
                    ' dialog is then closed.
                    p.ShowDialog()
                Catch ex As Exception
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    p.Close()
                End Try
            End If
        End If
    End Sub

#End Region

End Class
