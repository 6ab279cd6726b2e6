' Configures the sales order maintenance form: on load it reads company parameters, fills combos
' and enum value lists, registers toolbar and line-grid actions, and hides or shows controls by
' those parameters. It also provides the defaults a new order line receives from the order header
' and the chosen payment condition. Shipping and billing addresses for the order's customer are
' either picked through advanced searches or created in a separate dialog, and the resulting ID is
' written to both the lookup control and the current row. The flags set in LoadERPData (mblnSAAS,
' mblnComprasEmpresasGrupo, mblnStkDobleUnidad) are read by later load steps, so the Load handler
' must call it first. Option Compare Text makes string comparisons in this file follow text order
' rather than binary order.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class MntoPedidoVenta
    Inherits SimpleMnto

#Region " Constantes "

#End Region

#Region " Declaraciones "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below stay attached; BusquedaDireccion assigns a
    ''' new instance on every search, and VB rewires the handlers to each new instance.
    ''' </summary>
    Protected WithEvents advDireccionEnvio As AdvancedSearch
    Protected WithEvents advDireccionFactura As AdvancedSearch

#End Region

#Region " DESIGNER - NO TOCAR "

#End Region

#Region " Inicialización de formularios "

    ''' <summary>
    ''' Each time the form is activated while browsing records, mSeguimiento is cleared and the
    ''' current record is reloaded; this assumes CurrentData holds at least one row, since it reads
    ''' Rows(0) to get the table.
    ''' </summary>
    Protected Overridable Sub MntoPedidoVenta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If RecordsState = RecordsState.Query Then
            mSeguimiento = False
            Me.GotoRecord(DataProviderActions.Current, Nothing, Me.CurrentData.Rows(0).Table)
        End If
    End Sub

    Protected Overridable Sub MntoPedidoVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MyBase.DesignMode Then Exit Sub

        ' Runs before every other load step because the toolbar, SaaS and dual-unit settings below
        ' read the flags it sets.
        LoadERPData()

        LoadToolbarActions()
        LoadGridActions()

        LoadEnums()

        LoadAdvancedSearchSettings()

        Me.chkPendientes.Checked = True

        SeetingSAAS()
        SettingDobleUnidad()
        LoadDecimalesControlesCambio()
    End Sub

    ''' <summary>
    ''' Default values for newly added order lines: quantities, prices and discounts start at 0 and
    ''' Factor and UdValoracion at 1. Warehouse, customer order and dates are copied from the
    ''' header's first row, and the line type comes from MStrTipoLineaDef loaded in LoadERPData.
    ''' </summary>
    Protected Overridable Sub LoadGridDefaultValues()
        With Me.gridLineaPedido
            .Columns("QPedida").DefaultValue = 0
            .Columns("Factor").DefaultValue = 1
            .Columns("QInterna").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("QServida").DefaultValue = 0
            .Columns("QFacturada").DefaultValue = 0
            .Columns("Precio").DefaultValue = 0
            .Columns("Importe").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("DtoProntoPago").DefaultValue = 0
            .Columns("Dto").DefaultValue = 0

            ' When there is no current row or it has been deleted, the header values cannot be
            ' read, so only the line type and a zero discount are set.
            If Not CurrentRow Is Nothing AndAlso CurrentRow.RowState <> DataRowState.Deleted Then
                .Columns("IDAlmacen").DefaultValue = CurrentData.Rows(0)("IDAlmacen")
                .Columns("PedidoCliente").DefaultValue = CurrentData.Rows(0)("PedidoCliente")
                .Columns("FechaEntrega").DefaultValue = CurrentData.Rows(0)("FechaEntrega")
                .Columns("FechaPreparacion").DefaultValue = CurrentData.Rows(0)("FechaPreparacion")
                .Columns("IDTipoLinea").DefaultValue = MStrTipoLineaDef
                ' The header discount DtoPedido becomes the default line discount, replacing the 0
                ' set above.
                .Columns("Dto").DefaultValue = CurrentRow("DtoPedido")
            Else
                .Columns("IDTipoLinea").DefaultValue = MStrTipoLineaDef
                .Columns("Dto").DefaultValue = 0
            End If

            .Columns("Estado").DefaultValue = enumpvlEstado.PvlPendiente

            .Columns("Prioridad").DefaultValue = Me.cbxPrioridad.Value

            .Columns("Regalo").DefaultValue = False

            ' Uses the combo's displayed Text, not its Value, and only when a centre is selected;
            ' otherwise any earlier default for the column is left as it was.
            If Length(Me.cbxIDCentroGestion.Value) > 0 Then
                .Columns("IdCentroGestion").DefaultValue = Me.cbxIDCentroGestion.Text
            End If

            ' Example: if the selected payment condition has DtoProntoPago 2, new lines default to
            ' 2. If it is 0 or null, the default keeps the 0 assigned above.
            If Not Me.advIDCondicionPago.SelectedRow Is Nothing Then
                'chequeando que el valor por defecto sea distinto de cero
                If Nz(Me.advIDCondicionPago.SelectedRow("DtoProntoPago"), 0) <> 0 Then
                    .Columns("DtoProntoPago").DefaultValue = Me.advIDCondicionPago.SelectedRow("DtoProntoPago")
                End If
            Else
                .Columns("DtoProntoPago").DefaultValue = 0
            End If

        End With
    End Sub

    ''' <summary>
    ''' In SaaS mode the notice and preparation dates, the shipping warehouse and the cost centre
    ''' are hidden together with their labels.
    ''' </summary>
    Protected Overridable Sub SeetingSAAS()
        Me.lblFechaAviso.Visible = Not Me.mblnSAAS
        Me.cbxFechaAviso.Visible = Not Me.mblnSAAS
        Me.lblFechaPreparcion.Visible = Not Me.mblnSAAS
        Me.cbxFechaPreparacion.Visible = Not Me.mblnSAAS

        Me.lblAlmacenEnvio.Visible = Not Me.mblnSAAS
        Me.txtIDAlmacenEnvio.Visible = Not Me.mblnSAAS

        Me.lblCentroCoste.Visible = Not Me.mblnSAAS
        Me.cbxIDCentroCoste.Visible = Not Me.mblnSAAS
        Me.ulDescCentroCoste.Visible = Not Me.mblnSAAS
    End Sub

    Protected Overridable Sub LoadERPData()

        ' All company-level flags are read from a single Parametro instance and cached in fields
        ' for the rest of the form's life.
        Dim objParam As New Cyrinex.Expertis.Business.General.Parametro
        Me.mblnCAnalitica = objParam.CAnaliticPredet
        Me.mblnComprasEmpresasGrupo = objParam.ComprasEmpresasGrupo
        Me.mblnSAAS = objParam.ExpertisSAAS
        Me.mblnStkDobleUnidad = objParam.GestionDobleUnidad
        ' The cost centre can only be edited when default analytic accounting is enabled.
        Me.cbxIDCentroCoste.Enabled = Me.mblnCAnalitica

        Me.TabPageSeguimiento2.TabVisible = Me.mblnComprasEmpresasGrupo

        Dim Dt As DataTable
        ' Binds the database list returned by Cliente.ObtenerXDataBase to the DAA company
        ' dropdown; the empty member name binds the table itself.
        Dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cliente.ObtenerXDataBase, Nothing)
        Me.cboEmpresaDAA.DropDownList.SetDataBinding(Dt, String.Empty)

        DescripcionMonedasAB()

        ' Cached here so LoadGridDefaultValues can give every new line this type without another
        ' server call.
        Me.MStrTipoLineaDef = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf TipoLinea.TipoLineaPorDefecto, Nothing)
    End Sub

    Protected Overridable Sub DescripcionMonedasAB()
        ' Each label shows the Texto of the currency returned for slot A or B; Nothing is passed
        ' as the Date argument.
        Me.ulDescMonedaA.Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).Texto
        Me.ulDescMonedaB.Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing).Texto
    End Sub

    Protected Overridable Sub LoadAdvancedSearchSettings()
        ' A fresh search is created each time settings load, and it is bound to the commercial
        ' offer detail entity.
        Me.advOfertaComercial = New AdvancedSearch
        Me.advOfertaComercial.EntityName = "OfertaComercialDetalle"
    End Sub

    ''' <summary>
    ''' In SaaS mode no toolbar action is added. Otherwise the form gets address search and
    ''' creation, price queries and DAA generation, plus purchase order creation when group-company
    ''' purchasing is on.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()

        If Not Me.mblnSAAS Then
            Me.FormActions.Add("Dirección de Envío de Mercancía", _
                                  New ActionProcedure(AddressOf BusquedaDireccionEnvio), _
                                  ExpertisApp.GetIcon("find_again.ico"))

            Me.FormActions.Add("Nueva Dirección de Envío de Mercancía", New ActionProcedure(AddressOf NuevaDireccionEnvio))

            AddSeparator()

            Me.FormActions.Add("Dirección de Facturación", _
                                 New ActionProcedure(AddressOf BusquedaDireccionFactura), _
                                 ExpertisApp.GetIcon("find_again.ico"))

            Me.FormActions.Add("Nueva Dirección de Facturación", New ActionProcedure(AddressOf NuevaDireccionFactura))

            If Me.mblnComprasEmpresasGrupo Then
                AddSeparator()

                Me.FormActions.Add("Crear pedidos de compra", _
                                   New ActionProcedure(AddressOf CrearPedidoCompra), _
                                   ExpertisApp.GetIcon("xPedidoCompra.ico"))
            End If

            AddSeparator()

            Me.FormActions.Add("Consulta Precios Facturas", _
                                    New ActionProcedure(AddressOf AbrirConsultaPreciosFacturas), _
                                    ExpertisApp.GetIcon("xEstadistica.ico"))

            Me.FormActions.Add("Consulta Precios Albaranes", _
                                   New ActionProcedure(AddressOf AbrirConsultaPreciosAlbaranes), _
                                   ExpertisApp.GetIcon("xEstadistica.ico"))

            AddSeparator()

            Me.FormActions.Add("Generar DAA", _
                                    New ActionProcedure(AddressOf AccionGenerarDAA), _
                                    ExpertisApp.GetIcon("xEstadistica.ico"))

        End If
    End Sub

    ''' <summary>
    ''' Line-grid actions are added in every mode, SaaS included, and open related maintenances,
    ''' show availability or open an evaluation for the selected line.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()

        gridLineaPedido.Actions.Add(cnABRIRARTICULO, _
                                    New ActionProcedure(AddressOf CargarMantenimientoArticulo), _
                                    ExpertisApp.GetIcon("xArticulos.ico"))

        gridLineaPedido.AddSeparator()

        gridLineaPedido.Actions.Add(cnABRIRPROGRAMA, _
                                   New ActionProcedure(AddressOf CargarMantenimientoProgramas), _
                                   ExpertisApp.GetIcon("xProgramasComer.ico"))

        gridLineaPedido.Actions.Add(cnABRIRPROMOCION, _
                         New ActionProcedure(AddressOf CargarMantenimientoPromociones), _
                         ExpertisApp.GetIcon("xPromocionesTarifa.ico"))

        gridLineaPedido.Actions.Add(cnABRIROFERTACOMERCIAL, _
                                    New ActionProcedure(AddressOf CargarMantenimientoOfertaComercial), _
                                   ExpertisApp.GetIcon("xConceptos.ico"))

        gridLineaPedido.Actions.Add("Ver Disponibilidad", _
                                    New ActionProcedure(AddressOf VerDisponibilidad), _
                                   ExpertisApp.GetIcon("xDisponibilidad.ico"))

        gridLineaPedido.AddSeparator()

        gridLineaPedido.Actions.Add("Abrir Evaluación", _
                                    New ActionProcedure(AddressOf AbrirEvaluacion), _
                                   ExpertisApp.GetIcon("xConfigEvaluador.ico"))

    End Sub

    Protected Overridable Sub LoadEnums()
        ' The priority combo and the grid's Prioridad column share the same enum list, so a line's
        ' default priority taken from the combo is always a valid grid value.
        Me.cbxPrioridad.DataSource = New EnumData("enumpvcPrioridad")

        EnumData.PopulateValueList("enumpvlEstado", Me.gridLineaPedido.Columns("Estado"))
        EnumData.PopulateValueList("enumpvcPrioridad", Me.gridLineaPedido.Columns("Prioridad"))
    End Sub

    Protected Overridable Sub SettingDobleUnidad()

        ' The check lets grids without the QInterna2 column load without error; when present, the
        ' column is shown only under dual-unit stock and is placed right after QInterna.
        If Me.gridLineaPedido.Columns.Contains("QInterna2") Then
            Me.gridLineaPedido.Columns("QInterna2").Visible = Me.mblnStkDobleUnidad
            Me.gridLineaPedido.Columns("QInterna2").Position = Me.gridLineaPedido.Columns("QInterna").Position + 1
        End If

    End Sub

    Protected Overridable Sub LoadDecimalesControlesCambio()
        ' Thousands grouping with up to eight optional decimals; for example, a rate of 1234.5 is
        ' shown as 1,234.5 and 0.00012 as 0.00012.
        Dim strFormatt As String = "#,##0.########"

        Me.txtCambioA.FormatString = strFormatt
        Me.txtCambioB.FormatString = strFormatt
    End Sub

    Protected Overridable Sub BusquedaDireccionEnvio()
        BusquedaDireccion(enumcdTipoDireccion.DirEnvio)
    End Sub

    Protected Overridable Sub BusquedaDireccionFactura()
        BusquedaDireccion(enumcdTipoDireccion.DirFactura)
    End Sub

    ''' <summary>
    ''' When the order already has lines, the address can only change if some line still matches the
    ''' Estado conditions below. When it has no lines or no grid data source, the search opens
    ''' straight away.
    ''' </summary>
    Protected Overridable Sub BusquedaDireccion(ByVal TipoDireccion As enumcdTipoDireccion)
        Dim dtbLinea As DataTable = Me.gridLineaPedido.DataSource

        If Not dtbLinea Is Nothing AndAlso dtbLinea.Rows.Count > 0 Then
            Dim FilterEstadoPend As Filter = New Filter
            ' Both conditions are composed into a DataTable.Select expression; for example, with
            ' two lines both Servido nothing matches and the user gets the warning instead of the
            ' search.
            FilterEstadoPend.Add("Estado", FilterOperator.NotEqual, enumpvlEstado.PvlCerrado)
            FilterEstadoPend.Add("Estado", FilterOperator.NotEqual, enumpvlEstado.PvlServido)

            Dim vStrFilter As String = FilterEstadoPend.Compose(New AdoFilterComposer)
            Dim Rw() As DataRow = dtbLinea.Select(vStrFilter)

            If Not Rw Is Nothing AndAlso Rw.Length > 0 Then
                If TipoDireccion = enumcdTipoDireccion.DirFactura Then
                    ' Opening the search raises SetPredefinedFilter, which restricts results to
                    ' the customer's billing addresses.
                    advDireccionFactura = New AdvancedSearch
                    advDireccionFactura.EntityName = "ClienteDireccion"

                    advDireccionFactura.Open()
                Else
                    ' Opening the search raises SetPredefinedFilter, which restricts results to
                    ' the customer's shipping addresses.
                    advDireccionEnvio = New UI.AdvancedSearch
                    advDireccionEnvio.EntityName = "ClienteDireccion"

                    advDireccionEnvio.Open()
                End If
            Else
                If TipoDireccion = enumcdTipoDireccion.DirFactura Then
                    ExpertisApp.GenerateMessage("No se puede cambiar la dirección de envío factura. No hay líneas pendientes de servir.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ExpertisApp.GenerateMessage("No se puede cambiar la dirección de envío mercancía. No hay líneas pendientes de servir.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            If TipoDireccion = enumcdTipoDireccion.DirFactura Then
                advDireccionFactura = New AdvancedSearch
                advDireccionFactura.EntityName = "ClienteDireccion"

                advDireccionFactura.Open()
            Else
                advDireccionEnvio = New UI.AdvancedSearch
                advDireccionEnvio.EntityName = "ClienteDireccion"

                advDireccionEnvio.Open()
            End If
        End If
    End Sub

    Protected Overridable Sub advDireccionEnvio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advDireccionEnvio.SetPredefinedFilter
        Dim DataGrupoCliente As New Cliente.DataGrupoCliente

        ' A null IDCliente, as on a new order with no customer yet, is read as an empty string.
        DataGrupoCliente.IDCliente = CType(Nz(Me.CurrentRow.Item("IDCliente"), String.Empty), String)
        DataGrupoCliente.TipoGrupo = "Direccion"

        ' If the customer belongs to an address group, addresses are looked up under the group's
        ' ID. Otherwise they are looked up under the customer's own ID.
        Dim strGrupo As String = ExpertisApp.ExecuteTask(Of Cliente.DataGrupoCliente, String)(AddressOf Cliente.Grupo, DataGrupoCliente)

        If Length(strGrupo) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, strGrupo)
        Else
            ' The raw column value is passed here, not the string built above.
            e.Filter.Add("IDCliente", FilterOperator.Equal, Me.CurrentRow.Item("IDCliente"))
        End If

        ' Keeps only addresses whose Envio flag is set.
        e.Filter.Add(New BooleanFilterItem("Envio"))
    End Sub

    Protected Overridable Sub advDireccionEnvio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advDireccionEnvio.SelectionChanged
        ' Only the first selected row is used. The ID goes to the lookup control and to the row so
        ' the screen and the data stay in step.
        Me.advIDDireccionEnvio.Value = e.Selected.Rows(0).Item("IDDireccion")
        Me.CurrentRow("IDDireccionEnvio") = e.Selected.Rows(0).Item("IDDireccion")
    End Sub

    Protected Overridable Sub advDireccionFactura_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advDireccionFactura.SetPredefinedFilter
        Dim DataGrupoCliente As New Cliente.DataGrupoCliente

        ' Same group lookup as the shipping search; only the boolean flag added at the end
        ' differs.
        DataGrupoCliente.IDCliente = CType(Nz(Me.CurrentRow.Item("IDCliente"), String.Empty), String)
        DataGrupoCliente.TipoGrupo = "Direccion"

        Dim strGrupo As String = ExpertisApp.ExecuteTask(Of Cliente.DataGrupoCliente, String)(AddressOf Cliente.Grupo, DataGrupoCliente)

        If Length(strGrupo) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, strGrupo)
        Else
            e.Filter.Add("IDCliente", FilterOperator.Equal, Me.CurrentRow.Item("IDCliente"))
        End If

        ' Keeps only addresses whose Factura flag is set.
        e.Filter.Add(New BooleanFilterItem("Factura"))
    End Sub

    Protected Overridable Sub advDireccionFactura_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advDireccionFactura.SelectionChanged
        ' Only the first selected row is used; the billing ID is written to both the control and
        ' the row.
        Me.advIDDirFra.Value = e.Selected.Rows(0).Item("IDDireccion")
        Me.CurrentRow("IDDireccionFra") = e.Selected.Rows(0).Item("IDDireccion")
    End Sub

    Protected Overridable Sub NuevaDireccionEnvio()
        NuevaDireccion(enumcdTipoDireccion.DirEnvio)
    End Sub

    Protected Overridable Sub NuevaDireccionFactura()
        NuevaDireccion(enumcdTipoDireccion.DirFactura)
    End Sub

    ''' <summary>
    ''' The dialog is fed the customer ID, name and tax ID currently shown on the form, plus which
    ''' kind of address to create.
    ''' </summary>
    Protected Overridable Sub NuevaDireccion(ByVal TipoDireccion As enumcdTipoDireccion)
        Dim Lateral As New frmAddDireccion.AddDireccionInfo
        Lateral.strIDCliente = advIDCliente.Text
        Lateral.strDescCliente = ulDescCliente.Text
        Lateral.strCifCliente = Me.txtCIF.Text
        Lateral.TipoDireccion = TipoDireccion

        With New frmAddDireccion
            Dim intID As Integer
            ' intID starts at 0, and only a positive value after the dialog returns changes the
            ' order, so a cancelled dialog leaves it untouched.
            .OpenAddDireccion(Lateral, intID, String.Empty)

            If intID > 0 Then
                If TipoDireccion = enumcdTipoDireccion.DirFactura Then
                    Me.advIDDirFra.Value = intID

                    Me.CurrentRow("IDDireccionFra") = intID
                Else
                    ' The shipping lookup is set through Text, while the billing lookup above is
                    ' set through Value.
                    Me.advIDDireccionEnvio.Text = intID

                    Me.CurrentRow("IDDireccionEnvio") = intID
                End If

                ' The new ID was written directly into CurrentRow, so the form is put into Edition
                ' state here.
                Me.RecordsState = RecordsState.Edition
            End If
        End With
    End Sub

#End Region
End Class
