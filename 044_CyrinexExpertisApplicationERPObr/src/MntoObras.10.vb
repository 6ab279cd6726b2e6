' Drives the works maintenance form for the current record. It enables menu commands from the
' record's parent, class, budget and customer fields, and blanks the EntityName of nine detail
' grids while a record is being added, updated or deleted. The RecordAdded, RecordUpdated and
' RecordDeleted handlers then restore those names through InicializeNeededData, refresh the works
' data and re-run the tab handler. The blnRefreshArbol flag links these steps: it is set True on
' deleting and cleared after each completed add, update or delete. CalculoDesgloseEconomico reads
' per-work amounts from two views, fills the cost, sale, real and invoiced boxes with their
' margins, and then computes the surcharges, discount, VAT and grand total.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoObras
    Inherits SimpleMnto

    ' ************************************************** Activar Opciones de Menú
    Protected Overridable Sub ActiveExecuteActions()

        ' All three commands start disabled and are switched on only when the checks below
        ' succeed.
        Dim optCOPIAROBRACONTROL As Janus.Windows.UI.InheritableBoolean = Janus.Windows.UI.InheritableBoolean.False
        Dim optCOPIAROBRAFACTURACION As Janus.Windows.UI.InheritableBoolean = Janus.Windows.UI.InheritableBoolean.False
        Dim optABRIRPRESUPUESTO As Janus.Windows.UI.InheritableBoolean = Janus.Windows.UI.InheritableBoolean.False

        ' Copy commands are offered only for a work with no IDObraPadre. FacturacionEmitida
        ' enables the billing copy and Control enables the control copy; any other class leaves
        ' both disabled.
        If Length(CurrentRow("IDObraPadre")) = 0 Then
            If cbxIDClase.Value = Business.BusinessEnum.enumClaseObra.FacturacionEmitida Then
                optCOPIAROBRAFACTURACION = Janus.Windows.UI.InheritableBoolean.True
            ElseIf cbxIDClase.Value = Business.BusinessEnum.enumClaseObra.Control Then
                optCOPIAROBRACONTROL = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If

        ' The open-budget command is enabled exactly when the record has an IDPresup.
        If Length(CurrentRow("IDPresup")) = 0 Then
            optABRIRPRESUPUESTO = Janus.Windows.UI.InheritableBoolean.False
        Else
            optABRIRPRESUPUESTO = Janus.Windows.UI.InheritableBoolean.True
        End If

        Me.ExecuteActions.Commands(cnCOPIAROBRACONTROL).Enabled = optCOPIAROBRACONTROL
        Me.ExecuteActions.Commands(cnCOPIAROBRAFACTURACION).Enabled = optCOPIAROBRAFACTURACION
        Me.ExecuteActions.Commands(cnABRIRPRESUPUESTO).Enabled = optABRIRPRESUPUESTO

        Dim optExpedicionFacturacion As Janus.Windows.UI.InheritableBoolean
        ' Expedition and billing share one flag, which is enabled only when IDCliente is filled.
        ' IIf returns Object, so the result is cast back to InheritableBoolean.
        optExpedicionFacturacion = CType(IIf(Length(CurrentRow("IDCliente")) = 0, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True), Janus.Windows.UI.InheritableBoolean)

        Me.ExecuteActions.Commands(cnEXPEDICION).Enabled = optExpedicionFacturacion
        Me.ExecuteActions.Commands(cnFACTURACION).Enabled = optExpedicionFacturacion

    End Sub
    ' ************************************************** Cuadros Combinados
    Protected Overridable Sub cbxIDClase_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxIDClase.ValueChanged

        ' Changing the class immediately recomputes which copy command is enabled, without waiting
        ' for another record to load.
        ActiveExecuteActions()

    End Sub
    ' **************************************************
    ' * Add y Update
    '
    Protected Overridable Sub MntoObras_RecordAddingUpdating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding, Me.RecordUpdating

        ' The nine grids lose their EntityName for the add or update. They stay blank until
        ' InicializeNeededData restores them from the nd nodes in the Added or UpdatedDeleted
        ' handler.
        GridTrabajos.EntityName = ""
        GridMaterialPrev.EntityName = ""
        GridMODPrev.EntityName = ""
        GridCentrosPrev.EntityName = ""
        GridGastosPrev.EntityName = ""
        GridVariosPrev.EntityName = ""
        GridMediciones.EntityName = ""
        GridOperariosTrabajo.EntityName = ""
        GridAvanceTrabajo.EntityName = ""

    End Sub

    ''' <summary>
    ''' Clears the same nine grids as the add and update handler and also raises the two refresh
    ''' flags.
    ''' </summary>
    Protected Overridable Sub MntoObras_Deleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting

        GridTrabajos.EntityName = ""
        GridMaterialPrev.EntityName = ""
        GridMODPrev.EntityName = ""
        GridCentrosPrev.EntityName = ""
        GridGastosPrev.EntityName = ""
        GridVariosPrev.EntityName = ""
        GridMediciones.EntityName = ""
        GridOperariosTrabajo.EntityName = ""
        GridAvanceTrabajo.EntityName = ""

        ' blnRefreshArbol stays True until Added or UpdatedDeleted resets it after the operation
        ' completes.
        blnRecordStateChanged = True
        blnRefreshArbol = True

    End Sub

    ''' <summary>
    ''' Pairs each grid with its data node, for example GridMaterialPrev with ndMateriales and
    ''' GridAvanceTrabajo with ndAvance. This undoes the blanking done in the adding, updating and
    ''' deleting handlers.
    ''' </summary>
    Protected Overridable Sub InicializeNeededData()

        GridTrabajos.EntityName = ndTrabajos.EntityName
        GridMaterialPrev.EntityName = ndMateriales.EntityName
        GridMODPrev.EntityName = ndMOD.EntityName
        GridCentrosPrev.EntityName = ndCentros.EntityName
        GridGastosPrev.EntityName = ndGastos.EntityName
        GridVariosPrev.EntityName = ndVarios.EntityName
        GridMediciones.EntityName = ndMediciones.EntityName
        GridOperariosTrabajo.EntityName = ndTrabajoOperario.EntityName
        GridAvanceTrabajo.EntityName = ndAvance.EntityName

    End Sub

    Protected Overridable Sub Added(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded

        ' The tree is emptied and drTrabajos reset to Nothing before GetDatosTrabajo receives it,
        ' so the new record starts with no previous work data.
        TvwTrabajos.Nodes.Clear()
        drTrabajos = Nothing
        GetDatosTrabajo(drTrabajos)

        ' Entity names are restored before TabObras_Click is invoked, so the tab handler runs with
        ' the grids reattached.
        Me.InicializeNeededData()

        Me.TabObras_Click(TabObras, New System.EventArgs)

        ' Clears the flag that the deleting handler may have raised.
        blnRefreshArbol = False

    End Sub

    Protected Overridable Sub UpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated, Me.RecordDeleted

        ' Same ordering as Added: grids are reattached before RefreshObra and the tab handler run.
        Me.InicializeNeededData()
        RefreshObra(-1)
        Me.TabObras_Click(TabObras, New System.EventArgs)

        blnRefreshArbol = False

    End Sub

    Protected Overridable Sub EjercicioPredeterminado()

        ' Runs EjercicioContable.Predeterminado with today's date through ExpertisApp.ExecuteTask
        ' and keeps the returned string in mstrEjercicioActual.
        mstrEjercicioActual = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.Predeterminado, Date.Today)

    End Sub

    Protected Overridable Sub InicializarTabTipoCertificacion()

        ' Removes any row filter first. Visibility then defaults to hidden and is evaluated only
        ' when the grid has a data source and at least one row.
        If Not IsNothing(GridCertificacion.DataSource) Then DirectCast(GridCertificacion.DataSource, DataTable).DefaultView.RowFilter = ""
        blnTabTiposCertificacionVisible = False
        If Not IsNothing(GridCertificacion.DataSource) AndAlso GridCertificacion.RowCount > 0 Then EsClienteProduccion()
        TabTiposCertificacion.Visible = blnTabTiposCertificacionVisible

    End Sub

    Protected Overridable Sub EsClienteProduccion()

        ' Counts the table rows whose Facturable equals 0; with Option Strict Off this comparison
        ' is late-bound. For example, three rows with one at 0 give Contador 1, which hides the
        ' tab. The tab shows only when every row is facturable.
        Dim Contador As Integer = (From dr As DataRow In DirectCast(GridCertificacion.DataSource, DataTable) _
                                      Where dr("Facturable") = 0).Count()

        blnTabTiposCertificacionVisible = (Contador = 0)

    End Sub

    Protected Overridable Sub CalculoDesgloseEconomico()

        Dim PrevDirecto, PrevIndirecto As Double
        Dim PrevVentaDirecto, PrevVentaIndirecto As Double
        Dim Coef, Ventas, Mat, Mano, Gastos, Centros, Varios As Double
        Dim VentasCoef, VentasMat, VentasMano, VentaGastos, VentaCentros, VentaVarios As Double
        Dim ImporteTotal, IVA As Double

        Dim dtValores As DataTable, dtVencimientos As DataTable
        Dim r As DataRow
        Dim ctl As Control
        Dim blnCargarUnidad As Boolean

        ' The breakdown is filled only when the record has an IDObra and the view returns rows.
        ' Otherwise blnCargarUnidad zeroes the amount boxes instead.
        If Length(CurrentRow("IDObra")) > 0 Then

            dtValores = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("VFrmMntoObrasDesgloseImporte", New Cyrinex.Expertis.Engine.FilterItem("IDObra", Cyrinex.Expertis.Engine.FilterOperator.Equal, CurrentRow("IDObra")))

            If Not IsNothing(dtValores) AndAlso dtValores.Rows.Count > 0 Then
                ' Each row adds its cost and sale amounts per category. Trabajo amounts are
                ' rounded per row to mintRedondeoA and split by TipoCosteDI: Directo goes to the
                ' direct totals, and every other value goes to indirect.
                For Each r In dtValores.Rows
                    'Materiales
                    Mat = Mat + r("ImpPrevQMatA")
                    VentasMat = VentasMat + r("ImpPrevQMatVentaA")
                    'Mano de Obra
                    Mano = Mano + r("ImpPrevQModA")
                    VentasMano = VentasMano + r("ImpPrevQModVentaA")
                    'Centros
                    Centros = Centros + r("ImpPrevQCentrosA")
                    VentaCentros = VentaCentros + r("ImpPrevQCentroVentaA")
                    'Gastos
                    Gastos = Gastos + r("ImpPrevQGastosA")
                    VentaGastos = VentaGastos + r("ImpPrevQGastoVentaA")
                    'Varios
                    Varios = Varios + r("ImpPrevQVariosA")
                    VentaVarios = VentaVarios + r("ImpPrevQVariosVentaA")
                    'Trabajos
                    If r("TipoCosteDI") = Business.BusinessEnum.enumtcdiTipoCoste.enumCoste_Directo Then
                        PrevDirecto = PrevDirecto + xRound(r("ImpPrevQTrabajoA"), mintRedondeoA)
                        PrevVentaDirecto = PrevVentaDirecto + xRound(r("ImpPrevQTrabajoVentaA"), mintRedondeoA)
                    Else
                        PrevIndirecto = PrevIndirecto + xRound(r("ImpPrevQTrabajoA"), mintRedondeoA)
                        PrevVentaIndirecto = PrevVentaIndirecto + xRound(r("ImpPrevQTrabajoVentaA"), mintRedondeoA)
                    End If
                Next

                ' The rental total is read from the first row only and subtracted from the summed
                ' material cost. For example, Mat 1000 and TotalMaterialAlquiler 200 display 800.
                txtImpPrevQMatA.Value = xRound(Mat - Nz(dtValores.Rows(0)("TotalMaterialAlquiler"), 0), mintRedondeoA)
                txtImpPrevQModA.Value = xRound(Mano, mintRedondeoA)
                txtImpPrevQCentrosA.Value = xRound(Centros, mintRedondeoA)
                txtImpPrevQGastosA.Value = xRound(Gastos, mintRedondeoA)
                txtImpPrevQVariosA.Value = xRound(Varios, mintRedondeoA)
                ' The total uses the raw category sums, with Mat taken before the rental
                ' deduction. For example, Mat 1000, rental 200 and Mano 500 give 1500.
                ImporteTotal = Mat + Mano + Centros + Gastos + Varios
                ' The total is assigned only when it differs from the value already in the box.
                If txtImpPrevQTrabajoA.Value <> ImporteTotal Then
                    txtImpPrevQTrabajoA.Value = ImporteTotal
                End If

                ' Direct and indirect totals are sums of values already rounded per row, and they
                ' are not rounded again.
                txtPrevDirecto.Value = PrevDirecto
                txtPrevIndirecto.Value = PrevIndirecto

                ' Sales mirror the cost block, using TotalMaterialAlquilerPrev as the rental
                ' deduction.
                txtImpPrevQMatVentaA.Value = xRound(VentasMat - Nz(dtValores.Rows(0)("TotalMaterialAlquilerPrev"), 0), mintRedondeoA)
                txtImpPrevQModVentaA.Value = xRound(VentasMano, mintRedondeoA)
                txtImpPrevQCentrosVentaA.Value = xRound(VentaCentros, mintRedondeoA)
                txtImpPrevQGastosVentaA.Value = xRound(VentaGastos, mintRedondeoA)
                txtImpPrevQVariosVentaA.Value = xRound(VentaVarios, mintRedondeoA)
                ImporteTotal = VentasMat + VentasMano + VentaCentros + VentaGastos + VentaVarios
                If txtImpPrevQTrabajoVentaA.Value <> ImporteTotal Then
                    txtImpPrevQTrabajoVentaA.Value = ImporteTotal
                End If

                txtPrevVentaDirecto.Value = PrevVentaDirecto
                txtPrevVentaIndirecto.Value = PrevVentaIndirecto

                ' Each margin passes the sale value first and the cost value second, both read
                ' back from the boxes, so the rounded displayed figures are used.
                txtMargenPrevMat.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQMatVentaA.Value), CDbl(txtImpPrevQMatA.Value))
                txtMargenPrevMod.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQModVentaA.Value), CDbl(txtImpPrevQModA.Value))
                txtMargenPrevCentro.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQCentrosVentaA.Value), CDbl(txtImpPrevQCentrosA.Value))
                txtMargenPrevGastos.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQGastosVentaA.Value), CDbl(txtImpPrevQGastosA.Value))
                txtMargenPrevVarios.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQVariosVentaA.Value), CDbl(txtImpPrevQVariosA.Value))
                txtMargenTrabajoPrev.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevQTrabajoVentaA.Value), CDbl(txtImpPrevQTrabajoA.Value))
                ' The overall margin uses txtImpPrevVentaA and txtImpPrevA, which this method
                ' reads but never sets.
                txtMargenPrev.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpPrevVentaA.Value), CDbl(txtImpPrevA.Value))

                ' Real amounts come from the first view row only; a null becomes 0 through Nz
                ' before rounding.
                txtImpRealMatA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealMatA"), 0)), mintRedondeoA)
                txtImpRealModA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealModA"), 0)), mintRedondeoA)
                txtImpRealCentrosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealCentroA"), 0)), mintRedondeoA)
                txtImpRealGastosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealGastoA"), 0)), mintRedondeoA)
                txtImpRealVariosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealVariosA"), 0)), mintRedondeoA)
                ' The real trabajo total is the sum of the five unrounded real values, rounded
                ' once at the end.
                txtImpRealTrabajoA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpRealMatA"), 0)) + CDbl(Nz(dtValores.Rows(0)("ImpRealModA"), 0)) + CDbl(Nz(dtValores.Rows(0)("ImpRealCentroA"), 0)) + CDbl(Nz(dtValores.Rows(0)("ImpRealGastoA"), 0)) + CDbl(Nz(dtValores.Rows(0)("ImpRealVariosA"), 0)), mintRedondeoA)

                txtImpFactMatA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpFactMatA"), 0)), mintRedondeoA)
                txtImpFactModA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpFactModA"), 0)), mintRedondeoA)
                txtImpFactCentrosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpFactCentroA"), 0)), mintRedondeoA)
                txtImpFactGastosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpFactGastoA"), 0)), mintRedondeoA)
                txtImpFactVariosA.Value = xRound(CDbl(Nz(dtValores.Rows(0)("ImpFactVariosA"), 0)), mintRedondeoA)
                ' A second view supplies the invoiced due amounts; when it returns no rows, the
                ' amount is 0.
                dtVencimientos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmMntoObrasTotalVencimientosFacturados", New Cyrinex.Expertis.Engine.FilterItem("IDObra", Cyrinex.Expertis.Engine.FilterOperator.Equal, CurrentRow("IDObra")))
                If Not IsNothing(dtVencimientos) AndAlso dtVencimientos.Rows.Count > 0 Then
                    txtImpVencimientoA.Value = xRound(CDbl(Nz(dtVencimientos.Rows(0)("ImpVencimientoA"), 0)), mintRedondeoA)
                Else
                    txtImpVencimientoA.Value = 0
                End If
                Dim total As Double
                ' The invoiced trabajo total adds the vencimientos amount to the five invoiced
                ' categories, using the already rounded box values.
                total = xRound(CDbl(txtImpFactMatA.Value) + CDbl(txtImpFactModA.Value) + CDbl(txtImpFactCentrosA.Value) + CDbl(txtImpFactGastosA.Value) + CDbl(txtImpFactVariosA.Value) + (CDbl(txtImpVencimientoA.Value)), mintRedondeoA)
                If txtImpFactTrabajoA.Value <> total Then
                    txtImpFactTrabajoA.Value = total
                End If

                ' Real margins pair the invoiced amount, as the sale, with the real amount, as the
                ' cost, for each category.
                txtMargenRealMat.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactMatA.Value), CDbl(txtImpRealMatA.Value))
                txtMargenRealMod.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactModA.Value), CDbl(txtImpRealModA.Value))
                txtMargenRealCentros.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactCentrosA.Value), CDbl(txtImpRealCentrosA.Value))
                txtMargenRealGastos.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactGastosA.Value), CDbl(txtImpRealGastosA.Value))
                txtMargenRealVarios.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactVariosA.Value), CDbl(txtImpRealVariosA.Value))
                txtMargenRealTrabajo.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactTrabajoA.Value), CDbl(txtImpRealTrabajoA.Value))
                txtMargenReal.Value = ObrasGeneral.CalcularMargen(CDbl(txtImpFactA.Value), CDbl(txtImpRealA.Value))

            Else
                blnCargarUnidad = True
            End If
        Else
            blnCargarUnidad = True
        End If

        If blnCargarUnidad Then


            ' Only direct children of FraImportes are zeroed, and the type is matched by its exact
            ' full name, so subclasses of NumericTextBox are left unchanged.
            For Each ctl In FraImportes.Controls
                If (ctl.GetType().FullName = "Cyrinex.Expertis.Engine.UI.NumericTextBox") Then
                    DirectCast(ctl, NumericTextBox).Value = 0
                End If
            Next
            ' The two overall margins are also zeroed explicitly in this branch.
            txtMargenPrev.Value = 0
            txtMargenReal.Value = 0
        End If

        ' The summary runs in both branches. General expenses and industrial profit are
        ' percentages of the planned sale. For example, a sale of 10000 at 13 and 6 gives 1300 and
        ' 600.
        txtTotalGastosGenerales.Value = txtImpPrevVentaA.Value * txtGastosGenerales.Value / 100
        txtTotalBeneficioIndustrial.Value = txtImpPrevVentaA.Value * txtBeneficioIndustrial.Value / 100
        ' The discount is always negative because of Math.Abs. It applies to sale plus profit plus
        ' expenses, so a coefficient of 5 gives -(11900 × 5 / 100) = -595 and ImporteTotal becomes
        ' 11305.
        txtTotalCoefBaja.Value = -((txtImpPrevVentaA.Value + txtTotalBeneficioIndustrial.Value + txtTotalGastosGenerales.Value) * Math.Abs(txtCoefBaja.Value) / 100)
        ImporteTotal = txtImpPrevVentaA.Value + txtTotalGastosGenerales.Value + txtTotalBeneficioIndustrial.Value + txtTotalCoefBaja.Value

        ' The record's Factor is a percentage, and null is treated as 0. With 21, Coef is 0.21,
        ' VAT is 11305 × 0.21 = 2374.05 and the total is 13679.05. With 0, VAT is 0.
        Coef = Nz(CurrentRow("Factor"), 0)
        If Coef <> 0 Then Coef = Coef / 100

        txtTotalIva.Value = ImporteTotal * Coef
        txtTotal.Value = ImporteTotal + txtTotalIva.Value

    End Sub

End Class
