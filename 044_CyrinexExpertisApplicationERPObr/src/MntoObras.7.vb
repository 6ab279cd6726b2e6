' Prepares the works maintenance form as it loads. It attaches context actions to its grids and
' binds enumeration lists to combo boxes and grid columns. It reads the opening parameters, sets
' the default option buttons and locks fields that show computed values. It also offers helpers
' that reload the current works record or open related forms. LoadFormParams sets blnVerTrabajo
' and intTrabajoActual, and Configure reads blnVerTrabajo to decide whether to jump straight to
' the work view, so the parameters must be read before Configure runs for that jump to happen. The
' flags mblnAnalitica and mblnGestionConstructoras are set elsewhere and decide whether the
' analytics action and the measurement tabs appear.
Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Carga del formulario "


    ''' <summary>
    ''' Adds the works grid actions in three groups divided by separators; the menu shows them in
    ''' the order of these Add calls, so a new action goes where it should appear.
    ''' </summary>
    Protected Overridable Sub LoadGridTrabajos()

        Me.GridTrabajos.Actions.Add("Nuevo Trabajo", AddressOf Me.AccionNuevoTrabajo, ExpertisApp.GetIcon("xPrepExpediciones.ico"))
        Me.GridTrabajos.Actions.Add("Generar Vencimientos", AddressOf Me.AccionGenerarVencimientosTrabajo, ExpertisApp.GetIcon("stopwatch_run.ico"))
        Me.GridTrabajos.Actions.Add("Nueva Tarea", AddressOf Me.AccionNuevaTarea, ExpertisApp.GetIcon("xTareas.ico"))
        ' The analytics action depends on mblnAnalitica holding True when this runs; setting the
        ' flag later neither adds nor removes the action.
        If mblnAnalitica Then
            Me.GridTrabajos.Actions.Add("Analítica", AddressOf AccionVerAnaliticaTrabajo, ExpertisApp.GetIcon("folders.ico"))
        End If
        Me.GridTrabajos.AddSeparator()
        Me.GridTrabajos.Actions.Add("Ver Desglose Trabajo", AddressOf AccionDesgloseTrabajo, ExpertisApp.GetIcon("xTesoreria.ico"))
        Me.GridTrabajos.Actions.Add("Ver Ficha Trabajo", AddressOf Me.AccionVerFicha, ExpertisApp.GetIcon("window.ico"))

        Me.GridTrabajos.AddSeparator()
        Me.GridTrabajos.Actions.Add("Alta Documentos", AddressOf Me.AccionAltaDocumentos, ExpertisApp.GetIcon("document_add.ico"))
        Me.GridTrabajos.Actions.Add("Vincular Documentos", AddressOf Me.AccionVincularDocumentos, ExpertisApp.GetIcon("document_into.ico"))
        Me.GridTrabajos.Actions.Add("Documentos Relacionados", AddressOf Me.AccionDocumentosRelacionados, ExpertisApp.GetIcon("document_view.ico"))

        Me.GridTrabajos.AddSeparator()
        ' The last group takes its captions from the constants cnABRIRACTIVO, cnGenerarOT and
        ' cnConsultaOT instead of literals, and all three share one icon.
        Me.GridTrabajos.Actions.Add(cnABRIRACTIVO, AddressOf Me.AccionAbrirActivo, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridTrabajos.Actions.Add(cnGenerarOT, AddressOf Me.AccionAbrirLanzamiento, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridTrabajos.Actions.Add(cnConsultaOT, AddressOf Me.AccionAbrirResumenOT, ExpertisApp.GetIcon("xArticulos.ico"))

    End Sub

    ''' <summary>
    ''' Sets up the planned grids: the material grid can open the material or import a structure,
    ''' and the labour grid can open categories.
    ''' </summary>
    Protected Overridable Sub LoadGridPrevistos()
        Me.GridMaterialPrev.Actions.Add(cnABRIRMATERIAL, AddressOf AccionAbrirMaterialDesdePrev, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridMaterialPrev.Actions.Add(Me.cnIMPORTARESTRUCTURA, AddressOf Me.AccionImportarEstructura, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xEstructuras1.ico"))

        Me.GridMODPrev.Actions.Add(cnABRIRCATEGORIAS, AddressOf Me.AccionAbrirCategoriasDesdePrev, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xCargo.ico"))

    End Sub

    ''' <summary>
    ''' Each control grid has its own handlers for opening delivery notes and invoices, even where
    ''' the captions match, so each handler works from the row of its own grid.
    ''' </summary>
    Protected Overridable Sub LoadGridControl()
        Me.GridMaterialControl.Actions.Add(cnABRIRMATERIAL, AddressOf AccionAbrirMaterialDesdeControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridMaterialControl.Actions.Add(Me.cnABRIRALBARANCOMPRA, AddressOf Me.AccionAbrirAlbaranCompraDesdeMaterialControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.GridMaterialControl.Actions.Add(Me.cnABRIRFACTURACOMPRA, AddressOf Me.AccionAbrirFacturaCompraDesdeMaterialControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaCompra.ico"))

        Me.GridMODControl.Actions.Add(Me.cnABRIRCATEGORIAS, AddressOf Me.AccionAbrirCategoriasDesdeControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xCargo.ico"))

        Me.GridGastosControl.Actions.Add(Me.cnABRIRALBARANCOMPRA, AddressOf Me.AccionAbrirAlbaranCompraDesdeGastosControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.GridGastosControl.Actions.Add(Me.cnABRIRFACTURACOMPRA, AddressOf Me.AccionAbrirFacturaCompraDesdeGastosControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaCompra.ico"))

        Me.GridVariosControl.Actions.Add(Me.cnABRIRALBARANCOMPRA, AddressOf Me.AccionAbrirAlbaranCompraDesdeVariosControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.GridVariosControl.Actions.Add(Me.cnABRIRFACTURACOMPRA, AddressOf Me.AccionAbrirFacturaCompraDesdeVariosControl, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaCompra.ico"))

    End Sub

    ''' <summary>
    ''' The maturities grid has a single action, which opens the sales invoice.
    ''' </summary>
    Protected Overridable Sub LoadGridVencimientos()
        With Me.GridVencimientos
            .Actions.Add(Me.cnABRIRFACTURAVENTA, AddressOf Me.AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        End With
    End Sub

    ''' <summary>
    ''' The two certification copy actions are added without an icon, unlike the actions on the
    ''' other grids.
    ''' </summary>
    Protected Overridable Sub LoadGridCertificacion()
        With Me.GridCertificacion
            .Actions.Add(Me.cnCOPIARCERTIFICACIONCLIENTE, AddressOf Me.AccionCopiarCertificacionParaCliente)
            .Actions.Add(Me.cnCOPIARCERTIFICACIONPRODUCCION, AddressOf Me.AccionCopiarCertificacionParaProduccion)
        End With
    End Sub

    ''' <summary>
    ''' Runs the section loaders one after another; a subclass can override one loader to change a
    ''' single section without touching the rest.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        Me.LoadEnumsCabecera()
        Me.LoadEnumsTrabajo()
        Me.LoadEnumsPrevisto()
        Me.LoadEnumsControl()
        Me.LoadEnumsHitos()
        Me.LoadEnumTareas()
        Me.LoadEnumsProveedores()
    End Sub


    Protected Overridable Sub LoadEnumsCabecera()

        ' Combo boxes get a new EnumData as their DataSource, while grid columns get a value list
        ' through PopulateValueList, so stored codes are shown as the enum's text.
        Me.cbxEstado.DataSource = New EnumData("enumocEstado")
        Me.cbxIDClase.DataSource = New EnumData("enumClaseObra")
        Me.cbxTipoRetencion.DataSource = New EnumData("enumTipoRetencion")
        Me.cboTipoRetencionImpuestos.DataSource = New EnumData("TipoRetencionImpuestos")
        ' The supplier grid's TipoRetencion column uses the same enum as cbxTipoRetencion and is
        ' filled here, not in LoadEnumsProveedores.
        EnumData.PopulateValueList("enumTipoRetencion", Me.GridProveedores.Columns("TipoRetencion"))

        Me.cbxTipoCertificacion.DataSource = New EnumData("enumTipoCertificacionCabecera")
    End Sub

    Protected Overridable Sub LoadEnumsTrabajo()

        Me.cbxEstadoTrabajo.DataSource = New EnumData("enumotEstado")
        Me.cbxTipoFacturacion.DataSource = New EnumData("enumotTipoFacturacion")
        ' cbxEstadoDistintoDE lists the same work states as cbxEstadoTrabajo, but it starts
        ' preselected on otDefinitivo.
        Me.cbxEstadoDistintoDE.DataSource = New EnumData("enumotEstado")
        Me.cbxEstadoDistintoDE.Value = enumotEstado.otDefinitivo
        EnumData.PopulateValueList("enumotEstado", Me.GridTrabajos.Columns("Estado"))
        EnumData.PopulateValueList("enumotTipoFacturacion", Me.GridTrabajos.Columns("TipoFacturacion"))
        EnumData.PopulateValueList("enumtcdiTipoCoste", Me.GridTrabajos.Columns("TipoCosteDI"))
        EnumData.PopulateValueList("enumTipoLineaTrabajo", Me.GridTrabajos.Columns("TipoLinea"))

        Me.cbxTipoCoste.DataSource = New EnumData("enumtcdiTipoCoste")
        Me.cbxTipoLinea.DataSource = New EnumData("enumTipoLineaTrabajo")

        ' enumcpPeriodo is also bound in LoadEnumsProveedores, so the works and supplier grids
        ' show the same period names.
        Me.cbxTipoPeriodoPeriodificacion.DataSource = New EnumData("enumcpPeriodo")
        EnumData.PopulateValueList("enumcpPeriodo", Me.GridTrabajos.Columns("TipoPeriodo"))

    End Sub

    Protected Overridable Sub LoadEnumsPrevisto()

        EnumData.PopulateValueList("enumomEstado", Me.GridMaterialPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumomEstadoFactura", Me.GridMaterialPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumomTipoFacturacion", Me.GridMaterialPrev.Columns("TipoFacturacion"))
        ' enumSiNo shows the TipoIncremento column as yes/no in the material, labour and centre
        ' planned grids.
        EnumData.PopulateValueList("enumSiNo", Me.GridMaterialPrev.Columns("TipoIncremento"))

        EnumData.PopulateValueList("enumomodEstado", Me.GridMODPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumomodEstadoFactura", Me.GridMODPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumomodTipoFacturacion", Me.GridMODPrev.Columns("TipoFacturacion"))
        EnumData.PopulateValueList("enumSiNo", Me.GridMODPrev.Columns("TipoIncremento"))

        EnumData.PopulateValueList("enumocenEstado", Me.GridCentrosPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumocenEstadoFactura", Me.GridCentrosPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumSiNo", Me.GridCentrosPrev.Columns("TipoIncremento"))

        ' The expenses and miscellaneous planned grids only get value lists for their invoicing
        ' columns; they have no state list like the material and labour grids.
        EnumData.PopulateValueList("enumogEstadoFactura", Me.GridGastosPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumogTipoFacturacion", Me.GridGastosPrev.Columns("TipoFacturacion"))

        EnumData.PopulateValueList("enumovEstadoFactura", Me.GridVariosPrev.Columns("EstadoFactura"))

        EnumData.PopulateValueList("enumSiNo", Me.GridMediciones.Columns("Certificar"))

    End Sub

    Protected Overridable Sub LoadEnumsControl()

        EnumData.PopulateValueList("enumomcTipoMaterial", Me.GridMaterialControl.Columns("TipoMaterial"))
        EnumData.PopulateValueList("enumomcActualizado", Me.GridMaterialControl.Columns("Actualizado"))

        EnumData.PopulateValueList("enumEstadoCertificacion", Me.GridCertificacion.Columns("Estado"))
        EnumData.PopulateValueList("enumTipoCertificacion", Me.GridCertificacion.Columns("TipoCertificacion"))

        ' The work certification grid reuses enumTipoCertificacion from the main certification
        ' grid and enumTipoLineaTrabajo from the works grid, so the codes read the same on every
        ' tab.
        EnumData.PopulateValueList("enumTipoCertificacion", Me.GridCertificacionTrabajo.Columns("TipoCertificacion"))
        EnumData.PopulateValueList("enumTipoLineaTrabajo", Me.GridCertificacionTrabajo.Columns("TipoLinea"))

    End Sub

    Protected Overridable Sub LoadEnumsHitos()

        EnumData.PopulateValueList("enumotfTipoFactura", Me.GridVencimientos.Columns("TipoFactura"))

    End Sub

    Protected Overridable Sub LoadEnumTareas()
        ' The task grid shows its state and priority codes as text.
        EnumData.PopulateValueList("enumotaEstado", Me.GridTareas.Columns("Estado"))
        EnumData.PopulateValueList("enumotaPrioridad", Me.GridTareas.Columns("Prioridad"))
    End Sub

    Protected Overridable Sub LoadEnumsProveedores()
        ' cbxTipoPeriodo and the supplier TipoPeriodo column use the same period enum as the work
        ' periodification combo.
        Me.cbxTipoPeriodo.DataSource = New EnumData("enumcpPeriodo")
        ' The supplier Impuestos column uses TipoRetencionImpuestos, the same list bound to
        ' cboTipoRetencionImpuestos in the header.
        EnumData.PopulateValueList("TipoRetencionImpuestos", Me.GridProveedores.Columns("Impuestos"))
        EnumData.PopulateValueList("enumcpPeriodo", Me.GridProveedores.Columns("TipoPeriodo"))
    End Sub

    ''' <summary>
    ''' Runs Moneda.MonedaA as an application task with Nothing as its date argument and keeps the
    ''' number of decimal places that the returned currency uses for amounts.
    ''' </summary>
    Protected Overridable Sub LoadMonedasInternas()
        ' SELECCION DE MONEDAS

        Dim infMoneda As Cyrinex.Expertis.Business.General.MonedaInfo = ExpertisApp.ExecuteTask(Of DateTime, Cyrinex.Expertis.Business.General.MonedaInfo)(AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Nothing)

        ' mintRedondeoA holds that decimal count as the rounding for currency A amounts.
        mintRedondeoA = infMoneda.NDecimalesImporte


    End Sub

    ''' <summary>
    ''' Does nothing when the form was opened without parameters.
    ''' </summary>
    Protected Overridable Sub LoadFormParams()
        If Not Me.Params Is Nothing Then
            Dim miParams As Hashtable = Me.Params
            Dim lngObra As Integer

            ' lngObra stays 0 when the IDObra key is absent, so the navigation below is skipped.
            If miParams.ContainsKey("IDObra") Then
                lngObra = CType(miParams("IDObra"), Integer)
            End If

            ' When VerTrabajo is present, IDTrabajo is read as well and must then be present; this
            ' branch does not move to the IDObra record.
            If miParams.ContainsKey("VerTrabajo") Then
                blnVerTrabajo = CType(miParams("VerTrabajo"), Boolean)
                intTrabajoActual = CType(miParams("IDTrabajo"), Integer)
            Else
                ' The form moves only for a nonzero works id; for example, IDObra 15 builds the
                ' filter IDObra = 15 and goes to the first record that matches.
                If Length(lngObra) > 0 AndAlso lngObra <> 0 Then
                    Dim f As New Filter
                    f.Add("IDObra", FilterOperator.Equal, lngObra)
                    Me.GotoRecord(DataProviderActions.First, f, CurrentData)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the default options for every tab and view; it must run after LoadFormParams so that
    ''' blnVerTrabajo is already known.
    ''' </summary>
    Protected Overridable Sub Configure()
        Me.rbtPorTrabajosObra.Checked = True
        Me.rbtPrevObra.Checked = True
        Me.rbtControlObra.Checked = True
        Me.rbtHitosObra.Checked = True
        Me.rbtMonedaA.Checked = True
        Me.rbtTareasObra.Checked = True
        Me.rbtOperariosObra.Checked = True
        Me.rbtVerGrid.Checked = True
        Me.rbtMinimizarTree.Checked = True

        Me.chkVerUltimaCertificacion.Checked = True
        Me.chkVerPorcentajes.Checked = True

        Me.ControlesConstructoras()

        ' ControlesVerTrabajo runs after the defaults above, so its choice of the record view and
        ' the maximised tree replaces rbtVerGrid and rbtMinimizarTree.
        If blnVerTrabajo Then Me.ControlesVerTrabajo()
    End Sub

    ''' <summary>
    ''' Certification by work is always preselected, but the two measurement tabs are visible only
    ''' while mblnGestionConstructoras is True.
    ''' </summary>
    Protected Overridable Sub ControlesConstructoras()
        Me.optCertificacionPorTrabajo.Checked = True
        Me.TabPageMediciones.TabVisible = Me.mblnGestionConstructoras
        Me.TabPageControlMediciones.TabVisible = Me.mblnGestionConstructoras
    End Sub

    ''' <summary>
    ''' Opens on the Trabajos tab with the record view and the tree maximised, for a form that was
    ''' asked to show one work.
    ''' </summary>
    Protected Overridable Sub ControlesVerTrabajo()
        Me.TabObras.TabPages("Trabajos").Selected = True

        rbtVerFicha.Checked = True
        Me.rbtMaximizarTree.Checked = True
    End Sub

    ''' <summary>
    ''' Locks the fields that only show computed totals or work identifiers, and removes the work
    ''' totals from the tab order.
    ''' </summary>
    Protected Overridable Sub CamposNoEditables()
        ' TRABAJOS
        Me.txtPrevistoTrabajo.Enabled = False
        Me.txtPrevistoTrabajo.TabStop = False

        Me.txtPrevistoVentaTrabajo.Enabled = False
        Me.txtPrevistoVentaTrabajo.TabStop = False

        Me.txtRealTrabajo.Enabled = False
        Me.txtRealTrabajo.TabStop = False

        Me.txtFacturadoTrabajo.Enabled = False
        Me.txtFacturadoTrabajo.TabStop = False

        Me.txtNivel.Enabled = False
        Me.txtNivel.TabStop = False

        ' The budget field is enabled only when the current row has an IDPresup; with no current
        ' row, it keeps its previous state, and its TabStop then follows whatever Enabled holds.
        If Not Me.CurrentRow Is Nothing Then Me.AdvTrabajoPresup.Enabled = Not Length(Me.CurrentRow("IDPresup")) = 0
        Me.AdvTrabajoPresup.TabStop = Me.AdvTrabajoPresup.Enabled

        ' Nodo
        Me.txtQReal.Enabled = False
        Me.txtQReal.TabStop = False

        ' The works type can change only while the works node holds no rows; for example, with 3
        ' work rows it is disabled. When the node has no data, the field keeps its current state.
        If Not Me.ndTrabajos.Data Is Nothing Then
            Me.AdvIDTipoObra.Enabled = Me.ndTrabajos.Data.Rows.Count = 0
        End If

        ' TOTALES PREVISTO
        Me.txtPrevistoTrabajo.Enabled = False
        Me.txtPrevistoVentaTrabajo.Enabled = False

        ' TOTALES REAL
        Me.txtRealTrabajo.Enabled = False
        Me.txtFacturadoTrabajo.Enabled = False

        ' GRID PREVISTO
        Me.txtPrevistoTrabajoGrid.Enabled = False
        Me.txtPrevistoVentaTrabajoGrid.Enabled = False

        ' GRID Real
        Me.txtRealTrabajoGrid.Enabled = False

        ' GRID Facturado
        Me.txtFacturadoTrabajoGrid.Enabled = False

        Me.txtTotalPrev.Enabled = False
        Me.txtTotalPrevVenta.Enabled = False
        Me.txtTotalReal.Enabled = False
        Me.txtTotalFacturado.Enabled = False
        Me.txtTotalMedicion.Enabled = False
        Me.txtTotalControl.Enabled = False
        Me.txtTotalVtoA.Enabled = False
        Me.txtTotalA.Enabled = False
        Me.txtImpPrevVentaABis.Enabled = False
        Me.txtTotalGastosGenerales.Enabled = False
        Me.txtTotalBeneficioIndustrial.Enabled = False
        Me.txtTotalCoefBaja.Enabled = False
        Me.txtTotalIva.Enabled = False
        Me.txtTotal.Enabled = False

        Me.txtTotalEstructuraPrev.Enabled = False
        Me.txtTotalEstructuraPrevVta.Enabled = False
        Me.txtTotalEstructuraReal.Enabled = False
        Me.txtTotalEstructuraFact.Enabled = False

        Me.txtTotalCostePrev.Enabled = False
        Me.txtTotalCostePrevVta.Enabled = False
        Me.txtTotalCosteReal.Enabled = False
        Me.txtTotalCosteFact.Enabled = False

        ' TOTALES
        Me.txtTrabajoGrid.Enabled = False
        Me.txtDescTrabajoGrid.Enabled = False

        Me.txtTrabajoCompleto.Enabled = False
        Me.txtDescTrabajoCompleto.Enabled = False

        Me.txtTrabajoPrev.Enabled = False
        Me.txtDescTrabajoPrev.Enabled = False
        Me.txtQPrevTrabajo.Enabled = False

        Me.txtTrabajoControl.Enabled = False
        Me.txtDescTrabajoControl.Enabled = False

        Me.txtTrabajoHitos.Enabled = False
        Me.txtDescTrabajoHitos.Enabled = False

        Me.txtTrabajoTareas.Enabled = False
        Me.txtDescTrabajoTareas.Enabled = False

        Me.txtTrabajoOperarios.Enabled = False
        Me.txtDescTrabajoOperarios.Enabled = False

        ' Calls the Periodificable check box handler directly, so that whatever the handler
        ' applies for the current check state also takes effect without a user click.
        Me.chkPeriodificable_CheckedChanged(Me.chkPeriodificable, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Has no effect while mblnRefresh is False; the default -1 means reload the current row's
    ''' works, so a current IDObra of 42 is reloaded through the filter IDObra = 42.
    ''' </summary>
    Protected Overridable Sub RefreshObra(Optional ByVal IDObra As Integer = -1)
        If mblnRefresh Then
            If IDObra = -1 Then IDObra = CurrentRow("IDObra")
            Me.GotoRecord(DataProviderActions.First, New NumberFilterItem("IDObra", IDObra))
        End If
    End Sub

    ''' <summary>
    ''' The grid looks the style up by the key PeriodoRecalculadoFormatStyle; its back colour is
    ''' copied from pnlPeriodosRecalculados so that the recalculated periods match that panel.
    ''' </summary>
    Protected Overridable Sub CreateFormatStyle()
        Dim Periodo As New Janus.Windows.GridEX.GridEXFormatStyle()
        Periodo.Key = "PeriodoRecalculadoFormatStyle"
        Periodo.BackColor = pnlPeriodosRecalculados.BackColor
        Me.GridAvanceTrabajo.FormatStyles.Add(Periodo)
    End Sub

    Protected Overridable Sub CargarCalendario()
        ' Opens the works calendar filtered to the current works.
        ExpertisApp.OpenForm("CALOBRA", New FilterItem("IDObra", CurrentRow("IDObra")))
    End Sub

    Protected Overridable Sub CargarCalendarioTareas()
        Dim miHash As New Hashtable
        miHash("IDObra") = CurrentRow("IDObra")
        miHash("NObra") = Me.txtNObra.Text

        ' An open task calendar is closed first so that it reopens with this works' id and number
        ' in its parameters.
        If ExpertisApp.IsFormOpen("CALENTAREA") Then
            ExpertisApp.CloseForm("CALENTAREA")
        End If
        ExpertisApp.OpenForm("CALENTAREA", Nothing, miHash)
    End Sub

    Protected Overridable Sub AccionAbrirPresupuesto()
        ' Opens the budget form filtered to the current row's IDPresup.
        ExpertisApp.OpenForm("MGEPRE", New NumberFilterItem("IDPresup", CurrentRow("IDPresup")), , Me)
    End Sub
    Protected Overridable Sub AccionCopiarObra()
        CopiarObra()
    End Sub

    ''' <summary>
    ''' The copy actions differ only in the works class they pass to CopiarObra; the plain copy
    ''' passes none and leaves CopiarObra to its default.
    ''' </summary>
    Protected Overridable Sub AccionCopiarObraParaControl()
        CopiarObra(enumClaseObra.ParaControl)
    End Sub

    Protected Overridable Sub AccionCopiarObraParaFacturacion()

        CopiarObra(enumClaseObra.FacturacionExterna)

    End Sub
#End Region

End Class
