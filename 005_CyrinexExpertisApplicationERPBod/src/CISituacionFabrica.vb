' Lists manufacturing orders in a grid, filters them from the header controls, and turns checked
' rows into warehouse operations of class RetiradaMaterialVino. On load the form registers its
' toolbar and grid actions, reads an optional IDArticulo parameter, fills the operation-type
' combos from BdgTipoOperacion and takes over the base class's hidden side panel. Every query
' passes through AplicarFiltros, which picks the view and builds the filter.
' AccionGenerarOperacionBodega checks the checked rows, writes their origin and destination lots
' back to each order, generates the operations and shows failures in the Error column through
' TratarErrores. AccionMostrarPropuestaOperacionReal does the same lot update for the current row
' and shows the proposal in a side panel that is built on first use. Option Compare Text makes
' every string comparison here case-insensitive, including the NOrden match for errors and the
' panel-title checks.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE

Public Class CISituacionFabrica

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Constantes "

    ''' <summary>
    ''' Values follow declaration order: Errores is 0, OpPlanificadas is 1 and OpReales is 2. They
    ''' index ImageList1, and AddControlReales uses OpReales for the real-operations panel icon.
    ''' </summary>
    Protected Enum IconIndex
        Errores
        OpPlanificadas
        OpReales
    End Enum

#End Region

#Region " Controls "

    ''' <summary>
    ''' Both controls start as Nothing and are created only once, by AddControlReales.
    ''' AccionMostrarPropuestaOperacionReal then loads proposals into BdgCtrlOperacionGraficoReal.
    ''' </summary>
    Protected WithEvents pnlReales As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents BdgCtrlOperacionGraficoReal As BdgCtrlOperacionGrafico

#End Region

#Region " Declaraciones "

    ''' <summary>
    ''' Key under which the side panel width is saved when the form closes and read back in
    ''' AdditionalPanel_SelectedPanelChanged. Both calls must use the same key.
    ''' </summary>
    Protected cnNAME_SIZE_PANEL As String = "CISituacionFabricaAP"

    ''' <summary>
    ''' Each caption is both the visible text and the key under which LoadToolBarActions and
    ''' LoadGridActions register the action.
    ''' </summary>
    Protected cnGENERAR_OP_BODEGA As String = "Generar Operación de Bodega"
    Protected cnABRIR_OF As String = "Abrir Orden Fabricación"
    Protected cnABRIR_PVC As String = "Abrir Pedido de Venta"
    Protected cnABRIR_ARTICULO_DESTINO As String = "Abrir Artículo Destino"
    Protected cnABRIR_ARTICULO_ORIGEN As String = "Abrir Artículo Origen"
    Protected cnABRIR_TIPO_OPERACION As String = "Abrir Tipo Operación"
    Protected cnABRIR_TIPO_RUTA As String = "Abrir Tipo Ruta"
    Protected cnMOSTRAR_PROPUESTA_OPERACION_REAL As String = "Mostrar Propuesta Operación de Bodega"

#End Region

#Region " Variables "

    ''' <summary>
    ''' The base class's private side-panel group. LoadAdicionalPanel fetches it by reflection, and
    ''' later code adds the real-operations panel to it and resizes it.
    ''' </summary>
    Protected MyAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
    ''' <summary>
    ''' True only while CISituacionFabrica_Load runs. AddControlReales checks it so that no side
    ''' panel is built during load.
    ''' </summary>
    Protected mblnLoading As Boolean

#End Region

#Region "Métodos y Funciones"

#Region " Inicialización "

    ''' <summary>
    ''' The order is fixed. Combos and grid columns are set up first, then actions, then parameters,
    ''' whose Execute can already run a query. The ERP combos and the operation date are filled only
    ''' after that query, and the side panel is hooked last. Nothing runs in design mode.
    ''' </summary>
    Protected Overridable Sub CISituacionFabrica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then

            mblnLoading = True

            LoadEnums()

            LoadToolBarActions()
            LoadGridActions()

            LoadParams()
            LoadERPData()

            LoadAdicionalPanel()

            mblnLoading = False

        End If

    End Sub

    Protected Overridable Sub LoadEnums()

        ' CmbEstado and CmbActiva drive the Estado/active logic in AplicarFiltros. CmbActiva
        ' starts at SI, so a query with no state chosen only returns the active states.
        CmbEstado.DataSource = New EnumData("enumofEstado")

        CmbActiva.DataSource = New EnumData("enumBoolean")


        ' Fills the grid's Estado column value list from the same enum, so the grid shows state
        ' names instead of numbers.
        EnumData.PopulateValueList("enumofEstado", Me.Grid.Columns("Estado"))
        CmbActiva.Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI)
        'Al final no se usa el combo, siempre se modifica manualmente por quien lo rellena, usaremos un dropdown sólo para el "automatizado"
        If Me.Grid.Columns("CantidadMarcaTexto1").DropDown Is Nothing Then
            Me.Grid.Columns("CantidadMarcaTexto1").EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
            Me.Grid.Columns("CantidadMarcaTexto1").DropDown = Me.Grid.DropDowns("dropTipoOperacion")
            Me.Grid.Columns("CantidadMarcaTexto1").Width = 250
        End If

        'sin edición
        Me.Grid.Columns("UbicacionOrigenMarca").EditType = Janus.Windows.GridEX.EditType.NoEdit

        ' cbxActivo starts at SI and is reset to SI when the filter is cleared. AplicarFiltros
        ' only adds the Activo condition when this combo has a value other than 2.
        cbxActivo.DataSource = New EnumData("enumBoolean")
        cbxActivo.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI

    End Sub

    ''' <summary>
    ''' Registers the single toolbar action, which runs operation generation over the checked rows.
    ''' </summary>
    Private Sub LoadToolBarActions()
        Me.FormActions.Add(Me.cnGENERAR_OP_BODEGA, AddressOf Me.AccionGenerarOperacionBodega, _
                           ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

    ''' <summary>
    ''' Grid actions, split by separators into three groups: open related masters, open the order or
    ''' sales order, and show the proposal for the current row. Every "open" action acts on the
    ''' grid's current row.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(cnABRIR_ARTICULO_DESTINO, New ActionProcedure(AddressOf AccionAbrirArticuloDestino), ExpertisApp.GetIcon("xArticulos.ico"))
        Me.Grid.Actions.Add(cnABRIR_ARTICULO_ORIGEN, New ActionProcedure(AddressOf AccionAbrirArticuloOrigen), ExpertisApp.GetIcon("xArticulos.ico"))
        Me.Grid.Actions.Add(cnABRIR_TIPO_OPERACION, New ActionProcedure(AddressOf AccionAbrirTipoOperacion), ExpertisApp.GetIcon("xTipoArticulos.ico"))
        Me.Grid.Actions.Add(cnABRIR_TIPO_RUTA, New ActionProcedure(AddressOf AccionAbrirTipoRuta), ExpertisApp.GetIcon("xPedidosVenta.ico"))

        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add(Me.cnABRIR_OF, New ActionProcedure(AddressOf Me.AccionAbrirOf), _
                            ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.Grid.Actions.Add(cnABRIR_PVC, New ActionProcedure(AddressOf AccionAbrirPedidoVenta), ExpertisApp.GetIcon("xPedidosVenta.ico"))
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add(cnMOSTRAR_PROPUESTA_OPERACION_REAL, New ActionProcedure(AddressOf AccionMostrarPropuestaOperacionReal), ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

    ''' <summary>
    ''' Only a Hashtable parameter is honoured. Any such parameter triggers an immediate query, with
    ''' or without IDArticulo. The article code goes into advIDArticulo, which AplicarFiltros turns
    ''' into the IDArticuloDestino condition.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing Then
            If TypeOf (Me.Params) Is Hashtable Then
                If Me.Params.ContainsKey("IDArticulo") Then
                    Me.advIDArticulo.Text = Me.Params("IDArticulo")
                End If
                Me.Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both operation-type combos list only the types whose RequiereOF flag is true.
    ''' </summary>
    Protected Overridable Sub LoadERPData()

        'Cargar combos que necesiten información de la BBDD
        Dim objFilter As New Filter
        Dim dt As DataTable

        objFilter.Add(New BooleanFilterItem("RequiereOF", True))
        dt = New Cyrinex.Expertis.Business.Bodega.BdgTipoOperacion().Filter(objFilter)

        ' Each combo gets its own copy of the table, so the two combos do not share one DataTable.
        ' Grid_EditingCell reuses cbxTipoOperacion's copy as the grid dropdown source.
        cbxTipoOperacion.DataSource = dt.Copy()
        cbxTipoOperacionFiltro.DataSource = dt.Copy()

        ' When exactly one operation type qualifies, it is preselected. For example, a single row
        ' with IDTipoOperacion "X" leaves cbxTipoOperacion set to "X", and no operation type has
        ' to be chosen before generating.
        If (cbxTipoOperacion.DataSource IsNot Nothing AndAlso CType(cbxTipoOperacion.DataSource, System.Data.DataTable).Rows.Count = 1) Then
            cbxTipoOperacion.Value = CType(cbxTipoOperacion.DataSource, System.Data.DataTable).Rows(0)("IDTipoOperacion")
        End If

        ' The operation date starts at the current date and time. cbxFechaOperacion_ValueChanged
        ' keeps the time part from being left at midnight.
        cbxFechaOperacion.Value = Now

    End Sub

    ''' <summary>
    ''' Scans the non-public instance fields declared on CIMntoBase for "_uiAdditionalPanel", docks
    ''' that panel to the right and keeps a reference to it. The AddHandler below dereferences
    ''' MyAdditionalPanel, so the field has to be found. The panel stays hidden until the handler
    ''' first makes it visible.
    ''' </summary>
    Protected Overridable Sub LoadAdicionalPanel()

        Dim [of] As Reflection.FieldInfo() = GetType(Cyrinex.Expertis.Engine.UI.CIMntoBase).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim o As Reflection.FieldInfo

        For Each o In [of]
            If o.Name = "_uiAdditionalPanel" Then
                MyAdditionalPanel = CType(o.GetValue(Me), Janus.Windows.UI.Dock.UIPanelGroup)
                MyAdditionalPanel.DockStyle = Janus.Windows.UI.Dock.PanelDockStyle.Right
            End If
        Next

        AddHandler Me.MyAdditionalPanel.SelectedPanelChanged, AddressOf Me.AdditionalPanel_SelectedPanelChanged

        Me.MyAdditionalPanel.Visible = False

    End Sub

    ''' <summary>
    ''' Sizes and shows the side panel the first time the selected panel changes.
    ''' </summary>
    Protected Overridable Sub AdditionalPanel_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs)

        ' The handler unsubscribes itself on entry, so it runs at most once per subscription.
        ' Later panel switches keep whatever width the user has set.
        RemoveHandler Me.MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged

        ' The width is applied when the panel is still hidden or when one of the two configurator
        ' panels is selected. The titles must match exactly the text given to the UIPanel in
        ' AddControlReales.
        If Not Me.MyAdditionalPanel.Visible OrElse _
            Me.MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Reales" OrElse _
            Me.MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Planificadas" Then
            ' Uses the width saved by the last FormClosing. When nothing positive is stored, the
            ' panel takes half the form's width; for example, a 1400-pixel-wide form gives 700.
            Dim intWidth As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)
            If intWidth > 0 Then
                Me.MyAdditionalPanel.Width = intWidth
            Else
                Me.MyAdditionalPanel.Width = CInt(Me.Width / 2)
            End If
            Me.MyAdditionalPanel.Visible = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The base class raises this before each query, and the filter built in AplicarFiltros goes
    ''' out with it.
    ''' </summary>
    Protected Overridable Sub CISituacionFabrica_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)

    End Sub

#Region "FilterCleared, RecordsChecked"

    ''' <summary>
    ''' Resets only the date range and the two active combos. Both dates need their value and their
    ''' text box cleared, and both active combos go back to SI so the next query again shows only
    ''' active states.
    ''' </summary>
    Protected Overridable Sub CISituacionFabrica_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.TextBox.Clear()
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.TextBox.Clear()

        Me.CmbActiva.Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI)
        Me.cbxActivo.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI

    End Sub

    ''' <summary>
    ''' Unchecking a record sets RecordsState to Modified, while checking leaves the state as it is.
    ''' </summary>
    Protected Overridable Sub CISituacionFabrica_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles MyBase.RecordChecked
        If e.CheckState = CheckStates.Unchecked Then
            Me.RecordsState = UI.RecordsState.Modified
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Builds the query filter from every header control. Apart from Estado and Activo, each
    ''' condition is added without checking whether its control is empty.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        ' A value in the sales order, customer or delivery-date control switches the grid to the
        ' "Filtro" view; otherwise the plain view is used.
        If Length(Me.AdvPedido.Value) > 0 OrElse Length(Me.AdvCliente.Value) > 0 OrElse Length(Me.clbFechaEntregaHasta.Value) > 0 Then
            Me.Grid.ViewName = "vBdgCtlCISituacionFabricaFiltro"
        Else
            Me.Grid.ViewName = "vBdgCtlCISituacionFabrica"
        End If

        'Condiciones Principales
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Text, FilterType.String)
        e.Filter.Add("IDPedido", FilterOperator.Equal, Me.AdvPedido.Text, FilterType.String)
        e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.clbFechaEntregaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value, FilterType.Numeric)
        ' With a state chosen, CmbActiva decides how it is applied. With SI, choosing Suspendida
        ' or SeriesAsignadas shows a warning and excludes that state instead of matching it. With
        ' NO, it works the other way round, and any other state is warned about and excluded. With
        ' no active value, the state is matched as chosen.
        If Length(Me.CmbEstado.Value) > 0 Then
            If Length(Me.CmbActiva.Value) > 0 Then
                Select Case CType(Me.CmbActiva.Value, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean)
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI
                        If Me.CmbEstado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.Suspendida Or _
                        Me.CmbEstado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.SeriesAsignadas Then
                            ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstado.Value, FilterType.Numeric)
                        Else
                            e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value, FilterType.Numeric)
                        End If
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.NO
                        If Not (Me.CmbEstado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.Suspendida Or _
                        Me.CmbEstado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.SeriesAsignadas) Then
                            ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstado.Value, FilterType.Numeric)
                        Else
                            e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value, FilterType.Numeric)
                        End If
                End Select
            Else
                e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value, FilterType.Numeric)
            End If
        Else
            ' With no state chosen, CmbActiva alone picks a group of states. SI ORs Pendiente,
            ' EnProceso, EnProduccion and Planificada into one nested condition, NO ORs Suspendida
            ' and SeriesAsignadas, and an empty value adds no state condition.
            If Length(Me.CmbActiva.Value) > 0 Then
                Select Case CType(Me.CmbActiva.Value, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean)
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.SI
                        Dim objFilterAux As Filter = New Filter(FilterUnionOperator.Or)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.Pendiente)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.EnProceso)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.EnProduccion)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.Planificada)
                        e.Filter.Add(objFilterAux)
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.NO
                        Dim objFilterAux As Filter = New Filter(FilterUnionOperator.Or)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.Suspendida)
                        objFilterAux.Add("Estado", FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumofEstado.SeriesAsignadas)
                        e.Filter.Add(objFilterAux)
                End Select

            End If
        End If
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDTipoRuta", FilterOperator.Equal, Me.AdvIDTipoRuta.Value, FilterType.String)
        e.Filter.Add("IDTipoOperacion", FilterOperator.Equal, cbxTipoOperacionFiltro.Value, FilterType.String)
        ' Only rows whose QPendiente is strictly greater than the NtbPendiente value are kept.
        e.Filter.Add("QPendiente", FilterOperator.GreaterThan, Me.NtbPendiente.Value)
        e.Filter.Add("IDArticuloDestino", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
        e.Filter.Add("IDAlmacenDestino", FilterOperator.Equal, Me.AdvAlmacen.Text, FilterType.String)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advDescTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, Me.advIDSubfamilia.Value, FilterType.String)
        'Filtros al cargar CI
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        ' An empty cbxActivo is replaced by 2 through Nz, and 2 skips the condition, as does a
        ' selected value of 2. Any other value filters Activo to that value.
        If Nz(Me.cbxActivo.Value, CType(2, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean)) <> CType(2, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean) Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)
    End Sub

#Region "Acciones Básicas"
    ''' <summary>
    ''' Each checked row is checked in stages. A missing date aborts. Rows without a positive
    ''' quantity only produce a notice and are left out later. Any checked row missing
    ''' IDOrdenEstructuraOrigen, a destination lot or deposit, or an origin lot or deposit aborts
    ''' the whole run, including rows that the quantity rule would have left out.
    ''' </summary>
    Protected Overridable Sub AccionGenerarOperacionBodega()

        Dim dctCantidades As New Dictionary(Of Integer, Double), dctTiposOperacion As New Dictionary(Of Integer, String)
        Dim rslt As DataPrcPropuestaOperacionResultLog

        'No mostramos las columnas "Error"
        Me.Grid.Columns("Error").Visible = False

        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dtRows As DataTable = Me.Grid.CheckedRecords

            'Comprobar que todos los registros tienen todos los datos necesarios

            'La Fecha, el Tipo de Operación
            If Length(cbxFechaOperacion.Value) = 0 Then
                ExpertisApp.GenerateMessage("Introduce la Fecha.")
                Exit Sub
            End If
            Dim dtFecha As Date = CDate(cbxFechaOperacion.Value)

            'La cantidad > 0
            Dim lstMsg As List(Of String) = (From c As DataRow In dtRows Where (c.IsNull("CantidadMarca1") OrElse c("CantidadMarca1") <= 0) Select CStr(c("NOrden"))).ToList

            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Los registros seleccionados que no tengan cantidad o ésta sea negativa no entrarán en el proceso: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
            End If

            'El tipo de RM
            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("IDOrdenEstructuraOrigen")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Las Ordenes siguientes no tienen Vino como Componente para el Origen de la Operación: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
                Exit Sub
            End If

            ' The header operation type is only required when at least one checked row has no
            ' CantidadMarcaTexto1 of its own. Rows that have one keep their own type.
            Dim tipoOperacion As String = cbxTipoOperacion.Value & String.Empty
            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("CantidadMarcaTexto1")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                If (Length(tipoOperacion) = 0) Then
                    ExpertisApp.GenerateMessage("Introduce el Tipo de Operación.")
                    Exit Sub
                End If
            End If

            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("LoteDestinoMarca")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Las Ordenes siguientes no tienen el Lote Destino: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
                Exit Sub
            End If

            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("UbicacionDestinoMarca")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Las Ordenes siguientes no tienen el Depósito Destino: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
                Exit Sub
            End If

            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("LoteOrigenMarca")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Las Ordenes siguientes no tienen el Lote Origen: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
                Exit Sub
            End If
            lstMsg = (From c As DataRow In dtRows Where (c.IsNull("UbicacionOrigenMarca")) Select CStr(c("NOrden"))).ToList
            If Not lstMsg Is Nothing AndAlso lstMsg.Count > 0 Then
                Dim msg As String = vbNewLine & String.Join(", ", lstMsg.ToArray)
                ExpertisApp.GenerateMessage("Las Ordenes siguientes no tienen el Depósito Origen: |", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information, msg)
                Exit Sub
            End If

            'Las que quede pendiente antes que queden debidamente actualizados
            Dim lstRows As List(Of DataRow) = (From c As DataRow In dtRows Where (Not c.IsNull("CantidadMarca1") AndAlso c("CantidadMarca1") > 0) Select c).ToList

            If Not lstRows Is Nothing AndAlso lstRows.Count > 0 Then
                For Each rowMRR As DataRow In lstRows
                    ' GetDTLotesMateriales is asked for a new table on every pass, so each order's
                    ' lot update receives only its own origin row.
                    Dim dtLotesMateriales As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgGeneral.GetDTLotesMateriales, Nothing)
                    Dim nrwGen As DataRow = dtLotesMateriales.NewRow
                    nrwGen("IDOrdenEstructuraOrigen") = rowMRR("IDOrdenEstructuraOrigen")
                    nrwGen("LoteOrigen") = rowMRR("LoteOrigenMarca")
                    nrwGen("UbicacionOrigen") = rowMRR("UbicacionOrigenMarca")
                    dtLotesMateriales.Rows.Add(nrwGen)

                    Dim objUdps As New BdgGeneral.clsActualizarLotesOF(CInt(rowMRR("IDOrden")), CStr(rowMRR("LoteDestinoMarca")), CStr(rowMRR("UbicacionDestinoMarca")), dtLotesMateriales)
                    ExpertisApp.ExecuteTask(Of BdgGeneral.clsActualizarLotesOF)(AddressOf BdgGeneral.ActualizarLotesOF, objUdps)

                    Dim dblCantidad As Double = Nz(rowMRR("CantidadMarca1"), 0)
                    Dim strTipoOperacion As String = rowMRR("CantidadMarcaTexto1") & String.Empty
                    If dblCantidad > 0 Then
                        dctCantidades.Add(CInt(rowMRR("IDOrden")), dblCantidad)
                        If Length(strTipoOperacion) > 0 Then
                            dctTiposOperacion.Add(CInt(rowMRR("IDOrden")), strTipoOperacion)
                        End If
                    End If
                Next
                ' The header type is passed as the general operation type, and the per-order types
                ' go separately in TiposOperacionesOrdenes. MostrarErrores is False, so errors
                ' come back in rslt and are shown in the grid rather than as messages.
                Dim objgenerarop As GenerarOperacionDesdeOFs = New GenerarOperacionDesdeOFs
                Dim objData As New GenerarOperacionDesdeOFs.DataGeneraOperacion(Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.RetiradaMaterialVino, dtFecha, dctCantidades, tipoOperacion & String.Empty, True)
                objData.MostrarErrores = False
                objData.TiposOperacionesOrdenes = dctTiposOperacion

                ' Nothing after this runs unless generation returns True. Requerying before
                ' TratarErrores means the error texts are written into the reloaded rows and not
                ' replaced by the requery.
                If objgenerarop.GenerarOperacion(objData, rslt) Then
                    'Destellar los cambios si contienen filtros
                    Me.UnCheckAllRecords()
                    Me.Execute()

                    TratarErrores(rslt)
                End If
            Else
                'Esto no debería darse, pero por si acaso
                ExpertisApp.GenerateMessage("No hay datos para completar la operación.")
            End If
        Else
            ExpertisApp.GenerateMessage("Para realizar la Operación debe seleccionar algún registro.")
        End If
    End Sub
    ''' <summary>
    ''' Returns without action when rslt, its logPropuesta or its Errors list is missing or empty.
    ''' Otherwise it gives one general message and writes each error's MessageError into every grid
    ''' row whose NOrden equals that error's Elements, comparing without regard to case.
    ''' </summary>
    Protected Overridable Sub TratarErrores(ByVal rslt As DataPrcPropuestaOperacionResultLog)
        If Not rslt Is Nothing Then
            If Not rslt.logPropuesta Is Nothing AndAlso Not rslt.logPropuesta.Errors Is Nothing AndAlso rslt.logPropuesta.Errors.Count > 0 Then
                ExpertisApp.GenerateMessage("Se han producido errores en la generación.")
                ' Updating is turned off while the error texts are written into the grid's
                ' DataTable and turned back on afterwards.
                Me.AllowUpdate = False
                For Each objError In rslt.logPropuesta.Errors
                    Dim rows As List(Of DataRow) = (From c As DataRow In CType((Me.Grid.DataSource), DataTable) Where c("NOrden") = objError.Elements).ToList
                    If Not rows Is Nothing AndAlso rows.Count > 0 Then
                        For Each row As DataRow In rows
                            row("Error") = objError.MessageError
                        Next
                    End If
                Next
                Me.AllowUpdate = True
                ' Shows the Error column again after AccionGenerarOperacionBodega hid it.
                ' Grid_FormattingRow then gives each filled cell an icon, and Grid_Click opens the
                ' full text.
                If Not Me.Grid.Columns("Error").Visible Then
                    Me.Grid.Columns("Error").Visible = True 'Lo mostramos...
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the order of the current row. A missing or zero IdOrden does nothing. Any open
    ''' instance of the form is closed first, so it reopens filtered to this order.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOf()
        Dim idOf As Integer = Nz(Me.Grid.GetValue("IdOrden"), 0)
        If Not Nz(idOf, 0) = 0 Then
            Const cKEYPVC As String = "MORDFABR"
            If ExpertisApp.IsFormOpen(cKEYPVC) Then
                ExpertisApp.CloseForm(cKEYPVC)
            End If
            ExpertisApp.OpenForm(cKEYPVC, New FilterItem("IdOrden", FilterOperator.Equal, idOf), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the sales order: IDPedido becomes 0 when missing, and 0 does nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirPedidoVenta()

        Dim idPVC As Integer = Nz(Me.Grid.GetValue("IDPedido"), 0)
        If Not Nz(idPVC, 0) = 0 Then
            Const cKEYPVC As String = "MPED"
            If ExpertisApp.IsFormOpen(cKEYPVC) Then
                ExpertisApp.CloseForm(cKEYPVC)
            End If
            ExpertisApp.OpenForm(cKEYPVC, New FilterItem("IDPedido", FilterOperator.Equal, idPVC), Nothing, Nothing)
        End If


    End Sub
    ''' <summary>
    ''' Opens the destination article. An empty IDArticuloDestino does nothing, and the article form
    ''' is closed and reopened with the new filter.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticuloDestino()
        Dim idarticulo As String
        idarticulo = CStr(Me.Grid.GetValue("IDArticuloDestino") & String.Empty)
        If Length(idarticulo) > 0 Then
            Const cKEYArticulo As String = "MARTICULO"
            If ExpertisApp.IsFormOpen(cKEYArticulo) Then
                ExpertisApp.CloseForm(cKEYArticulo)
            End If
            ExpertisApp.OpenForm(cKEYArticulo, New StringFilterItem("IDArticulo", idarticulo), Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same as the destination article, but uses IDArticuloOrigen. Both actions share the
    ''' "MARTICULO" form, so opening one closes the other.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticuloOrigen()
        Dim idarticulo As String
        idarticulo = CStr(Me.Grid.GetValue("IDArticuloOrigen") & String.Empty)
        If Length(idarticulo) > 0 Then
            Const cKEYArticulo As String = "MARTICULO"
            If ExpertisApp.IsFormOpen(cKEYArticulo) Then
                ExpertisApp.CloseForm(cKEYArticulo)
            End If
            ExpertisApp.OpenForm(cKEYArticulo, New StringFilterItem("IDArticulo", idarticulo), Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Opens the route type of the current row, closing any open instance first. An empty
    ''' IDTipoRuta does nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTipoRuta()
        Dim idTipoRuta As String
        idTipoRuta = CStr(Me.Grid.GetValue("IDTipoRuta") & String.Empty)
        If Length(idTipoRuta) > 0 Then
            Const cKEYArticulo As String = "MTIPORUTA"
            If ExpertisApp.IsFormOpen(cKEYArticulo) Then
                ExpertisApp.CloseForm(cKEYArticulo)
            End If
            ExpertisApp.OpenForm(cKEYArticulo, New StringFilterItem("IDTipoRuta", idTipoRuta), Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Opens the operation type stored on the row in IDTipoOperacion. This is not the editable
    ''' CantidadMarcaTexto1 value used for generation.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTipoOperacion()
        Dim idTipoOperacion As String
        idTipoOperacion = CStr(Me.Grid.GetValue("IDTipoOperacion") & String.Empty)
        If Length(idTipoOperacion) > 0 Then
            Const cKEYArticulo As String = "BDGTIPOOP"
            If ExpertisApp.IsFormOpen(cKEYArticulo) Then
                ExpertisApp.CloseForm(cKEYArticulo)
            End If
            ExpertisApp.OpenForm(cKEYArticulo, New StringFilterItem("IDTipoOperacion", idTipoOperacion), Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Runs the proposal for the current row only. The side panel is built before any check, so it
    ''' exists even when a check fails. The order's lots are written before the proposal is run, and
    ''' the grid is unchecked and requeried at the end whether or not a proposal came back.
    ''' </summary>
    Protected Overridable Sub AccionMostrarPropuestaOperacionReal()

        Dim dtDtosPropuestaOperacion As DataTable
        'Controles reales
        AddControlReales()

        Dim lngIDOrdenEstructuraOrig As Long = Nz(Me.Grid.Value("IDOrdenEstructuraOrigen"), 0)
        If lngIDOrdenEstructuraOrig <= 0 Then
            ExpertisApp.GenerateMessage("La Orden no tiene vino como Componente para el Origen de la Operación.")
            Exit Sub
        End If
        If Length(cbxFechaOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduce la Fecha.")
            Exit Sub
        End If
        Dim dtDtoFechaOp As Date = CDate(cbxFechaOperacion.Value)

        Dim dbkCantidad As Double = Nz(Me.Grid.Value("CantidadMarca1"), 0)
        If dbkCantidad <= 0 Then
            ExpertisApp.GenerateMessage("Introduce la Cantidad Fabricada.")
            Exit Sub
        End If

        ' The row's own operation type wins. The header combo is used only when the row has none,
        ' and the method stops when both are empty.
        Dim tipoOperacion As String = CType(Me.Grid.Value("CantidadMarcaTexto1") & String.Empty, String)
        If Length(tipoOperacion) = 0 Then
            tipoOperacion = CType(Me.cbxTipoOperacion.Value, String)
        End If
        If Length(tipoOperacion) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Tipo de Operación.")
            Exit Sub
        End If
        Dim lotedestino As String = CType(Me.Grid.Value("LoteDestinoMarca") & String.Empty, String)
        If Length(lotedestino) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Lote Destino.")
            Exit Sub
        End If
        Dim Deposito As String = CType(Me.Grid.Value("UbicacionDestinoMarca") & String.Empty, String)
        If Length(Deposito) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Depósito Destino.")
            Exit Sub
        End If
        Dim loteOrigen As String = CType(Me.Grid.Value("LoteOrigenMarca") & String.Empty, String)
        If Length(loteOrigen) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Lote Origen.")
            Exit Sub
        End If
        Dim DepositoOrigen As String = CType(Me.Grid.Value("UbicacionOrigenMarca") & String.Empty, String)
        If Length(DepositoOrigen) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Depósito Origen.")
            Exit Sub
        End If
        ' Builds the same one-row lots table as in generation and saves the lots to the order
        ' before the proposal runs.
        dtDtosPropuestaOperacion = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgGeneral.GetDTLotesMateriales, Nothing)
        Dim nrwGen As DataRow = dtDtosPropuestaOperacion.NewRow
        nrwGen("IDOrdenEstructuraOrigen") = Me.Grid.Value("IDOrdenEstructuraOrigen")
        nrwGen("LoteOrigen") = loteOrigen
        nrwGen("UbicacionOrigen") = DepositoOrigen
        dtDtosPropuestaOperacion.Rows.Add(nrwGen)

        Dim objUdps As New BdgGeneral.clsActualizarLotesOF(CInt(Me.Grid.Value("IDOrden")), _
                                                           lotedestino, Deposito, dtDtosPropuestaOperacion)
        ExpertisApp.ExecuteTask(Of BdgGeneral.clsActualizarLotesOF)(AddressOf BdgGeneral.ActualizarLotesOF, objUdps)

        ' A dictionary with a single entry, keyed by the row's IDOrden, so the proposal covers
        ' this one order with the quantity checked above.
        Dim dctCantidades As New Dictionary(Of Integer, Double)
        dctCantidades.Add(CInt(Me.Grid.Value("IDOrden")), dbkCantidad)
        Dim objPrev As New DataPrcPropuestaOperacionOFs(enumBdgOrigenOperacion.Vino, Cyrinex.Expertis.Business.Bodega.OrigenOperacion.CodigoOrden, _
                                       dctCantidades, tipoOperacion, dtDtoFechaOp, True, False)
        Dim manager As New BE.DataEngine
        ' Runs PrcPropuestaOperacion through a DataEngine and casts its result to
        ' DataPrcPropuestaOperacionResultLog.
        Dim result As DataPrcPropuestaOperacionResultLog = CType(manager.RunProcess(GetType(Cyrinex.Expertis.Business.Bodega.PrcPropuestaOperacion), objPrev), DataPrcPropuestaOperacionResultLog)

        ' Only the first proposal is shown. If it is loaded, the configurator panel is selected by
        ' the same title under which AddControlReales added it.
        If Not result Is Nothing AndAlso Not result.lstPropuestas Is Nothing AndAlso result.lstPropuestas.Any AndAlso Not result.lstPropuestas.First Is Nothing Then
            Me.BdgCtrlOperacionGraficoReal.GetDatosPropuestaOperacion(result.lstPropuestas.First)

            GeneralPanelAdicional.SeleccionarPanel(Me.MyAdditionalPanel, "Configurador de Operaciones Reales", True)
        End If
        Me.UnCheckAllRecords()
        Me.Execute()
    End Sub
    ''' <summary>
    ''' Builds the real-operations panel on first call and does nothing afterwards, because
    ''' pnlReales is then set. It also does nothing while the form is loading.
    ''' </summary>
    Protected Overridable Sub AddControlReales()
        If mblnLoading Then Exit Sub

        If Me.pnlReales Is Nothing Then

            Me.pnlReales = New Cyrinex.Expertis.Engine.UI.Panel
            Me.BdgCtrlOperacionGraficoReal = New BdgCtrlOperacionGrafico

            pnlReales.Controls.Add(Me.BdgCtrlOperacionGraficoReal)

            Me.pnlReales.Location = New System.Drawing.Point(308, 156)
            Me.pnlReales.Name = "pnlReales"
            Me.pnlReales.Size = New System.Drawing.Size(200, 100)
            Me.pnlReales.TabIndex = 1
            ' The real operations' class: RetiradaMaterialVino gave the control no entities or field names.
            Me.BdgCtrlOperacionGraficoReal.ClaseOperacion = Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Real
            Me.BdgCtrlOperacionGraficoReal.CurrentData = Nothing
            Me.BdgCtrlOperacionGraficoReal.CurrentRow = Nothing
            Me.BdgCtrlOperacionGraficoReal.Dock = System.Windows.Forms.DockStyle.Fill
            Me.BdgCtrlOperacionGraficoReal.FechaOperacion = Nothing
            Me.BdgCtrlOperacionGraficoReal.FormularioPadre = Nothing
            Me.BdgCtrlOperacionGraficoReal.IDTipoOperacion = Nothing
            Me.BdgCtrlOperacionGraficoReal.Location = New System.Drawing.Point(0, 0)
            Me.BdgCtrlOperacionGraficoReal.Name = "BdgCtrlOperacionGraficoReal"
            Me.BdgCtrlOperacionGraficoReal.Size = New System.Drawing.Size(200, 100)
            Me.BdgCtrlOperacionGraficoReal.TabIndex = 0
            Me.BdgCtrlOperacionGraficoReal.TotalPendienteReal = 0

            'Creamos un panel en el MyAdditionalPanel para mostrar la situación actual
            Dim objnewPanel As New Janus.Windows.UI.Dock.UIPanel("Configurador de Operaciones Reales")
            objnewPanel.Tag = "Configurador de Operaciones Reales"

            Me.BdgCtrlOperacionGraficoReal.AddAddOperacionVisible = False

            'Igualamos los IDDataManager
            Me.BdgCtrlOperacionGraficoReal.DataManager = Me

            objnewPanel.Image = ImageList1.Images(IconIndex.OpReales)

            ' The side panel is widened to the inner panel's 200 pixels plus 200, which gives 400.
            ' The saved or half-form width from AdditionalPanel_SelectedPanelChanged can change it
            ' later.
            Me.MyAdditionalPanel.Width = pnlReales.Width + 200
            Me.MyAdditionalPanel.Panels.Add(objnewPanel)
            ' The panel is added to the group before pnlReales goes into its inner container, and
            ' only then is it docked to fill.
            objnewPanel.InnerContainer.Controls.Add(pnlReales)

            pnlReales.Dock = System.Windows.Forms.DockStyle.Fill
            pnlReales.Visible = True

        End If

    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' A click on a non-empty Error cell opens the full error text in a read-only dialog, because
    ''' the cell itself may be too narrow to read. Clicks elsewhere, or on an empty cell, do
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Grid.Click

        Dim Area As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()
        If Area = Janus.Windows.GridEX.GridArea.Cell Or Area = Janus.Windows.GridEX.GridArea.Content Then
            Dim strColumnKey As String
            Dim MyColumn As Janus.Windows.GridEX.GridEXColumn = CType(Me.Grid, Janus.Windows.GridEX.GridEX).ColumnFromPoint()

            If Not IsNothing(MyColumn) Then
                strColumnKey = MyColumn.Key
                Select Case strColumnKey
                    Case "Error"
                        'abrir window con doc..
                        If Length(CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue(MyColumn.Key)) > 0 Then

                            Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto()
                            frm.Texto = CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue(MyColumn.Key)
                            frm.SoloLectura = True
                            frm.ShowDialog()
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' The icon is reset on every row before it is set, so a row whose error was cleared does not
    ''' keep the icon. Only rows with error text get image 0.
    ''' </summary>
    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) _
        Handles Grid.FormattingRow
        e.Row.Cells("Error").ImageIndex = -1 '-1 NO MUESTRA IMAGEN; como no hay imagen por defecto
        If Length(e.Row.Cells("Error").Value) > 0 Then
            e.Row.Cells("Error").ImageIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Each time the operation-type cell starts editing, its dropdown is rebound to the RequiereOF
    ''' types held by cbxTipoOperacion. Starting to edit the BotonPropuestaReal cell runs the
    ''' proposal for that row.
    ''' </summary>
    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) _
        Handles Grid.EditingCell
        'Tipo de Operación => Combo con los datos de los tipos configurados
        Select Case e.Column.Key
            Case "CantidadMarcaTexto1"
                Me.Grid.Columns("CantidadMarcaTexto1").DropDown.SetDataBinding(cbxTipoOperacion.DataSource, Nothing)
                Me.Grid.Columns("CantidadMarcaTexto1").EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
            Case "BotonPropuestaReal"
                AccionMostrarPropuestaOperacionReal()
        End Select
    End Sub

    Protected Overridable Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) _
        Handles Grid.CellUpdated
        'Al editar manualmente el lote origen, vaciar el depósito
        Select Case e.Column.Key
            Case "LoteOrigenMarca"
                ' Emptying the origin lot also clears the origin deposit, so both checks in
                ' AccionGenerarOperacionBodega and AccionMostrarPropuestaOperacionReal see the
                ' pair as missing.
                If Length(Me.Grid.Value("LoteOrigenMarca")) = 0 Then
                    Me.Grid.Value("UbicacionOrigenMarca") = DBNull.Value
                End If
        End Select
    End Sub

    Protected Overridable Sub Grid_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles Grid.AdvSearchSelectionChanged
        Select Case e.Key
            Case "LoteOrigenMarca"
                ' One selected lot row fills the origin deposit from its Ubicacion. With several
                ' rows, the current deposit is kept only if one of them has that Ubicacion. For
                ' example, "D1" stays when the rows hold "D1" and "D2" and is cleared when they
                ' hold "D2" and "D3". An empty deposit is left unchanged.
                If e.Selected.Rows.Count = 1 Then
                    Me.Grid.Value("UbicacionOrigenMarca") = e.Selected.Rows(0)("Ubicacion")
                ElseIf e.Selected.Rows.Count > 1 Then
                    Dim strValue As String = CType(Me.Grid.Value("UbicacionOrigenMarca") & String.Empty, String)
                    If Length(strValue) > 0 Then
                        Dim lstmsg As List(Of DataRow) = (From c As DataRow In e.Selected Where c("Ubicacion") = strValue Select c).ToList
                        If lstmsg Is Nothing OrElse lstmsg.Count = 0 Then
                            Me.Grid.Value("UbicacionOrigenMarca") = DBNull.Value
                        End If
                    End If
                End If
        End Select
    End Sub

    Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            ' The lot search is limited to lots of the row's origin article in its origin
            ' warehouse with positive physical stock. When the article or warehouse is empty, the
            ' search only matches lots where that field is null.
            Case "LoteOrigenMarca"
                If Length(Grid.GetValue("IDArticuloOrigen")) > 0 Then
                    e.Filter.Add(New StringFilterItem("IDArticulo", Grid.GetValue("IDArticuloOrigen")))
                Else
                    e.Filter.Add(New IsNullFilterItem("IDArticulo"))
                End If
                If Length(Grid.GetValue("IDAlmacenOrigen")) > 0 Then
                    e.Filter.Add(New StringFilterItem("IDAlmacen", Grid.GetValue("IDAlmacenOrigen")))
                Else
                    e.Filter.Add(New IsNullFilterItem("IDAlmacen"))
                End If
                e.Filter.Add("StockFisico", FilterOperator.GreaterThan, 0)

        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Saves the side panel width under cnNAME_SIZE_PANEL so the next load can restore it.
    ''' </summary>
    Private Sub CISituacionFabrica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        General.SaveSizePanel(Me.MyAdditionalPanel.Width, cnNAME_SIZE_PANEL)

    End Sub

    ''' <summary>
    ''' When a type is chosen, the family search is limited to that type.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If Length(advDescTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advDescTipo.Value)
        End If
    End Sub

    ''' <summary>
    ''' The subfamily search is limited by the chosen type and the chosen family. Each condition is
    ''' added only when its control has a value.
    ''' </summary>
    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If Length(advDescTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advDescTipo.Value)
        End If
        If Length(Me.advIDFamilia.Value) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Value)
        End If
    End Sub

    ''' <summary>
    ''' A date left at exactly 00:00:00 gets the current time of day; for example, run at 14:05:30
    ''' it becomes that day at 14:05:30. Setting Value raises ValueChanged again, but the new time
    ''' is no longer midnight, so the handler does not loop except in the first second after
    ''' midnight. The handler also runs on Validated.
    ''' </summary>
    Protected Overridable Sub cbxFechaOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaOperacion.ValueChanged, cbxFechaOperacion.Validated
        If Length(cbxFechaOperacion.Value) > 0 Then
            Dim fecha As Date = CType(cbxFechaOperacion.Value, Date)
            If fecha.Hour = 0 AndAlso fecha.Minute = 0 AndAlso fecha.Second = 0 Then
                cbxFechaOperacion.Value = New Date(fecha.Year, fecha.Month, fecha.Day, Now.Hour, Now.Minute, Now.Second)
            End If
        End If
    End Sub

#End Region

End Class
