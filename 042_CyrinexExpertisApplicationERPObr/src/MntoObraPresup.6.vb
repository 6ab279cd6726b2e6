' Reacts to the budget form's record events (navigate, add, update, delete, cancel) and recomputes
' the economic breakdown shown in the header tab. Navigating decides whether the works tree is
' repainted, using blnRecordStateChanged and blnRefreshArbol, which the state-change, delete and
' cancel handlers set. Navigated then reloads works, locks editing when the budget is closed or
' cancelled, and enables action commands. Grid entity names are cleared before add, update or
' delete and restored afterwards by InicializeNeededData. Option Compare Text makes the string
' comparisons here case-insensitive, including the tab keys and the control type name check.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Manejo de evenos "

    ''' <summary>
    ''' Devuelve el elemento de la tabla de trabajos que corresponde al
    ''' IDTrabajoPresup recibido como parámetro
    ''' </summary>
    ''' <param name="IDTrabajoPresup"></param>
    ''' <returns>Un objeto DataRow</returns>
    ''' <remarks>
    ''' Nothing:   No se ha encontrado el IDTrabajoPresup en la tabla de trabajos
    ''' Otherwise: Si se ha encontrado el IDTrabajoPresup en la tabla de trabajos
    ''' </remarks>
    Protected Overridable Function GetdrTrabajos(ByVal IDTrabajoPresup As Integer) As DataRow

        ' RowFilter is set on the table's single shared DefaultView, so the filter stays in place
        ' after this returns and any other reader of dtTrabajos.DefaultView sees only the matching
        ' rows.
        Dim dv As DataView = dtTrabajos.DefaultView

        ' The filter is built by concatenation; for example an ID of 42 gives the expression
        ' "IDTrabajoPresup=42".
        dv.RowFilter = "IDTrabajoPresup=" & IDTrabajoPresup

        ' Only the first matching row is returned, so any duplicate IDs beyond it are ignored.
        If dv.Count > 0 Then Return dv(0).Row

    End Function

    Protected Overridable Sub MntoObraPresup_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.RecordStateChanged
        ' Consumed and reset by the next Navigating event, where it decides whether a refresh
        ' repaints the works tree.
        blnRecordStateChanged = True
    End Sub

    Protected Overridable Sub MntoObraPresup_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        Select Case e.Action
            Case DataProviderActions.dpaRefresh
                ' On refresh, the tree is repainted unconditionally if no state change was
                ' flagged; otherwise only if blnRefreshArbol is set. After a delete or cancel both
                ' flags are True, so the result is True; after a plain state change it takes the
                ' value of blnRefreshArbol.
                blnPintarTrabajos = IIf(blnRecordStateChanged, blnRefreshArbol, True)
            Case DataProviderActions.dpaMoveFirst, DataProviderActions.dpaMovePrevious, DataProviderActions.dpaMoveNext, DataProviderActions.dpaMoveLast, DataProviderActions.dpaMoveTo
                blnPintarTrabajos = True
            Case Else
                blnPintarTrabajos = False
        End Select

        ' Reset here so that a later refresh with no new state change falls back to repainting.
        blnRecordStateChanged = False

    End Sub

    Protected Overridable Sub MntoObraPresup_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        ' With no current record there is nothing to load or lock.
        If CurrentRow Is Nothing Then Exit Sub

        GetTrabajos()

        ' A closed or cancelled budget is treated as read-only for the rest of this handler.
        Dim blnEstado As Boolean = cbxEstado.Value = enumopcEstado.Cerrado Or _
            cbxEstado.Value = enumopcEstado.Cancelado

        CommonMembers.BloquearInformacion(MainPanel, blnEstado, txtNumPresup, _
                            rbtMaximizarTree, rbtMinimizarTree, rbtVerFicha, _
                            rbtVerGrid, rbtVerPresupuestoCompleto, _
                            rbtPorNivelTrabajos, rbtPorMultinivelTrabajos, rbtPresupTrabajos, _
                            rbtPorNivelMat, rbtPresupMat, _
                            rbtPorNivelMod, rbtPresupMod, _
                            rbtPorNivelCentros, rbtPresupCentros, _
                            rbtPorNivelGastos, rbtPresupGastos, _
                            rbtPorNivelVarios, rbtPresupVarios, _
                            rbtPorNivelMedicion, rbtPresupMedicion, _
                            rbtPorMultinivelMat, rbtPorMultinivelMod, rbtPorMultinivelCentros, rbtPorMultinivelGastos, rbtPorMultinivelVarios, rbtPorMultinivelMedicion, _
                            txtMargenPresupTrabajo, chkVerPorcentajes, cbxEstado)

        CmbUrlContrato.Enabled = Not blnEstado

        CamposNoEditables()
        ActiveExecuteActions()
        ' The handler is called directly so its effect is reapplied to the newly loaded record.
        chkNoAcumular_CheckedChanged(chkNoAcumular, New System.EventArgs)

        ' Forced to True before the tab handler so the tree is drawn after every completed
        ' navigation, whatever Navigating decided.
        blnPintarTrabajos = True

        TabPresupuestos_Click(TabPresupuestos, New System.EventArgs)

    End Sub

    Protected Overridable Sub MntoObraPresup_RecordAddingUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding, Me.RecordUpdating

        ' Entity names are cleared before the save runs; InicializeNeededData restores them from
        ' the nd* sources once RecordAdded, RecordUpdated or RecordDeleted fires.
        GridTrabajos.EntityName = ""
        GridMateriales.EntityName = ""
        GridMOD.EntityName = ""
        GridCentros.EntityName = ""
        GridGastos.EntityName = ""
        GridVarios.EntityName = ""
        GridMediciones.EntityName = ""

    End Sub

    Protected Overridable Sub MntoObraPresup_Deleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting

        GridTrabajos.EntityName = ""
        GridMateriales.EntityName = ""
        GridMOD.EntityName = ""
        GridCentros.EntityName = ""
        GridGastos.EntityName = ""
        GridVarios.EntityName = ""
        GridMediciones.EntityName = ""

        ' Setting both flags makes the refresh that follows the delete repaint the tree, because
        ' of the rule in Navigating.
        blnRecordStateChanged = True
        blnRefreshArbol = True

    End Sub

    Protected Overridable Sub MntoObraPresup_RecordCanceling(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling

        ' Same effect as on delete: the refresh after cancelling repaints the tree.
        blnRecordStateChanged = True
        blnRefreshArbol = True

    End Sub

    Protected Overridable Sub InicializeNeededData()

        ' Restores the entity names cleared in the adding, updating and deleting handlers, so this
        ' must run after each of those operations completes.
        GridTrabajos.EntityName = ndTrabajos.EntityName
        GridMateriales.EntityName = ndMateriales.EntityName
        GridMOD.EntityName = ndMOD.EntityName
        GridCentros.EntityName = ndCentros.EntityName
        GridGastos.EntityName = ndGastos.EntityName
        GridVarios.EntityName = ndVarios.EntityName
        GridMediciones.EntityName = ndMediciones.EntityName

    End Sub

    Protected Overridable Sub Added(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        ' A new budget starts with an empty tree and no current work row.
        TvwTrabajos.Nodes.Clear()

        drTrabajos = Nothing
        GetDatosTrabajo(drTrabajos)

        InicializeNeededData()

        TabPresupuestos_Click(TabPresupuestos, New EventArgs)

        ' Cleared so a later refresh that follows a state change does not repaint the tree unless
        ' a delete or cancel sets the flag again.
        blnRefreshArbol = False

    End Sub

    Protected Overridable Sub UpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated, Me.RecordDeleted

        InicializeNeededData()
        ' Deleting the only budget shown leaves no record to reload.
        If CurrentRow Is Nothing Then Return
        RefreshPresup(-1)

        TabPresupuestos_Click(TabPresupuestos, New System.EventArgs)

        ' Company and work type stay editable only while the budget has no works in the grid.
        AdvIDEmpresa.Enabled = GridTrabajos.RowCount = 0
        AdvIDTipoObra.Enabled = GridTrabajos.RowCount = 0

        blnRefreshArbol = False

    End Sub

    Protected Overridable Sub TabPresupuestos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPresupuestos.Click

        ' With no records there is no current row to compute or draw from.
        If RecordsState = Engine.UI.RecordsState.Empty Then Return

        ' Keys are compared case-insensitively because of Option Compare Text.
        Select Case TabPresupuestos.SelectedTab.Key
            Case "Cabecera"
                CalculoDesgloseEconomico()
            Case "Trabajos"
                ArbolTrabajos()
                TabTrabajos_Click(TabTrabajos, New System.EventArgs)
        End Select

    End Sub

    Protected Overridable Sub ActiveExecuteActions()

        Dim bdActivo As Janus.Windows.GridEX.InheritableBoolean

        ' The state is read from the current data row, not from the state combo.
        If CurrentRow("Estado") <> enumopcEstado.Cerrado _
        AndAlso CurrentRow("Estado") <> enumopcEstado.Cancelado Then
            bdActivo = Janus.Windows.GridEX.InheritableBoolean.True
        Else
            bdActivo = Janus.Windows.GridEX.InheritableBoolean.False
        End If

        ExecuteActions.Commands(cnBC3).Enabled = bdActivo

        ' With no linked IDObra a work can be created from the budget, but no project can be
        ' opened; with a link the opposite applies.
        If Length(CurrentRow("IDObra")) = 0 Then
            ExecuteActions.Commands(cnPRESUPENOBRA).Enabled = Janus.Windows.UI.InheritableBoolean.True
            ExecuteActions.Commands(cnABRIRPROYECTO).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            ExecuteActions.Commands(cnPRESUPENOBRA).Enabled = Janus.Windows.UI.InheritableBoolean.False
            ExecuteActions.Commands(cnABRIRPROYECTO).Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If

        ' This overrides the earlier assignment: BC3 stays enabled only when the budget is open
        ' and no works are loaded (no node, no data, or zero rows).
        If bdActivo = Janus.Windows.GridEX.InheritableBoolean.True AndAlso _
        (ndTrabajos Is Nothing OrElse ndTrabajos.Data Is Nothing _
        OrElse ndTrabajos.Data.Rows.Count = 0) Then
            ExecuteActions.Commands(cnBC3).Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            ExecuteActions.Commands(cnBC3).Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

        ' Adding the budget to a work requires a client, a work type, at least one loaded work and
        ' no IDObra already linked.
        If Length(AdvIDCliente.Text) > 0 AndAlso Length(AdvIDTipoObra.Text) > 0 AndAlso _
            Not ndTrabajos Is Nothing AndAlso Not ndTrabajos.Data Is Nothing AndAlso _
            ndTrabajos.Data.Rows.Count > 0 AndAlso Length(CurrentRow("IDObra")) = 0 Then
            ExecuteActions.Commands(cnADDPRESUPENOBRA).Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            ExecuteActions.Commands(cnADDPRESUPENOBRA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

    End Sub

    Protected Overridable Sub AdvIDCliente_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDCliente.SetPredefinedFilter

        ' When a company is chosen, the client search is limited to that company.
        If Length(AdvIDEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", AdvIDEmpresa.Value))
        End If

    End Sub

    Protected Overridable Sub txtGastosGenerales_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGastosGenerales.LostFocus
        ' Percentage of the sale amount; for example 10,000 at 13 gives 1,300.
        txtTotalGastosGenerales.Value = (txtImpPresupVentaA.Value * txtGastosGenerales.Value) / 100
    End Sub

    Protected Overridable Sub txtBeneficioIndustrial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeneficioIndustrial.LostFocus
        txtTotalBeneficioIndustrial.Value = (txtImpPresupVentaA.Value * txtBeneficioIndustrial.Value) / 100
    End Sub

    Protected Overridable Sub txtCoefBaja_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoefBaja.LostFocus
        ' The sign of the coefficient is ignored through Math.Abs, so the result is never
        ' positive. For example, with 10,000 + 600 + 1,300 and a coefficient of 5 or -5, the
        ' result is -595.
        txtTotalCoefBaja.Value = -((txtImpPresupVentaA.Value + txtTotalBeneficioIndustrial.Value + txtTotalGastosGenerales.Value) * (Math.Abs(txtCoefBaja.Value)) / 100)
    End Sub

    Protected Overridable Sub CalculoDesgloseEconomico()

        Dim salir As Boolean

        ' An empty IDPresup leads to the zeroing branch below.
        If Length(CurrentRow("IDPresup")) > 0 Then
            Dim dt As DataTable
            dt = New DataEngine().Filter("VFrmMntoObraPresupDesgloseImporte", _
                            New Engine.FilterItem("IDPresup", FilterOperator.Equal, CurrentRow("IDPresup")), Nothing, Nothing, False, False)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then

                Dim dr As DataRow
                Dim dblImpPresupQTrabajoDirecto, dblImpPresupQTrabajoIndirecto As Double
                Dim dblImpPresupQTrabajoVentaDirecto, dblImpPresupQTrabajoVentaIndirecto As Double

                Dim dblImpPresupQMatA, dblImpPresupQModA, dblImpPresupQCentrosA, dblImpPresupQGastosA, dblImpPresupQVariosA As Double
                Dim dblBase As Double
                Dim dblImpPresupQMatVentaA, dblImpPresupQModVentaA, dblImpPresupQCentrosVentaA, dblImpPresupQGastosVentaA, dblImpPresupQVariosVentaA As Double

                ' Every row adds to each cost-type total. The work amount of each row is rounded
                ' on its own and then counted as direct when TipoCosteDI is tcdiDirecto, or as
                ' indirect otherwise.
                For Each dr In dt.Rows
                    dblImpPresupQMatA += dr("ImpPresupQMatA")
                    dblImpPresupQModA += dr("ImpPresupQModA")
                    dblImpPresupQCentrosA += dr("ImpPresupQCentrosA")
                    dblImpPresupQGastosA += dr("ImpPresupQGastosA")
                    dblImpPresupQVariosA += dr("ImpPresupQVariosA")

                    dblImpPresupQMatVentaA += dr("ImpPresupQMatVentaA")
                    dblImpPresupQModVentaA += dr("ImpPresupQModVentaA")
                    dblImpPresupQCentrosVentaA += dr("ImpPresupQCentrosVentaA")
                    dblImpPresupQGastosVentaA += dr("ImpPresupQGastosVentaA")
                    dblImpPresupQVariosVentaA += dr("ImpPresupQVariosVentaA")

                    If dr("TipoCosteDI") = enumtcdiTipoCoste.tcdiDirecto Then
                        dblImpPresupQTrabajoDirecto += [Global].xRound(dr("ImpPresupQTrabajoA"), mintRedondeoA)
                        dblImpPresupQTrabajoVentaDirecto += [Global].xRound(dr("ImpPresupQTrabajoVentaA"), mintRedondeoA)
                    Else
                        dblImpPresupQTrabajoIndirecto += [Global].xRound(dr("ImpPresupQTrabajoA"), mintRedondeoA)
                        dblImpPresupQTrabajoVentaIndirecto += [Global].xRound(dr("ImpPresupQTrabajoVentaA"), mintRedondeoA)
                    End If
                Next

                txtImpPresupQMatA.Value = [Global].xRound(dblImpPresupQMatA, mintRedondeoA)
                txtImpPresupQModA.Value = [Global].xRound(dblImpPresupQModA, mintRedondeoA)
                txtImpPresupQCentrosA.Value = [Global].xRound(dblImpPresupQCentrosA, mintRedondeoA)
                txtImpPresupQGastosA.Value = [Global].xRound(dblImpPresupQGastosA, mintRedondeoA)
                txtImpPresupQVariosA.Value = [Global].xRound(dblImpPresupQVariosA, mintRedondeoA)

                ' The base adds the unrounded sums, so the work total can differ slightly from the
                ' sum of the rounded component fields shown above.
                dblBase = dblImpPresupQMatA + dblImpPresupQModA + dblImpPresupQCentrosA + dblImpPresupQGastosA + dblImpPresupQVariosA

                ' The field is written only when its value changes, which avoids needless change
                ' notifications on the control.
                If txtImpPresupQTrabajoA.Value <> dblBase Then txtImpPresupQTrabajoA.Value = dblBase

                txtPresupDirecto.Value = dblImpPresupQTrabajoDirecto
                txtPresupIndirecto.Value = dblImpPresupQTrabajoIndirecto

                txtImpPresupQMatVentaA.Value = [Global].xRound(dblImpPresupQMatVentaA, mintRedondeoA)
                txtImpPresupQModVentaA.Value = [Global].xRound(dblImpPresupQModVentaA, mintRedondeoA)
                txtImpPresupQCentrosVentaA.Value = [Global].xRound(dblImpPresupQCentrosVentaA, mintRedondeoA)
                txtImpPresupQGastosVentaA.Value = [Global].xRound(dblImpPresupQGastosVentaA, mintRedondeoA)
                txtImpPresupQVariosVentaA.Value = [Global].xRound(dblImpPresupQVariosVentaA, mintRedondeoA)

                dblBase = dblImpPresupQMatVentaA + dblImpPresupQModVentaA + dblImpPresupQCentrosVentaA + dblImpPresupQGastosVentaA + dblImpPresupQVariosVentaA

                If txtImpPresupQTrabajoVentaA.Value <> dblBase Then txtImpPresupQTrabajoVentaA.Value = dblBase

                txtPresupVentaDirecto.Value = dblImpPresupQTrabajoVentaDirecto
                txtPresupVentaIndirecto.Value = dblImpPresupQTrabajoVentaIndirecto

                txtMargenMat.Value = CalcularMargen(txtImpPresupQMatVentaA.Value, txtImpPresupQMatA.Value)
                txtMargenMod.Value = CalcularMargen(txtImpPresupQModVentaA.Value, txtImpPresupQModA.Value)
                txtMargenCentro.Value = CalcularMargen(txtImpPresupQCentrosVentaA.Value, txtImpPresupQCentrosA.Value)
                txtMargenGastos.Value = CalcularMargen(txtImpPresupQGastosVentaA.Value, txtImpPresupQGastosA.Value)
                txtMargenVarios.Value = CalcularMargen(txtImpPresupQVariosVentaA.Value, txtImpPresupQVariosA.Value)
                txtMargenTrabajo.Value = CalcularMargen(txtImpPresupQTrabajoVentaA.Value, txtImpPresupQTrabajoA.Value)
                txtMargenPresupTrabajo.Value = CalcularMargen(txtImpPresupVentaA.Value, txtImpPresupA.Value)

            Else
                salir = True
            End If
        Else
            salir = True
        End If

        ' Reached when there is no IDPresup or the view returns no rows. Only controls whose exact
        ' type name is NumericTextBox are zeroed, so subclasses of it are not matched.
        If salir Then
            Dim c As System.Windows.Forms.Control
            For Each c In FraImportes.Controls
                If c.GetType.FullName = "Cyrinex.Expertis.Engine.UI.NumericTextBox" Then
                    CType(c, NumericTextBox).Value = 0
                End If
            Next
        End If

        ' Recomputed in both branches with the same formulas as the LostFocus handlers. Overheads
        ' and industrial profit must come before the discount, because the discount uses both of
        ' them.
        txtTotalGastosGenerales.Value = (txtImpPresupVentaA.Value * txtGastosGenerales.Value) / 100
        txtTotalBeneficioIndustrial.Value = (txtImpPresupVentaA.Value * txtBeneficioIndustrial.Value) / 100
        txtTotalCoefBaja.Value = -((txtImpPresupVentaA.Value + txtTotalBeneficioIndustrial.Value + txtTotalGastosGenerales.Value) * (Math.Abs(txtCoefBaja.Value)) / 100)

        Dim dblBaseImponible As Double

        ' Continuing the example: 10,000 + 1,300 + 600 - 595 gives a taxable base of 11,305.
        dblBaseImponible = txtImpPresupVentaA.Value + txtTotalGastosGenerales.Value + txtTotalBeneficioIndustrial.Value + txtTotalCoefBaja.Value

        ' A null Factor becomes 0, meaning no VAT. A Factor of 21 gives 0.21, so a base of 11,305
        ' yields VAT of 2,374.05 and a total of 13,679.05.
        Dim dblIVA As Double = Nz(CurrentRow("Factor"), 0)
        If dblIVA <> 0 Then dblIVA = dblIVA / 100

        txtTotalIva.Value = dblBaseImponible * dblIVA

        txtTotal.Value = dblBaseImponible + txtTotalIva.Value

    End Sub

#End Region

End Class
