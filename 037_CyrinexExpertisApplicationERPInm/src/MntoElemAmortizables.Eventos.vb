Option Compare Text

''' <summary>
''' The handlers of the depreciable elements screen (MELAMORT): loading, showing an element with
''' the first instalments of its three plans, the defaults of a new element and its checks before
''' saving, the changes of its plans and values, its grids, the list filter (active, written off,
''' all), and the actions of its menu (write-off, partial write-off, undoing the write-off, opening
''' an invoice, changing a revaluation).
''' </summary>
Partial Public Class MntoElemAmortizables

#Region " Formulario "

    Private Sub MntoElemAmortizables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return
        LoadForm()
    End Sub

    ''' <summary>Back from a write-off posting or another screen: the element is read again.</summary>
    Private Sub MntoElemAmortizables_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If blnRefrescar Then
            blnRefrescar = False
            blnRefrescarPorBaja = False
            If Not Me.CurrentRow Is Nothing Then Me.Requery.InvokeOnClick()
        End If
    End Sub

    Private Sub MntoElemAmortizables_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        BtnTablaAmortiz.Visible = Not Me.CurrentRow Is Nothing
        If Me.CurrentRow Is Nothing Then Return
        idTipoAmortContableActual = Engine.Global.Nz(Me.CurrentRow("IDCodigoAmortizacionContable"), String.Empty)
        idTipoAmortTecnicaActual = Engine.Global.Nz(Me.CurrentRow("IDCodigoAmortizacionTecnica"), String.Empty)
        idTipoAmortFiscalActual = Engine.Global.Nz(Me.CurrentRow("IDCodigoAmortizacionFiscal"), String.Empty)
        valorTotalActual = Engine.Global.Nz(Me.CurrentRow("ValorTotalRevalElementoA"), 0)
        valorResidualActual = Engine.Global.Nz(Me.CurrentRow("ValorResidualA"), 0)
        BloquearControles()
        RefrescarSubvenciones()
        CalcularDotaciones(True, True, True)
        PorcentajeRestanteAnalitica()
    End Sub

    ''' <summary>A new element: bought today, depreciated by months and automatically, nothing depreciated yet.</summary>
    Private Sub MntoElemAmortizables_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        Me.CurrentRow("FechaCompra") = Today
        Me.CurrentRow("PorMeses") = True
        Me.CurrentRow("AmortizacionAutomatica") = True
        Me.CurrentRow("Baja") = False
        Me.CurrentRow("Subvencion") = False
        For Each campo As String In New String() {"ValorTotalElementoA", "ValorTotalRevalElementoA", "ValorResidualA", "ValorAmortizadoElementoA", _
                                                  "ValorNetoContableElementoA", "ValorTotalPlusvaliaA", "ValorAmortizadoPlusvaliaA", "ValorNetoContablePlusvaliaA"}
            Me.CurrentRow(campo) = 0
        Next
        idTipoAmortContableActual = String.Empty : idTipoAmortTecnicaActual = String.Empty : idTipoAmortFiscalActual = String.Empty
        valorTotalActual = 0 : valorResidualActual = 0
        LimpiarDotaciones()
        BloquearControles()
    End Sub

    ''' <summary>
    ''' Before saving: the element needs its fixed asset, group and accounting plan, an analytic
    ''' split that adds up to 100, and a residual value within its value. Its start of depreciation
    ''' defaults to its purchase date, its B values follow currency B's rate, its net book values
    ''' are what is left to depreciate, and it keeps its accounting plan's first instalment.
    ''' </summary>
    Private Sub MntoElemAmortizables_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim fila As DataRow = Me.CurrentRow
        If fila Is Nothing Then Return
        If Engine.Global.Length(fila("IDInmovilizado")) = 0 Then
            ExpertisApp.GenerateMessage("El Inmovilizado es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True : Return
        End If
        If Engine.Global.Length(fila("IDGrupoAmortizacion")) = 0 Then
            ExpertisApp.GenerateMessage("El Grupo de Amortización es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True : Return
        End If
        If Engine.Global.Length(fila("IDCodigoAmortizacionContable")) = 0 Then
            ExpertisApp.GenerateMessage("El Tipo de Amortización contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True : Return
        End If
        If Engine.Global.Nz(fila("ValorTotalRevalElementoA"), 0) = 0 Then fila("ValorTotalRevalElementoA") = Engine.Global.Nz(fila("ValorTotalElementoA"), 0)
        If Engine.Global.Nz(fila("ValorResidualA"), 0) < 0 OrElse Engine.Global.Nz(fila("ValorResidualA"), 0) > Engine.Global.Nz(fila("ValorTotalRevalElementoA"), 0) Then
            ExpertisApp.GenerateMessage("El valor residual no puede ser negativo ni superar el valor del elemento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True : Return
        End If
        If Me.MBlnTieneAnalitica AndAlso Not GridAnalitica.DataSource Is Nothing AndAlso CType(GridAnalitica.DataSource, DataTable).Select().Length > 0 Then
            If Engine.Global.xRound(SumaPorcentajes(), 2) <> 100 Then
                ExpertisApp.GenerateMessage("La distribución analítica debe sumar el 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True : Return
            End If
        End If

        If fila.IsNull("FechaInicioContabilizacion") Then fila("FechaInicioContabilizacion") = fila("FechaCompra")
        If fila.RowState = DataRowState.Added OrElse fila("AmortizacionAutomatica") Is DBNull.Value OrElse Not CBool(fila("AmortizacionAutomatica")) Then
            fila("ValorNetoContableElementoA") = Engine.Global.Nz(fila("ValorTotalRevalElementoA"), 0) - Engine.Global.Nz(fila("ValorResidualA"), 0) - Engine.Global.Nz(fila("ValorAmortizadoElementoA"), 0)
            fila("ValorNetoContablePlusvaliaA") = Engine.Global.Nz(fila("ValorTotalPlusvaliaA"), 0) - Engine.Global.Nz(fila("ValorAmortizadoPlusvaliaA"), 0)
        End If
        Dim cambio As Double = IIf(mdblCambioBdeA = 0, 1, mdblCambioBdeA)
        For Each campo As String In New String() {"ValorTotalElemento", "ValorTotalRevalElemento", "ValorAmortizadoElemento", "ValorNetoContableElemento", _
                                                  "ValorTotalPlusvalia", "ValorAmortizadoPlusvalia", "ValorNetoContablePlusvalia"}
            fila(campo & "B") = Engine.Global.xRound(Engine.Global.Nz(fila(campo & "A"), 0) * cambio, mlngDecimalesB)
        Next
        fila("ValorResidualB") = Engine.Global.xRound(Engine.Global.Nz(fila("ValorResidualA"), 0) * cambio, mlngDecimalesB)

        Dim cuota As ElementoAmortizable.DatosCuotaAmortizacion = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)( _
            AddressOf ElementoAmortizable.CalcularPrimeraCuota, New ElementoAmortizable.DataCalcPrimeraCuota(fila("IDCodigoAmortizacionContable"), _
            Engine.Global.Nz(fila("ValorTotalRevalElementoA"), 0), Engine.Global.Nz(fila("ValorResidualA"), 0)))
        fila("DotacionContableElementoA") = cuota.DotacionElementoA
        fila("VidaContableElemento") = cuota.VidaUtil
        fila("PorcentajeAnualContable") = cuota.PorcentajeAnual
    End Sub

    Private Sub MntoElemAmortizables_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        valorTotalActual = Engine.Global.Nz(Me.CurrentRow("ValorTotalRevalElementoA"), 0)
        valorResidualActual = Engine.Global.Nz(Me.CurrentRow("ValorResidualA"), 0)
        BloquearControles()
    End Sub

#End Region

#Region " Controles "

    Private Sub AdvIDTipoAmort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDTipoAmort.Validated
        If idTipoAmortContableActual <> AdvIDTipoAmort.Text Then
            idTipoAmortContableActual = AdvIDTipoAmort.Text
            CalcularDotaciones(True, False, False)
        End If
    End Sub

    Private Sub AdvCodAmTecnica_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCodAmTecnica.Validated
        If idTipoAmortTecnicaActual <> AdvCodAmTecnica.Text Then
            idTipoAmortTecnicaActual = AdvCodAmTecnica.Text
            CalcularDotaciones(False, True, False)
        End If
    End Sub

    Private Sub AdvCodAmFiscal_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCodAmFiscal.Validated
        If idTipoAmortFiscalActual <> AdvCodAmFiscal.Text Then
            idTipoAmortFiscalActual = AdvCodAmFiscal.Text
            CalcularDotaciones(False, False, True)
        End If
    End Sub

    ''' <summary>The purchase value is also the revalued value until a revaluation changes it.</summary>
    Private Sub NtbValorTotal_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbValorTotal.Validated
        If Me.CurrentRow Is Nothing Then Return
        If Engine.Global.Nz(Me.CurrentRow("ValorAmortizadoElementoA"), 0) = 0 Then
            Me.CurrentRow("ValorTotalRevalElementoA") = Engine.Global.Nz(Me.CurrentRow("ValorTotalElementoA"), 0)
        End If
        ValoresCambiados()
    End Sub

    Private Sub NtbValorTotalRevalElemA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbValorTotalRevalElemA.Validated
        ValoresCambiados()
    End Sub

    Private Sub NtbValorResidualA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbValorResidualA.Validated
        ValoresCambiados()
    End Sub

    ''' <summary>A change of the values changes the instalments of the three plans.</summary>
    Private Sub ValoresCambiados()
        If Me.CurrentRow Is Nothing Then Return
        Dim total As Double = Engine.Global.Nz(Me.CurrentRow("ValorTotalRevalElementoA"), 0)
        Dim residual As Double = Engine.Global.Nz(Me.CurrentRow("ValorResidualA"), 0)
        If total <> valorTotalActual OrElse residual <> valorResidualActual Then
            valorTotalActual = total
            valorResidualActual = residual
            CalcularDotaciones(True, True, True)
        End If
    End Sub

    ''' <summary>The group proposes its depreciation type as the accounting plan of an element without one.</summary>
    Private Sub AdvIDGrupoAmort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDGrupoAmort.Validated
        If Me.CurrentRow Is Nothing OrElse Engine.Global.Length(AdvIDGrupoAmort.Text) = 0 Then Return
        If Engine.Global.Length(Me.CurrentRow("IDCodigoAmortizacionContable")) > 0 Then Return
        Dim dt As DataTable = New GrupoAmortizacion().SelOnPrimaryKey(AdvIDGrupoAmort.Text)
        If dt.Rows.Count > 0 AndAlso Engine.Global.Length(dt.Rows(0)("IDTipoAmortiz")) > 0 Then
            Me.CurrentRow("IDCodigoAmortizacionContable") = dt.Rows(0)("IDTipoAmortiz")
            idTipoAmortContableActual = dt.Rows(0)("IDTipoAmortiz")
            CalcularDotaciones(True, False, False)
        End If
    End Sub

    ''' <summary>A new element takes the date of its fixed asset as its purchase date.</summary>
    Private Sub AdvIDInmovilizado_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDInmovilizado.Validated
        If Me.CurrentRow Is Nothing OrElse Me.CurrentRow.RowState <> DataRowState.Added OrElse Engine.Global.Length(AdvIDInmovilizado.Text) = 0 Then Return
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Negocio.Inmovilizado().SelOnPrimaryKey(AdvIDInmovilizado.Text)
        If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull("FechaInmovilizado") Then Me.CurrentRow("FechaCompra") = dt.Rows(0)("FechaInmovilizado")
    End Sub

    ''' <summary>Until its first posting the element starts depreciating on its purchase date.</summary>
    Private Sub ClbFechaCompra_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaCompra.Validated
        If Me.CurrentRow Is Nothing OrElse Me.CurrentRow.IsNull("FechaCompra") Then Return
        If Me.CurrentRow.IsNull("FechaUltimaContabilizacion") Then Me.CurrentRow("FechaInicioContabilizacion") = Me.CurrentRow("FechaCompra")
    End Sub

    Private Sub AdvFamiliaElemento_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamiliaElemento.SetPredefinedFilter
        If Engine.Global.Length(AdvTipoElemento.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoElemento", AdvTipoElemento.Text))
    End Sub

    ''' <summary>A family belongs to a type: choosing it sets the element's type.</summary>
    Private Sub AdvFamiliaElemento_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFamiliaElemento.SelectionChanged
        If Me.CurrentRow Is Nothing OrElse e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Return
        Me.CurrentRow("IDTipoElemento") = e.Selected.Rows(0)("IDTipoElemento")
    End Sub

    Private Sub BtnCambios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCambios.Click
        If Not Me.CurrentRow Is Nothing Then CambioCondiciones()
    End Sub

    Private Sub BtnTablaAmortiz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTablaAmortiz.Click
        If Me.CurrentRow Is Nothing Then Return
        Dim frm As New frmTablaAmortiz
        frm.IdElemento = Me.CurrentRow("IDElemento")
        frm.ShowDialog()
    End Sub

    Private Sub BtnArticulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnArticulo.Click
        If Me.CurrentRow Is Nothing OrElse Engine.Global.Length(Me.CurrentRow("IdArticulo")) = 0 Then Return
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.CurrentRow("IdArticulo")), Nothing, Nothing)
    End Sub

#End Region

#Region " Grids "

    Private Sub GridAnalitica_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAnalitica.RecordAdded, GridAnalitica.RecordUpdated, GridAnalitica.RecordsDeleted
        PorcentajeRestanteAnalitica()
    End Sub

    ''' <summary>The split is edited only while the screen works with analytics.</summary>
    Private Sub GridAnalitica_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAnalitica.EditingCell
        If Not Me.MBlnTieneAnalitica OrElse ElementoDeBaja() Then e.Cancel = True
    End Sub

    ''' <summary>A percentage lies between 0 and 100.</summary>
    Private Sub GridAnalitica_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridAnalitica.UpdatingCell
        If e.Column.Key = "Porcentaje" AndAlso Engine.Global.Length(e.Value) > 0 Then
            If CDbl(e.Value) < 0 OrElse CDbl(e.Value) > 100 Then
                ExpertisApp.GenerateMessage("El porcentaje debe estar entre 0 y 100.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Grids_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridUbicacion.EditingCell, GridElementosElementos.EditingCell, GridElementosSubvenciones.EditingCell
        If ElementoDeBaja() Then e.Cancel = True
    End Sub

    Private Function ElementoDeBaja() As Boolean
        Return Not Me.CurrentRow Is Nothing AndAlso Not Me.CurrentRow.IsNull("Baja") AndAlso CBool(Me.CurrentRow("Baja"))
    End Function

#End Region

#Region " Filtro de altas y bajas "

    Private Sub btnAltas_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnAltas.Click
        FiltrarBaja(New BooleanFilterItem("Baja", False))
    End Sub

    Private Sub btnBajas_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnBajas.Click
        FiltrarBaja(New BooleanFilterItem("Baja", True))
    End Sub

    Private Sub btnTodos_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles btnTodos.Click
        FiltrarBaja(Nothing)
    End Sub

    ''' <summary>The elements the screen moves through: the active ones, the written-off ones or all.</summary>
    Private Sub FiltrarBaja(ByVal filtro As IFilter)
        Me.FilterCriteria = filtro
        Me.Requery.InvokeOnClick()
    End Sub

#End Region

#Region " Acciones "

    ''' <summary>
    ''' Writes the element off: the date and fiscal year of the write-off and the loss account are
    ''' asked, and the write-off entry is simulated and posted (CISIMUCONT).
    ''' </summary>
    Protected Overridable Sub AccionBaja()
        If Me.CurrentRow Is Nothing Then Return
        Dim frmFecha As New frmNuevaFecha
        frmFecha.TextoFecha = "Fecha de Baja"
        frmFecha.VisibleEjercicio = True
        frmFecha.Fecha = Today
        If frmFecha.ShowDialog() <> DialogResult.OK Then Return
        Dim frmCuenta As New frmCuentaPerdidas
        Dim datos As New frmCuentaPerdidas.DataCuentaPerdida
        datos.IDEjercicioActual = IIf(Engine.Global.Length(frmFecha.Ejercicio) > 0, frmFecha.Ejercicio, MStrEjercicioActual)
        datos.IDGrupoAmort = Engine.Global.Nz(Me.CurrentRow("IDGrupoAmortizacion"), String.Empty)
        frmCuenta.Datos = datos
        If frmCuenta.ShowDialog() <> DialogResult.OK Then Return

        MDteFechaBaja = frmFecha.Fecha
        Dim info As New DataSimulacionContableInfoBajaElemento(frmCuenta.Datos.IDCContable)
        info.IDEjercicio = datos.IDEjercicioActual
        info.FechaApunte = MDteFechaBaja
        info.Caption = "Simulación Contable - BAJA DE ELEMENTOS AMORTIZABLES -"
        info.GuidSimulacion = Guid.NewGuid
        GuardarElementoMarcado(info.GuidSimulacion)
        blnRefrescar = True
        blnRefrescarPorBaja = True
        ExpertisApp.OpenForm("CISIMUCONT", Nothing, info, Me)
    End Sub

    ''' <summary>
    ''' Writes part of the element off: the values written off are asked (frmBajaParcial) and the
    ''' partial write-off is simulated and posted (CISIMUCONT) through the depreciation posting.
    ''' </summary>
    Protected Overridable Sub AccionBajaParcial()
        If Me.CurrentRow Is Nothing Then Return
        Dim frm As New frmBajaParcial
        Dim datos As New frmBajaParcial.DataBajaParcial
        datos.FilaActual = Me.CurrentRow
        frm.DatosBaja = datos
        If frm.ShowDialog() <> DialogResult.OK Then Return
        datos = frm.DatosBaja
        MDblAmortTotalBaja = datos.ValorCompraRevalBaja
        MDblAmortBaja = datos.ValorAmortBaja
        MDteFechaBaja = datos.FechaBaja

        Dim info As New DataSimulacionContableInfoAmortizacion("", Engine.Global.Nz(Me.CurrentRow("NFactura"), String.Empty))
        info.IDEjercicio = IIf(Engine.Global.Length(datos.IDEjercicio) > 0, datos.IDEjercicio, MStrEjercicioActual)
        info.FechaApunte = datos.FechaBaja
        info.Caption = "Simulación Contable - BAJA PARCIAL DE ELEMENTOS AMORTIZABLES -"
        info.BajaParcial = True
        info.VCRBaja = datos.ValorCompraRevalBaja
        info.VABaja = datos.ValorAmortBaja
        info.GuidSimulacion = Guid.NewGuid
        GuardarElementoMarcado(info.GuidSimulacion, datos.ValorAmortBaja)
        blnRefrescar = True
        ExpertisApp.OpenForm("CISIMUCONT", Nothing, info, Me)
    End Sub

    ''' <summary>The element shown, marked on the server for the posting process (its amount, if any).</summary>
    Private Sub GuardarElementoMarcado(ByVal proceso As Guid, Optional ByVal cantidad As Double = 0)
        Dim marcas As DataTable = Engine.Global.CreateCheckDataTable(FilterType.String)
        Dim m As DataRow = marcas.NewRow
        m("IdProcess") = proceso
        m("IdEnlace") = Me.CurrentRow("IDElemento")
        m("CantidadMarca1") = cantidad
        marcas.Rows.Add(m)
        Dim motor As New Cyrinex.Expertis.Engine.BE.DataEngine
        motor.SaveServerChecks(marcas)
    End Sub

    ''' <summary>The element is active again: its write-off date and fiscal year are cleared.</summary>
    Protected Overridable Sub AccionDeshacerBaja()
        If Me.CurrentRow Is Nothing OrElse Not ElementoDeBaja() Then Return
        If ExpertisApp.GenerateMessage("Se va a deshacer la baja del elemento. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        Dim ea As New ElementoAmortizable
        Dim dt As DataTable = ea.SelOnPrimaryKey(Me.CurrentRow("IDElemento"))
        dt.Rows(0)("Baja") = False
        dt.Rows(0)("FechaBaja") = DBNull.Value
        dt.Rows(0)("IdEjercicioBaja") = DBNull.Value
        ea.Update(dt)
        Me.Requery.InvokeOnClick()
    End Sub

    Protected Overridable Sub AccionAbrirFactura()
        If Engine.Global.Length(GridFacturas.GetValue("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACC", New FilterItem("IDFactura", FilterOperator.Equal, GridFacturas.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>Moves the date of the revaluation line chosen (and its month and year).</summary>
    Protected Overridable Sub AccionModificarRevalorizacion()
        If GridRevalorizaciones.Row < 0 OrElse Engine.Global.Length(GridRevalorizaciones.GetValue("IdLineaRevalorizacion")) = 0 Then Return
        Dim frm As New frmNuevaFecha
        frm.VisibleEjercicio = False
        frm.TextoFecha = "Fecha de Revalorización"
        If Not IsDBNull(GridRevalorizaciones.GetValue("FechaRevalorizacion")) Then frm.Fecha = GridRevalorizaciones.GetValue("FechaRevalorizacion")
        If frm.ShowDialog() <> DialogResult.OK Then Return
        Dim reval As New ElementoRevalorizacion
        Dim dt As DataTable = reval.SelOnPrimaryKey(GridRevalorizaciones.GetValue("IdLineaRevalorizacion"))
        If dt.Rows.Count = 0 Then Return
        dt.Rows(0)("FechaRevalorizacion") = frm.Fecha
        dt.Rows(0)("MesRevalorizacion") = frm.Fecha.Month
        dt.Rows(0)("AñoRevalorizacion") = frm.Fecha.Year
        reval.Update(dt)
        Me.RequeryData()
    End Sub

#End Region

End Class
