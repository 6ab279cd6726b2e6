' Handles the forecast grids for materials and labour (MOD) on a works maintenance form, plus the
' opening of due-date generation for the selected forecast line. Option Compare Text makes every
' string comparison here case-insensitive, including the Select Case on tab and column keys. Each
' grid follows the same cycle. On focus it sets defaults for new rows. While a cell is being
' edited it restricts which cells can change. Before a row is added or saved it validates the row,
' its advanced-search lookups are filtered, and after any change its totals are recomputed. Both
' grids write their totals into the same four text boxes, and their job defaults depend on the
' shared drTrabajos row and the rbtPorNivelPrev option.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

Partial Public Class BdgObraFinca
    Inherits Engine.UI.SimpleMnto

#Region "Declarations"
#End Region

#Region "Vencimientos"

    ''' <summary>
    ''' Picks the grid and due-date class from the selected tab, then runs three nested checks on
    ''' that grid's current line, and each failed check shows its own message. The job must be
    ''' billed by milestones and the line must be billable. The line must also be of class Centros
    ''' or Varios, or its own TipoFacturacion must be Hitos_de_Facturacion. For example, a billable
    ''' Gastos line under a milestone job, with a different TipoFacturacion, gets the "not billable
    ''' by milestones" message.
    ''' </summary>
    Private Sub CargarFormVencimientos()
        Dim Grid As Engine.UI.Grid
        Dim TipoOrigen As BusinessEnum.enumottfClaseVencimiento
        Select Case Me.TabPrevistos.SelectedTab.Key
            Case "MaterialesPrev"
                Grid = Me.GridMaterialPrev
                TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Materiales
            Case "MODPrev"
                Grid = Me.GridMODPrev
                TipoOrigen = BusinessEnum.enumottfClaseVencimiento.MOD
            Case "CentrosPrev"
                Grid = Me.GridCentrosPrev
                TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Centros
            Case "GastosPrev"
                Grid = Me.GridGastosPrev
                TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Gastos
            Case "VariosPrev"
                Grid = Me.GridVariosPrev
                TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Varios
        End Select

        With Grid
            If Me.ValidarTipoFacturacionTrabajo(.Value("IDTrabajo"), BusinessEnum.enumotTipoFacturacion.PorHitosFacturacion) Then
                If CBool(.Value("Facturable")) Then
                    ' Only Materiales, MOD and Gastos lines are tested against their own
                    ' TipoFacturacion; Centros and Varios lines pass this check on the first two
                    ' conditions alone.
                    If TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Centros OrElse TipoOrigen = BusinessEnum.enumottfClaseVencimiento.Varios _
                        OrElse (.Value("TipoFacturacion") = BusinessEnum.enumomTipoFacturacion.Hitos_de_Facturacion) Then
                        Dim drLinea As DataRow
                        ' The grid may be bound to a DataView or straight to a DataTable. The
                        ' line is taken at the grid's current row index, through the view when
                        ' there is one, or from the table otherwise.
                        If TypeOf .DataSource Is DataView Then
                            drLinea = CType(.DataSource, DataView)(.Row).Row
                        Else
                            drLinea = CType(.DataSource, DataTable).Rows(.Row)
                        End If
                        Dim oFrmGeneraVenc As New CommonClasses.FrmGeneraVencimientos
                        ' The generation form gets the raw line, the form's current record and the
                        ' class chosen above.
                        oFrmGeneraVenc.AbrirGeneracionVencimientos(drLinea, Me.CurrentRow, TipoOrigen)
                        ' The data is requeried only on this success path; every message branch
                        ' leaves the loaded data as it was.
                        Me.RequeryData()
                    Else
                        ExpertisApp.GenerateMessage("La línea seleccionada no es facturable por Hitos de Facturación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                    End If
                Else
                    ExpertisApp.GenerateMessage("La línea seleccionada no es facturable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                End If
            Else
                ExpertisApp.GenerateMessage("La línea seleccionada es facturable por trabajo completo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
            End If

        End With
    End Sub

#End Region

#Region " GridMaterialPrev "

    ''' <summary>
    ''' The defaults are reassigned on every focus, so a new row always reflects the job selected at
    ''' that moment. Amounts, quantities, discounts and states start at 0, the valuation unit starts
    ''' at 1, and Facturable starts at False.
    ''' </summary>
    Private Sub GridMaterialPrev_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialPrev.GotFocus

        With Me.GridMaterialPrev
            .Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
            .Columns("PrecioPrevMatA").DefaultValue = 0
            .Columns("PrecioVentaA").DefaultValue = 0
            .Columns("ImpPrevMatA").DefaultValue = 0
            .Columns("ImpPrevMatVentaA").DefaultValue = 0
            .Columns("QUnidad").DefaultValue = 0
            .Columns("QPrev").DefaultValue = 0

            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("EstadoFactura").DefaultValue = 0
            .Columns("Estado").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("Facturable").DefaultValue = False
            ' Job defaults are copied only when viewing by level and the selected job row is a
            ' TituloDescompuesto line. This is the same line type the CodTrabajo lookup is
            ' restricted to.
            If rbtPorNivelPrev.Checked AndAlso Not IsNothing(drTrabajos) AndAlso Nz(drTrabajos("TipoLinea"), 0) = BusinessEnum.enumTipoLineaTrabajo.TituloDescompuesto Then
                If Length(drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Length(drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Length(drTrabajos("QPrev")) > 0 Then .Columns("QPrevTrabajo").DefaultValue = drTrabajos("QPrev")
                ' The line inherits the job's Facturable flag only when the form's billing type is
                ' by milestones. Otherwise the False set above stays.
                If Length(drTrabajos("Facturable")) > 0 AndAlso Me.cbxTipoFacturacion.Value = BusinessEnum.enumotTipoFacturacion.PorHitosFacturacion Then .Columns("Facturable").DefaultValue = drTrabajos("Facturable")
            Else
                ' The job columns are cleared explicitly because a DefaultValue set on an earlier
                ' focus would otherwise still be applied to new rows.
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("QPrevTrabajo").DefaultValue = DBNull.Value
            End If

        End With
    End Sub

    ''' <summary>
    ''' Facturable becomes editable as a checkbox only for lines whose job is billed by milestones.
    ''' CodTrabajo is locked once a row already has a code. QPrev is editable only on lines flagged
    ''' Manual, and a null Manual counts as False.
    ''' </summary>
    Private Sub GridMaterialPrev_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMaterialPrev.EditingCell

        With Me.GridMaterialPrev
            Select Case e.Column.Key
                Case "Facturable"
                    If Me.ValidarTipoFacturacionTrabajo(.Value("IDTrabajo"), BusinessEnum.enumotTipoFacturacion.PorHitosFacturacion) Then
                        .Columns("Facturable").EditType = Janus.Windows.GridEX.EditType.CheckBox
                    Else
                        e.Cancel = True
                    End If

                Case "CodTrabajo"
                    ' When Row is -1 or the code is still empty, the ellipsis button is shown so a
                    ' job can be picked; otherwise the cell is cancelled and the button is hidden.
                    If .Row <> -1 AndAlso Length(.Value("CodTrabajo")) > 0 Then
                        e.Cancel = True
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If

                Case "QPrev"
                    If Not Nz(.Value("Manual"), False) Then e.Cancel = True

            End Select
        End With
    End Sub

    ''' <summary>
    ''' A new row without CodTrabajo is rejected. In by-level mode with a TituloDescompuesto job
    ''' selected, the GotFocus defaults already fill it.
    ''' </summary>
    Private Sub GridMaterialPrev_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterialPrev.AddingRecord
        If Length(Me.GridMaterialPrev.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Each account is checked against the current fiscal year only when it has a value. The sales
    ''' result is assigned to Cancel, while the purchase check can only set Cancel to True. A failed
    ''' sales account is therefore never cleared by a valid purchase account.
    ''' </summary>
    Private Sub GridMaterialPrev_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMaterialPrev.UpdatingRecord
        'Solo realizamos las dos validaciones de la cuentas contables si introduce cuentas contables, para el resto de datos no es necesario
        'ya que se han validado al entrar en el grid
        With Me.GridMaterialPrev
            Dim oConta As New CommonClasses.AltaPlanContable
            If Length(.Value("CCVenta")) > 0 Then e.Cancel = Not oConta.ValidaCuentaContable(.Value("CCVenta"), Me.mstrEjercicioActual, "", False, "")
            If Length(.Value("CCCompra")) > 0 Then
                If Not oConta.ValidaCuentaContable(.Value("CCCompra"), Me.mstrEjercicioActual, "", False, "") Then e.Cancel = True
            End If

            ' The required-job check runs only if both accounts passed, so the job message is
            ' never shown on top of a failed account.
            If Not e.Cancel Then
                If Length(.Value("CodTrabajo")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Job lookups are limited to the current works' TituloDescompuesto lines, and account lookups
    ''' are limited to the current fiscal year.
    ''' </summary>
    Private Sub GridMaterialPrev_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMaterialPrev.AdvSearchSetPredefinedFilter
        With Me.GridMaterialPrev
            Select Case e.Key
                Case "CodTrabajo"
                    'Solo Permitimos los trabajos de la obra
                    e.Filter.Add("IdObra", Engine.FilterOperator.Equal, Me.CurrentRow("IDObra"), Engine.FilterType.Numeric)
                    'Siempre tiene que ser Titulo y Descompuesto
                    e.Filter.Add("TipoLinea", Engine.FilterOperator.Equal, BusinessEnum.enumTipoLineaTrabajo.TituloDescompuesto, Engine.FilterType.Numeric)

                Case "CCVenta", "CCCompra"
                    e.Filter.Add("IDEjercicio", Engine.FilterOperator.Equal, Me.mstrEjercicioActual, Engine.FilterType.String)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sums four amount columns over the materials grid, rounds each sum with mintRedondeoA, and
    ''' writes the results to the shared total boxes. Adding, deleting or updating a row all trigger
    ''' it. The boxes are shared with the labour grid, so they always hold the totals of whichever
    ''' grid changed last.
    ''' </summary>
    Private Sub TotalesMaterialPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialPrev.RecordAdded, GridMaterialPrev.RecordsDeleted, GridMaterialPrev.RecordUpdated
        With Me.GridMaterialPrev
            Me.txtTotalPrev.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevMatVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalReal.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalFacturado.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpFactMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

#End Region

#Region " GridMODPrev "

    ''' <summary>
    ''' Works like the materials focus handler, but it defaults the hour type from mstrIDHora and
    ''' mstrDescHora and sets no amount or quantity defaults. The job columns are copied or cleared
    ''' under the same conditions.
    ''' </summary>
    Private Sub GridMODPrev_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODPrev.GotFocus
        With Me.GridMODPrev
            .Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
            .Columns("EstadoFactura").DefaultValue = 0
            .Columns("Estado").DefaultValue = 0
            .Columns("IDHora").DefaultValue = mstrIDHora
            .Columns("DesHora").DefaultValue = mstrDescHora
            .Columns("Facturable").DefaultValue = False

            If Me.rbtPorNivelPrev.Checked AndAlso Not IsNothing(drTrabajos) AndAlso Nz(drTrabajos("TipoLinea"), 0) = BusinessEnum.enumTipoLineaTrabajo.TituloDescompuesto Then
                If Length(drTrabajos("IDTrabajo")) > 0 Then .Columns("IDTrabajo").DefaultValue = drTrabajos("IDTrabajo")
                If Length(drTrabajos("CodTrabajo")) > 0 Then .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If Length(drTrabajos("QPrev")) > 0 Then .Columns("QPrevTrabajo").DefaultValue = drTrabajos("QPrev")
                ' As for materials, Facturable is inherited from the job only when the form's
                ' billing type is by milestones.
                If Length(drTrabajos("Facturable")) > 0 AndAlso Me.cbxTipoFacturacion.Value = BusinessEnum.enumotTipoFacturacion.PorHitosFacturacion Then .Columns("Facturable").DefaultValue = drTrabajos("Facturable")

            Else
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("CodTrabajo").DefaultValue = DBNull.Value
                .Columns("QPrevTrabajo").DefaultValue = DBNull.Value
            End If

        End With
    End Sub

    ''' <summary>
    ''' The same required-job rule as for materials applies to new labour rows.
    ''' </summary>
    Private Sub GridMODPrev_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMODPrev.AddingRecord
        If Length(Me.GridMODPrev.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Labour rows carry no accounting accounts, so only the job is checked before saving.
    ''' </summary>
    Private Sub GridMODPrev_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMODPrev.UpdatingRecord


        With Me.GridMODPrev
            If Length(.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                Exit Sub
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the same edit rules as the materials grid, with HorasPrevMOD taking the place of
    ''' QPrev as the quantity editable only on Manual lines.
    ''' </summary>
    Private Sub GridMODPrev_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMODPrev.EditingCell

        With Me.GridMODPrev

            Select Case e.Column.Key
                Case "Facturable"
                    ' IDTrabajo is read here through the column's index rather than its key; both
                    ' forms address the same cell of the current row.
                    If Me.ValidarTipoFacturacionTrabajo(.Value(.Columns("IDTrabajo").Index), BusinessEnum.enumotTipoFacturacion.PorHitosFacturacion) Then
                        .Columns("Facturable").EditType = Janus.Windows.GridEX.EditType.CheckBox
                    Else
                        e.Cancel = True
                    End If

                Case "CodTrabajo"
                    If .Row <> -1 AndAlso Length(.Value("CodTrabajo")) > 0 Then
                        e.Cancel = True
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If

                Case "HorasPrevMOD"
                    If Not Nz(.Value("Manual"), False) Then e.Cancel = True

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Only job lookups are filtered here, with the same works and TituloDescompuesto restriction
    ''' as for materials.
    ''' </summary>
    Private Sub GridMODPrev_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMODPrev.AdvSearchSetPredefinedFilter
        With Me.GridMODPrev
            Select Case e.Key
                Case "CodTrabajo"
                    'Solo Permitimos los trabajos de la obra
                    e.Filter.Add("IdObra", Engine.FilterOperator.Equal, Me.CurrentRow("IDObra"), Engine.FilterType.Numeric)
                    'Siempre tiene que ser Titulo y Descompuesto
                    e.Filter.Add("TipoLinea", Engine.FilterOperator.Equal, BusinessEnum.enumTipoLineaTrabajo.TituloDescompuesto, Engine.FilterType.Numeric)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills the shared total boxes from the labour amount columns. For example, after a labour row
    ''' is deleted, the boxes show labour totals even if they previously showed materials totals.
    ''' </summary>
    Private Sub TotalesModPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODPrev.RecordAdded, GridMODPrev.RecordsDeleted, GridMODPrev.RecordUpdated
        With Me.GridMODPrev
            Me.txtTotalPrev.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevModA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevModVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalReal.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalFacturado.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpFactModA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

#End Region

End Class
