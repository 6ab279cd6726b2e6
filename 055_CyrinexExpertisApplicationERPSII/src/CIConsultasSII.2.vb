' Option Compare Text makes the string comparisons in this class case-insensitive. The class runs
' a query form over several register books, each on its own tab with its own grid: issued
' invoices, received invoices, investment invoices, intra-community operations and cash
' collections. On load, it binds the combos to code lists read once into mListaCodigos, sets
' default filter values, registers form and grid actions, and honours an optional starting tab
' passed in Params. After each query, EjecutarConsulta runs first. ConfigurarEstados then builds
' the register-state combo from the selected tab's grid, and FiltrarDatos narrows that grid's
' DefaultView with a locally built filter.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.SII.Enumeradores
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UnboundTables
Imports Cyrinex.Expertis.Engine.DAOValidator


Partial Public Class CIConsultasSII
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Datos Formularios"
    ''' <summary>
    ''' Start and end of the reconciliation date range; LoadInitValues resets both to DBNull.
    ''' </summary>
    Public WithEvents clbFechaCuadreH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaCuadreH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaCuadreD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaCuadreD As Cyrinex.Expertis.Engine.UI.CalendarBox
    ''' <summary>
    ''' These two tab pages are hidden at the end of Load, so they never show at run time.
    ''' </summary>
    Public WithEvents TabPageClientes As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageProveedores As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents txtNIF As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNIF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNombreRazon As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNombreRazon As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridEstadosClientes As Cyrinex.Expertis.Engine.UI.Grid
#End Region

#Region "Propiedades"

#End Region

#Region "Custom Init Form"

    ''' <summary>
    ''' Calls the resize handler with Nothing as event arguments, so the layout is recalculated each
    ''' time the form is activated, not only when its size changes.
    ''' </summary>
    Protected Overridable Sub CIConsultasSII_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.CIConsultasSII_Resize(Me, Nothing)
    End Sub


    ''' <summary>
    ''' Skipped in the designer. The order matters: the code lists must be bound before
    ''' LoadInitValues, which picks a default period only when cmbPeriodo already has a DataSource.
    ''' LoadParams runs after LoadInitValues, so the default period follows the tab selected before
    ''' the Params tab is applied.
    ''' </summary>
    Protected Overridable Sub CIConsultasSII_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            ' Stores the counterparty frame's visibility as it stands at load, before any later
            ' step can change it.
            mblnContraparteVisible = FraDatosContraparte.Visible

            'Carga los datos de los Lookups de los campos
            LoadERPData()

            'Carga los datos de las listas de códigos
            LoadListasCodigos()

            'Inicializa valores al Form
            LoadInitValues()

            'Cargar Acciones de Form
            LoadFormActions()

            'Cargar Acciones del Grid
            LoadGridsActions()

            'Cargar Enums
            LoadEnums()

            'Ocultar Panel Derecho de momento
            SplitFrasEmitidas.Panel2Collapsed = True
            ' The right-hand panels of both split containers start collapsed.
            SplitFrasRecibidas.Panel2Collapsed = True

            'Si vienen parámetros, carga el cartel
            LoadParams()

            ' Formatear nota.
            FormatearNota()

            'Ocultamos estos TabPages que han sido duplicados
            TabPageClientes.TabVisible = False
            TabPageProveedores.TabVisible = False

        End If
    End Sub

    ''' <summary>
    ''' Shows the test-mode panel only when the SII parameters report test mode, and applies the
    ''' shared test-mode formatting to its label.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim objParams As New SIIParametro
        pnlModoPruebas.Visible = objParams.SIIModoPruebas
        General.FormatearEntonoPruebas(Me.lblModoPruebas)
    End Sub

    ''' <summary>
    ''' Restyles the note label as 7-point bold italic red Verdana.
    ''' </summary>
    Protected Overridable Sub FormatearNota()

        Me.lblNOTA.Font = New System.Drawing.Font("Verdana", 7.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblNOTA.ForeColor = System.Drawing.Color.Red

    End Sub

    ''' <summary>
    ''' Acts only when Params is a Hashtable with a non-empty "SelectedTab" entry. Both sides are
    ''' uppercased before matching against the tab keys, so the match ignores case. A value that
    ''' matches no key leaves the current tab selected.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing AndAlso TypeOf Params Is Hashtable Then
            Dim htParams As Hashtable = Me.Params
            If htParams.ContainsKey("SelectedTab") AndAlso Length(htParams("SelectedTab")) > 0 Then
                Select Case UCase(htParams("SelectedTab"))
                    Case UCase(TabPageFacturasEmitidas.Key)
                        TabLibrosRegistro.SelectedTab = TabPageFacturasEmitidas
                    Case UCase(TabPageFacturasRecibidas.Key)
                        TabLibrosRegistro.SelectedTab = TabPageFacturasRecibidas
                    Case UCase(TabPageFacturasInversion.Key)
                        TabLibrosRegistro.SelectedTab = TabPageFacturasInversion
                    Case UCase(TabPageFacturasIntracomunitarias.Key)
                        TabLibrosRegistro.SelectedTab = TabPageFacturasIntracomunitarias
                    Case UCase(TabPageCobrosMetalico.Key)
                        TabLibrosRegistro.SelectedTab = TabPageCobrosMetalico
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' The year combo gets the table from General.CreateDtEjercicios; LoadInitValues then selects
    ''' the current year.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        cmbEjercicio.DataSource = General.CreateDtEjercicios()

    End Sub

    ''' <summary>
    ''' Reads every row of the code-list view with an empty filter, then splits the rows by ID_LISTA
    ''' into one table per combo. If the view returns Nothing, a message is shown and the combos
    ''' stay unbound, so LoadInitValues then skips the default period.
    ''' </summary>
    Protected Overridable Sub LoadListasCodigos()
        mListaCodigos = New BE.DataEngine().Filter("vSIICIListaCodigosLinea", New Filter)
        If (Not mListaCodigos Is Nothing) Then

            Dim DtPeriodo As DataTable
            Dim DtPaises As DataTable
            Dim DtEstadoCuadre As DataTable

            ' The list ID is resolved inside the Where clause, so ExecuteTask runs once per row.
            ' CopyToDataTable throws if no row belongs to the list.
            DtPeriodo = (From DR As DataRow In mListaCodigos Where DR("ID_LISTA") = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Periodos) Select DR).CopyToDataTable
            cmbPeriodo.DataSource = DtPeriodo

            DtPaises = (From DR As DataRow In mListaCodigos Where DR("ID_LISTA") = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Paises) Select DR).CopyToDataTable
            cmbPais.DataSource = DtPaises

            DtEstadoCuadre = (From DR As DataRow In mListaCodigos Where DR("ID_LISTA") = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadoRegistro) Select DR).CopyToDataTable
            cmbEstadoCuadre.DataSource = DtEstadoCuadre

            Dim DtTipoDocumentoID As DataTable
            DtTipoDocumentoID = (From DR As DataRow In mListaCodigos Where DR("ID_LISTA") = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TpoDocumento) Select DR).CopyToDataTable
            cmbTipoDocumentoID.DataSource = DtTipoDocumentoID


        Else
            ExpertisApp.GenerateMessage("No se han cargado las listas de Códigos. Revise su sistema.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Also runs when the filter is cleared, so it restores every filter control the local query
    ''' reads. The default period is Q3 on the investment and cash-collection tabs and Q14 on any
    ''' other tab. First throws if that ID is missing from the period table.
    ''' </summary>
    Protected Overridable Sub LoadInitValues()
        cmbEjercicio.Value = Year(Today)
        If cmbPeriodo.DataSource IsNot Nothing Then
            Select Case TabLibrosRegistro.SelectedTab.Key
                Case TabPageFacturasInversion.Key, TabPageCobrosMetalico.Key
                    cmbPeriodo.Value = (From DR As DataRow In CType(cmbPeriodo.DataSource, DataTable) Where DR("ID") = enumSIIPeriodo.Q3 Select DR("ID")).First
                Case Else
                    cmbPeriodo.Value = (From DR As DataRow In CType(cmbPeriodo.DataSource, DataTable) Where DR("ID") = enumSIIPeriodo.Q14 Select DR("ID")).First
            End Select
        End If
        ' Text boxes are set to Nothing and calendars to DBNull so that they read as empty.
        txtNSerieNFactura.Text = Nothing
        Me.clbFechaExpedicionFra.Value = DBNull.Value
        ' The tri-state checkboxes go back to Indeterminate rather than Unchecked.
        chkFacturaModificada.CheckState = CheckState.Indeterminate
        cmbEstadoCuadre.Value = Nothing
        clbFechaCuadreD.Value = DBNull.Value
        clbFechaCuadreH.Value = DBNull.Value
        txtDocumentoID.Text = Nothing
        cmbTipoDocumentoID.Value = Nothing
        cmbPais.Value = Nothing
        txtContraNombreRazon.Text = Nothing
        txtIdentificacionBien.Text = Nothing
        chkCobroModificado.CheckState = CheckState.Indeterminate
    End Sub

    ''' <summary>
    ''' Both query actions share the same icon. A separator divides them from the parameters action.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()

        FormActions.Add(cnACCION_CONSULTA_COBROS, New ActionProcedure(AddressOf AccionConsultaCobros), ExpertisApp.GetIcon("element_find.ico"))
        FormActions.Add(cnACCION_CONSULTA_PAGOS, New ActionProcedure(AddressOf AccionConsultaPagos), ExpertisApp.GetIcon("element_find.ico"))
        AddSeparator()
        FormActions.Add(General.cnACCION_PARAMETROS, New ActionProcedure(AddressOf AccionVerParametros), ExpertisApp.GetIcon("xPromocionesCurso.ico"))

    End Sub

    ''' <summary>
    ''' Only the issued-invoice grid gets the collections query, and only the received-invoice grid
    ''' gets the payments query; the other grids get no actions here.
    ''' </summary>
    Protected Overridable Sub LoadGridsActions()

        GridEstadosSIIFE.Actions.Add(cnACCION_CONSULTA_COBROS, New ActionProcedure(AddressOf AccionGridEstadosSIIFEConsultaCobros), ExpertisApp.GetIcon("element_find.ico"))
        GridEstadosSIIFR.Actions.Add(cnACCION_CONSULTA_PAGOS, New ActionProcedure(AddressOf AccionGridEstadosSIIFRConsultaPagos), ExpertisApp.GetIcon("element_find.ico"))

    End Sub

    ''' <summary>
    ''' Clearing the filter restores the load-time defaults, including the period that depends on
    ''' the selected tab.
    ''' </summary>
    Protected Overridable Sub CIFacturasEmitidas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitValues()
    End Sub

    Protected Overridable Sub CIConsultasSII_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' A NoRowsFilterItem is added to the filter of every query the base form runs.
        e.Filter.Add(New NoRowsFilterItem)
    End Sub

    Protected Overridable Sub CIConsultasSII_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' ConfigurarEstados and FiltrarDatos both read the DataSource of the selected tab's grid,
        ' so they run after EjecutarConsulta.
        EjecutarConsulta()
        ConfigurarEstados()
        FiltrarDatos()
    End Sub

    ''' <summary>
    ''' Builds a one-column table of the distinct, non-null EstadoRegistro values found in the
    ''' selected tab's grid. For example, states A, B, A and null give two rows, A and B. Distinct
    ''' uses the default string comparer, so values that differ only in case stay separate.
    ''' </summary>
    Protected Overridable Sub ConfigurarEstados()
        Dim DtEstados As New DataTable
        DtEstados.Columns.Add("Estado", GetType(String))

        Dim LstEstados As List(Of String)
        Dim DrEstado As DataRow
        Dim Estado As String

        Dim DtDatos As DataTable
        ' DtDatos stays Nothing when the selected tab's grid has no DataSource. DirectCast
        ' requires that DataSource to be a DataTable.
        Select Case TabLibrosRegistro.SelectedTab.Key
            Case TabPageFacturasEmitidas.Key
                If Not GridEstadosSIIFE.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFE.DataSource, DataTable)
                End If
            Case TabPageFacturasRecibidas.Key
                If Not GridEstadosSIIFR.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFR.DataSource, DataTable)
                End If
            Case TabPageFacturasInversion.Key
                If Not GridEstadosSIIFI.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFI.DataSource, DataTable)
                End If
            Case TabPageFacturasIntracomunitarias.Key
                If Not GridEstadosSIIOI.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIOI.DataSource, DataTable)
                End If
            Case TabPageCobrosMetalico.Key
                If Not GridEstadosSIICM.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIICM.DataSource, DataTable)
                End If
        End Select

        If Not DtDatos Is Nothing Then
            LstEstados = (From DrDatos As DataRow In DtDatos Where Not DrDatos.IsNull("EstadoRegistro") Select CStr(DrDatos("EstadoRegistro"))).Distinct.ToList

            If Not LstEstados Is Nothing AndAlso LstEstados.Count > 0 Then
                For Each Estado In LstEstados
                    DrEstado = DtEstados.NewRow
                    DrEstado("Estado") = Estado
                    DtEstados.Rows.Add(DrEstado)
                Next
            End If
        End If

        ' Rebinds even when the table is empty, so states from an earlier query never remain.
        cmbEstadoRegistro.DataSource = DtEstados

    End Sub

    ''' <summary>
    ''' Combines the company name (LIKE match), an inclusive range on FechaExpedicionFacturaEmisor
    ''' and an exact EstadoRegistro into one filter. Fields left empty add no condition.
    ''' </summary>
    Protected Overridable Function CrearFiltroLocal() As Cyrinex.Expertis.Engine.Filter
        Dim objFilter As New Cyrinex.Expertis.Engine.Filter


        ' ********* ClientesProveedores *********
        If Length(txtRazonSocial.Text) > 0 Then
            objFilter.Add(New LikeFilterItem("ContraparteNombreRazon", txtRazonSocial.Text))
        End If

        ' An empty calendar makes Nz return Nothing, which compares equal to Date.MinValue, so
        ' neither bound is added.
        If Nz(clbFechaExpedicionD.Value, Nothing) <> Date.MinValue Then
            objFilter.Add(New FilterItem("FechaExpedicionFacturaEmisor", FilterOperator.BiggerOrEqual, clbFechaExpedicionD.Value))
        End If
        If Nz(clbFechaExpedicionH.Value, Nothing) <> Date.MinValue Then
            objFilter.Add(New FilterItem("FechaExpedicionFacturaEmisor", FilterOperator.LessOrEqual, clbFechaExpedicionH.Value))
        End If
        ' Filters on the state picked in the combo that ConfigurarEstados just rebuilt.
        If Length(cmbEstadoRegistro.Value) > 0 Then
            objFilter.Add(New FilterItem("EstadoRegistro", cmbEstadoRegistro.Value))
        End If

        Return objFilter
    End Function

    ''' <summary>
    ''' Filters rows already loaded in the selected tab's grid through its DefaultView, without
    ''' querying the database again.
    ''' </summary>
    Protected Overridable Sub FiltrarDatos()
        Dim DtDatos As DataTable
        Select Case TabLibrosRegistro.SelectedTab.Key
            Case TabPageFacturasEmitidas.Key
                If Not GridEstadosSIIFE.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFE.DataSource, DataTable)
                End If
            Case TabPageFacturasRecibidas.Key
                If Not GridEstadosSIIFR.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFR.DataSource, DataTable)
                End If
            Case TabPageFacturasInversion.Key
                If Not GridEstadosSIIFI.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIFI.DataSource, DataTable)
                End If
            Case TabPageFacturasIntracomunitarias.Key
                If Not GridEstadosSIIOI.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIIOI.DataSource, DataTable)
                End If
            Case TabPageCobrosMetalico.Key
                If Not GridEstadosSIICM.DataSource Is Nothing Then
                    DtDatos = DirectCast(GridEstadosSIICM.DataSource, DataTable)
                End If
        End Select

        If Not DtDatos Is Nothing Then
            ' Clears the previous RowFilter first, so an empty new filter shows all rows.
            DtDatos.DefaultView.RowFilter = Nothing

            Dim objFilter As Engine.Filter = CrearFiltroLocal()

            If Not objFilter Is Nothing AndAlso objFilter.Count > 0 Then
                ' AdoFilterComposer turns the Filter into the expression syntax used by
                ' DataView.RowFilter.
                DtDatos.DefaultView.RowFilter = objFilter.Compose(New AdoFilterComposer)
            End If
        End If

    End Sub
#End Region

End Class
