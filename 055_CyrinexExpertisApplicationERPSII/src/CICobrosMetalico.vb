' A Windows form that lists cash-collection records for the SII and lets the user filter them,
' send them as alta, modificación or baja, and inspect their sending status. On Load the setup
' steps run in a fixed order, then Execute fills GridVencimientos; QueryExecuting adds the filter
' from ConstruirFiltroBase to that query. Changes to the filter controls, the main grid selection
' or the status tab call RefrescarGridsEstados, which re-queries GridEstadosExpertis using the
' same builder in its status mode. The flag mblnLoaded keeps those events from querying before
' Load has finished. Option Compare Text makes every string comparison here case-insensitive,
' including the IDLista and Periodo checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CICobrosMetalico

#Region "Declaraciones"

    ''' <summary>
    ''' Every code-list row is loaded once in LoadListasCodigos and split by IDLista to feed the
    ''' status and period dropdowns; it stays Nothing if the Filter call returns Nothing.
    ''' </summary>
    Protected mListaCodigos As DataTable

    ''' <summary>
    ''' False until Load ends. Setting the default values fires ValueChanged events, and this flag
    ''' makes RefrescarGridsEstados ignore them until the first Execute has run.
    ''' </summary>
    Protected mblnLoaded As Boolean

    'Acciones del Formulario
    Protected cnACCION_ALTA_VENCIMIENTOS As String = "Altas Cobros Metálico"
    ''' <summary>
    ''' Each caption is both the text shown to the user and the key passed to FormActions.Add.
    ''' </summary>
    Protected cnACCION_MODIF_VENCIMIENTOS As String = "Modificación Cobros Metálico"
    Protected cnACCION_BAJA_VENCIMIENTOS As String = "Baja Cobros Metálico"
    Protected cnACCION_CONSULTA_VENCIMIENTOS As String = "Consulta Cobros Metálico SII(Hacienda)"

    'Acciones del Grid Pagos
    Protected cnACCION_ABRIR_CLIENTE As String = "Abrir Cliente"

    'Acciones de los GridsEstados
    Protected cnACCION_ABRIR_FICHERO_ENVIADO As String = "Abrir Fichero Enviado"
    ''' <summary>
    ''' These two captions name the GridEstadosExpertis actions that open the file paths stored in
    ''' the current status row.
    ''' </summary>
    Protected cnACCION_ABRIR_FICHERO_RECIBIDO As String = "Abrir Fichero Recibido"

#End Region


#Region "Constructor"

    ''' <summary>
    ''' InitializeComponent creates the grids and combos, so it must run before any handler touches
    ''' them.
    ''' </summary>
    Public Sub New()
        'Esta llamada a metodo es necesaria para el diseñador
        InitializeComponent()

    End Sub

#End Region

#Region "Métodos Sobrecargados de Uso General"


    ''' <summary>
    ''' Sets every filter control to empty. FilterCleared then runs LoadInitValues, so the year and
    ''' situation defaults come back after a clear.
    ''' </summary>
    Protected Overridable Sub CICobrosMetalico_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        cmbEjercicio.Value = DBNull.Value
        cmbPeriodo.Value = DBNull.Value
        txtRazonSocial.Text = String.Empty
        cmbTipoOperacion.Value = DBNull.Value
        clbFechaEnvioD.Value = DBNull.Value
        clbFechaEnvioH.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' The order matters: the year list and dropdown sources must exist before LoadInitValues
    ''' assigns them, and the defaults must be set before Execute so the first query already uses
    ''' them. The flag is raised only at the end, and none of this runs inside the designer.
    ''' </summary>
    Protected Overridable Sub CICobrosMetalico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then
            LoadERPData()
            SettingForm()
            LoadEnums()
            LoadListasCodigos()
            LoadFormActions()
            LoadGridActions()

            LoadInitValues()

            Me.Execute()
            mblnLoaded = True
        End If
    End Sub

    Protected Overridable Sub LoadERPData()

        'Configurar si la ventana debe arrancar en MODO PRUEBAS o no
        '*********************************************************
        Dim oParam = New SIIParametro
        ' The test-mode panel is shown only when the SII parameter says test mode is on.
        pnlModoPruebas.Visible = oParam.SIIModoPruebas
        Call General.FormatearEntonoPruebas(lblModoPruebas)
    End Sub

    Protected Overridable Sub SettingForm()

        ' Registers GridVencimientos as the form's primary grid, which is the grid whose checked
        ' rows the send actions read.
        Me.SetCIPrimaryObject(GridVencimientos, False)

        ' The year combo needs this source before LoadInitValues writes the current year into it.
        cmbEjercicio.DataSource = General.CreateDtEjercicios()

    End Sub

    Protected Overridable Sub LoadEnums()
        ' Value lists make the grid columns show enum text instead of raw codes; both grids share
        ' the operation-type list.
        EnumData.PopulateValueList("enumSIITipoOperacion", GridEstadosExpertis.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumSIITipoOperacion", GridVencimientos.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumTipoDocIdent", GridVencimientos.Columns("ContraparteClaveIdentificacion"))
        EnumData.PopulateValueList("enumSIISituacion", GridVencimientos.Columns("Situacion"))
        EnumData.PopulateValueList("enumTipoDocIdent", GridEstadosSII.Columns("ContraparteIDTipo"))

        cmbTipoOperacion.DataSource = New EnumData("enumSIITipoOperacion")
        ' The cast relies on EnumData being a DataView; the RowFilter limits which operation types
        ' the combo offers.
        CType(cmbTipoOperacion.DataSource, DataView).RowFilter = General.FiltroEnumeradoTipoOperacion(False)

        cmbSituacion.DataSource = New EnumData("enumSIISituacion")
    End Sub

    Protected Overridable Sub LoadListasCodigos()
        'Precargar el Dataset de Listas de Códigos porque se van a necesitar varias Listas
        '*********************************************************************************
        mListaCodigos = New SIIListaCodigosLinea().Filter(New Filter, Nothing, Nothing)

        ' When no code lists come back, the dropdowns and the period combo are left unbound.
        If Not mListaCodigos Is Nothing Then
            Dim strTmpIDLista As String

            'Los EstadosEnvio
            '****************
            strTmpIDLista = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadosEnvio)
            ' Keeps only the rows of the EstadosEnvio list. The IsNull check runs first so null
            ' IDLista values are skipped instead of compared. CopyToDataTable throws
            ' InvalidOperationException when no row matches.
            Dim dtEstadosEnvio As DataTable = (From clmns As DataRow In mListaCodigos.AsEnumerable _
                                              Where If(Not clmns.IsNull("IDLista") AndAlso _
                                                       clmns.Item("IDLista") = strTmpIDLista, _
                                                       True, False) _
                                              Select clmns).CopyToDataTable

            GridEstadosExpertis.Columns("EstadoEnvio").DropDown.SetDataBinding(dtEstadosEnvio, Nothing)
            ' NoEdit makes the status columns display-only; the dropdown only turns codes into
            ' text.
            GridEstadosExpertis.Columns("EstadoEnvio").EditType = Janus.Windows.GridEX.EditType.NoEdit

            'Los EstadosRegistro
            '*******************
            strTmpIDLista = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadosRegistro)
            Dim dtEstadosRegistro As DataTable = (From clmns As DataRow In mListaCodigos.AsEnumerable _
                                              Where If(Not clmns.IsNull("IDLista") AndAlso _
                                                       clmns.Item("IDLista") = strTmpIDLista, _
                                                       True, False) _
                                              Select clmns).CopyToDataTable

            GridEstadosExpertis.Columns("EstadoRegistro").DropDown.SetDataBinding(dtEstadosRegistro, Nothing)
            GridEstadosExpertis.Columns("EstadoRegistro").EditType = Janus.Windows.GridEX.EditType.NoEdit

            'Los Ejercicios=Periodos
            '***********************
            strTmpIDLista = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Ejercicios)
            ' One period table is shared by the period combo and the Periodo columns of both
            ' grids.
            Dim dtPeriodos As DataTable = (From clmns As DataRow In mListaCodigos.AsEnumerable _
                                              Where If(Not clmns.IsNull("IDLista") AndAlso _
                                                       clmns.Item("IDLista") = strTmpIDLista, _
                                                       True, False) _
                                              Select clmns).CopyToDataTable

            ' cmbPeriodo also drives the Periodo filter in ConstruirFiltroBase, so its values must
            ' match the codes stored in the records.
            cmbPeriodo.DataSource = dtPeriodos

            GridEstadosExpertis.Columns("Periodo").DropDown.SetDataBinding(dtPeriodos, Nothing)
            GridEstadosExpertis.Columns("Periodo").EditType = Janus.Windows.GridEX.EditType.NoEdit

            GridVencimientos.Columns("Periodo").DropDown.SetDataBinding(dtPeriodos, Nothing)
            GridVencimientos.Columns("Periodo").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If

    End Sub

    Protected Overridable Sub LoadGridActions()

        'GridVencimientos
        '****************
        GridVencimientos.AddSeparator()
        ' The row actions all act on the current GridVencimientos row, not on its checked rows.
        GridVencimientos.Actions.Add(cnACCION_ABRIR_CLIENTE, AddressOf AccionGridVencimientosAbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))

        GridVencimientos.AddSeparator()
        GridVencimientos.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_ALTA, AddressOf AccionGridVencimientosVisualizarDatosAlta, ExpertisApp.GetIcon("View.ico", Nothing))
        GridVencimientos.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_MODIFICACION, AddressOf AccionGridVencimientosVisualizarDatosModificacion, ExpertisApp.GetIcon("View.ico", Nothing))
        GridVencimientos.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_BAJA, AddressOf AccionGridVencimientosVisualizarDatosBaja, ExpertisApp.GetIcon("View.ico", Nothing))

        'GridEstadosExpertis
        '*******************
        GridEstadosExpertis.AddSeparator()
        GridEstadosExpertis.Actions.Add(cnACCION_ABRIR_FICHERO_ENVIADO, AddressOf AccionGridEstadosExpertisAbrirFicheroEnviado, ExpertisApp.GetIcon("xTareas.ico", Nothing))
        GridEstadosExpertis.Actions.Add(cnACCION_ABRIR_FICHERO_RECIBIDO, AddressOf AccionGridEstadosExpertisAbrirFicheroRecibido, ExpertisApp.GetIcon("xTareas.ico", Nothing))

    End Sub

    Protected Overridable Sub LoadFormActions()

        'FORM - Acciones del Formulario
        '******************************
        FormActions.Add(cnACCION_ALTA_VENCIMIENTOS, AddressOf AccionEnviarSuministroAltaCobrosMetalico, ExpertisApp.GetIcon("element_new_after.ico", Nothing))
        FormActions.Add(cnACCION_MODIF_VENCIMIENTOS, AddressOf AccionEnviarSuministroModificacionCobrosMetalico, ExpertisApp.GetIcon("element_into_input.ico", Nothing))
        FormActions.Add(cnACCION_CONSULTA_VENCIMIENTOS, AddressOf AccionEnviarConsultaCobrosMetalico, ExpertisApp.GetIcon("element_find.ico", Nothing))
        AddSeparator()
        FormActions.Add(cnACCION_BAJA_VENCIMIENTOS, AddressOf AccionEnviarBajaCobrosMetalico, ExpertisApp.GetIcon("element_delete.ico", Nothing))
        AddSeparator()
        FormActions.Add(General.cnACCION_PARAMETROS, AddressOf AccionVerParametros, ExpertisApp.GetIcon("xPromocionesCurso.ico", Nothing))

    End Sub

    Protected Overridable Sub LoadInitValues()

        'Valores por Defecto del Formulario
        '**********************************
        cmbEjercicio.Value = Year(Today)
        ' The default situation is rejected communications, so the form opens on the records that
        ' still need attention.
        cmbSituacion.Value = Cyrinex.Expertis.Business.SII.enumSIISituacion.COMUNICACIONESRECHAZADAS
    End Sub

    Protected Overridable Sub CICobrosMetalico_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitValues()
    End Sub

    ''' <summary>
    ''' The base filter is added to the engine's query only when it holds at least one item, so with
    ''' no criteria the filter is left as it was.
    ''' </summary>
    Protected Overridable Sub CICobrosMetalico_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim flt As Filter = ConstruirFiltroBase()

        If Not flt Is Nothing AndAlso flt.Count > 0 Then
            e.Filter.Add(flt)
        End If
    End Sub

    ''' <summary>
    ''' Builds one filter for two uses. With blnFiltroEstados False it filters the records grid by
    ''' Situacion. With True it filters the status grid and turns the situation into an
    ''' EstadoRegistro test. Example: year set, period "01" and situation rejected, in status mode,
    ''' gives Ejercicio = year, Periodo = "01" and EstadoRegistro not equal to Activo.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroBase(Optional ByVal blnFiltroEstados As Boolean = False) As Filter
        Dim flt As Filter = New Filter
        Dim fltAux As Filter

        ' Length returns 0 for DBNull or empty values, so any empty control adds nothing to the
        ' filter.
        If Length(cmbEjercicio.Value) > 0 Then
            flt.Add("Ejercicio", FilterOperator.Equal, cmbEjercicio.Value, FilterType.Numeric)
        End If
        ' In status mode the period is applied whatever it is, including the annual value.
        If blnFiltroEstados AndAlso Length(cmbPeriodo.Value) > 0 Then
            flt.Add("Periodo", FilterOperator.Equal, cmbPeriodo.Value, FilterType.String)
        End If
        If Length(txtRazonSocial.Text) > 0 Then
            flt.Add(New LikeFilterItem("RazonSocial", txtRazonSocial.Text))
        End If
        If Length(cmbTipoOperacion.Value) > 0 Then
            flt.Add(New FilterItem("TipoOperacion", cmbTipoOperacion.Value))
        End If

        If Not blnFiltroEstados Then
            ' For the records grid the annual period value means no period restriction, so only
            ' other periods add a Periodo condition.
            If Length(Trim(cmbPeriodo.Value)) > 0 AndAlso cmbPeriodo.Value <> SII_ETIQ_General.PERIODO_ANUAL_STRING Then
                flt.Add("Periodo", FilterOperator.Equal, cmbPeriodo.Value, FilterType.String)
            End If
            If Length(Trim(cmbSituacion.Value)) > 0 Then
                flt.Add(New FilterItem("Situacion", cmbSituacion.Value))
            End If
        Else
            If Length(Trim(cmbSituacion.Value)) > 0 Then
                If cmbSituacion.Value = Cyrinex.Expertis.Business.SII.enumSIISituacion.COMUNICACIONESENVIADAS Then
                    ' The Or group holds a single item, so in effect it requires EstadoRegistro
                    ' equal to Activo.
                    fltAux = New Filter(FilterUnionOperator.Or)
                    fltAux.Add(New FilterItem("EstadoRegistro", enumSIIEstadoRegistro.Activo))
                    flt.Add(fltAux)

                ElseIf cmbSituacion.Value = Cyrinex.Expertis.Business.SII.enumSIISituacion.COMUNICACIONESRECHAZADAS Then
                    ' Rejected means any registration state other than Activo. Any other situation
                    ' adds no state condition.
                    flt.Add(New FilterItem("EstadoRegistro", FilterOperator.NotEqual, enumSIIEstadoRegistro.Activo))

                End If
            End If
        End If

        Return flt
    End Function

#End Region

#Region "Métodos Generales del Form"

#Region "Acciones Generales del Form"

    Protected Overridable Sub AccionEnviarConsultaCobrosMetalico()
        ' Opens the SII query window on the cash-collections tab page.
        General.AbrirConsultaSII("TabPageCobrosMetalico")
    End Sub

    ''' <summary>
    ''' Sends the checked records as alta. After the service call the checks are cleared, the
    ''' records grid is re-queried and the status grid is refreshed, so the new states show at once.
    ''' The returned log, if any, is shown afterwards.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroAltaCobrosMetalico()
        If CheckedRecordsCount > 0 Then
            Dim dt As DataTable = CheckedRecords
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Cursor = Cursors.WaitCursor

                ' Distinct sends each record once. For example, two checked rows that both carry
                ' ID "7" produce a single "7".
                Dim lstIDVencimientos As List(Of String) = (From xx As DataRow In dt.AsEnumerable _
                                                            Select CStr(xx("ID"))).Distinct.ToList

                Dim oSrvSII As New ServiciosSII
                Dim outLog As Cyrinex.Expertis.Business.General.LogProcess = _
                    oSrvSII.SuministroCobrosMetalico(enumSIITipoOperacion.Alta, lstIDVencimientos.ToArray())

                UnCheckAllRecords()
                Me.Execute()
                RefrescarGridsEstados()

                Cursor = Cursors.Default

                If Not outLog Is Nothing Then
                    Dim frmTmpLog As New frmMostrarLog
                    frmTmpLog.Abrir(outLog.Errors, outLog.CreatedElements, "", False)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Registro/s a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as alta, but passes enumSIITipoOperacion.Modificacion to the same service method.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroModificacionCobrosMetalico()
        If CheckedRecordsCount > 0 Then
            Dim dt As DataTable = CheckedRecords
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Cursor = Cursors.WaitCursor

                Dim lstIDVencimientos As List(Of String) = (From xx As DataRow In dt.AsEnumerable _
                                                            Select CStr(xx("ID"))).Distinct.ToList

                Dim oSrvSII As New ServiciosSII
                Dim outLog As Cyrinex.Expertis.Business.General.LogProcess = _
                    oSrvSII.SuministroCobrosMetalico(enumSIITipoOperacion.Modificacion, lstIDVencimientos.ToArray())

                UnCheckAllRecords()
                Me.Execute()
                RefrescarGridsEstados()

                Cursor = Cursors.Default

                If Not outLog Is Nothing Then
                    Dim frmTmpLog As New frmMostrarLog
                    frmTmpLog.Abrir(outLog.Errors, outLog.CreatedElements, "", False)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Registro/s a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the sends, but calls BajasCobrosMetalico, which takes no operation type, and
    ''' uses its own prompt when nothing is checked.
    ''' </summary>
    Protected Overridable Sub AccionEnviarBajaCobrosMetalico()
        If CheckedRecordsCount > 0 Then
            Dim dt As DataTable = CheckedRecords
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Cursor = Cursors.WaitCursor

                Dim lstIDVencimientos As List(Of String) = (From xx As DataRow In dt.AsEnumerable _
                                                            Select CStr(xx("ID"))).Distinct.ToList

                Dim oSrvSII As New ServiciosSII
                Dim outLog As Cyrinex.Expertis.Business.General.LogProcess = _
                    oSrvSII.BajasCobrosMetalico(lstIDVencimientos.ToArray())

                UnCheckAllRecords()
                Me.Execute()
                RefrescarGridsEstados()

                Cursor = Cursors.Default

                If Not outLog Is Nothing Then
                    Dim frmTmpLog As New frmMostrarLog
                    frmTmpLog.Abrir(outLog.Errors, outLog.CreatedElements, "", False)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el/los Registro/s a dar de baja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' blnRefresh starts False, and the test-mode panel is re-read only when AccionParametrosSII
    ''' leaves it True.
    ''' </summary>
    Protected Overridable Sub AccionVerParametros()
        Dim blnRefresh As Boolean

        General.AccionParametrosSII(blnRefresh)

        If blnRefresh Then
            'Configurar si la ventana debe funcionar en MODO PRUEBAS o no
            '************************************************************
            Dim oParam = New SIIParametro
            pnlModoPruebas.Visible = oParam.SIIModoPruebas
        End If
    End Sub

#End Region

#Region "Acciones del grid Pagos"

    ''' <summary>
    ''' Any MCLIENTE form that is already open is closed first, so the form reopens filtered to the
    ''' client of the current row. Nothing happens when the row has no IDCliente.
    ''' </summary>
    Protected Overridable Sub AccionGridVencimientosAbrirCliente()
        Dim myEntityVencientosName As String = "MCLIENTE"
        Dim idClientes As String

        If Length(GridVencimientos.GetValue("IDCliente")) > 0 Then
            idClientes = CStr(GridVencimientos.GetValue("IDCliente"))
            If ExpertisApp.IsFormOpen(myEntityVencientosName) Then ExpertisApp.CloseForm(myEntityVencientosName)
            ExpertisApp.OpenForm(myEntityVencientosName, _
                                New FilterItem("IDCliente", idClientes), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Shows the alta data for the current row's ID under the cash-collection service; the
    ''' modificación and baja actions below follow the same pattern.
    ''' </summary>
    Protected Overridable Sub AccionGridVencimientosVisualizarDatosAlta()
        If Length(GridVencimientos.GetValue("ID")) > 0 Then
            Dim strIDServicio As String = CType(GridVencimientos.GetValue("ID"), String)

            General.VisualizarDatosAlta(strIDServicio, enumSIIServicios.SIISuministroCobrosMetalico)
        End If
    End Sub

    Protected Overridable Sub AccionGridVencimientosVisualizarDatosModificacion()
        If Length(GridVencimientos.GetValue("ID")) > 0 Then
            Dim strIDServicio As String = CType(GridVencimientos.GetValue("ID"), String)

            General.VisualizarDatosModificacion(strIDServicio, enumSIIServicios.SIISuministroCobrosMetalico)
        End If
    End Sub

    Protected Overridable Sub AccionGridVencimientosVisualizarDatosBaja()
        If Length(GridVencimientos.GetValue("ID")) > 0 Then
            Dim strIDServicio As String = CType(GridVencimientos.GetValue("ID"), String)

            General.VisualizarDatosBaja(strIDServicio, enumSIIServicios.SIISuministroCobrosMetalico)
        End If
    End Sub

#End Region

#Region "Acciones del Grid Estados Expertis"

    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroEnviado()
        If Length(GridEstadosExpertis.GetValue("FicheroEnviado")) > 0 Then
            ' The stored path is given to Process.Start as a file name, so the system opens it
            ' with its associated program, maximized. Nothing happens when the path is empty.
            Dim oStartInfo As New System.Diagnostics.ProcessStartInfo(CType(Me.GridEstadosExpertis.GetValue("FicheroEnviado"), String))
            oStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            System.Diagnostics.Process.Start(oStartInfo)
        End If
    End Sub

    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroRecibido()
        If Length(GridEstadosExpertis.GetValue("FicheroRecibido")) > 0 Then
            ' Same as the sent-file action, but uses the FicheroRecibido column.
            Dim oStartInfo As New System.Diagnostics.ProcessStartInfo(CType(Me.GridEstadosExpertis.GetValue("FicheroRecibido"), String))
            oStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            System.Diagnostics.Process.Start(oStartInfo)
        End If
    End Sub

#End Region

#Region "Métodos Generales de los Grids"

    ''' <summary>
    ''' Runs for every filter change, main grid selection change, tab change and toggle of
    ''' chkRegEspecifico. Only the Expertis status tab is re-queried; the SII tab branch does
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub RefrescarGridsEstados() Handles cmbSituacion.ValueChanged, cmbTipoOperacion.ValueChanged, _
        clbFechaEnvioH.ValueChanged, clbFechaEnvioD.ValueChanged, txtRazonSocial.TextChanged, cmbPeriodo.ValueChanged, _
        cmbEjercicio.ValueChanged, GridVencimientos.SelectionChanged, TabEstados.SelectedTabChanged, chkRegEspecifico.CheckedChanged

        If Not mblnLoaded Then Exit Sub

        ' The selected tab decides which status grid is refreshed.
        Dim strTmpTabPageKey As String = TabEstados.SelectedTab.Key

        Select Case strTmpTabPageKey
            Case TabPageEstadosExpertis.Key
                GridEstadosExpertis.CancelData()

                Dim fltGridEstadosExpertis As New Filter
                Dim flt As Filter = ConstruirFiltroBase(True)
                If Not flt Is Nothing AndAlso flt.Count > 0 Then
                    fltGridEstadosExpertis.Add(flt)
                End If
                ' With the specific-record option on, the status grid is limited to the current
                ' record's ID. When there is no current row, NoRowsFilterItem makes the result
                ' empty instead of unfiltered.
                If chkRegEspecifico.Checked Then
                    If GridVencimientos.RecordCount > 0 AndAlso _
                       GridVencimientos.Value("ID") IsNot Nothing Then

                        fltGridEstadosExpertis.Add(New FilterItem("ID", GridVencimientos.Value("ID")))
                    Else
                        fltGridEstadosExpertis.Add(New NoRowsFilterItem)
                    End If
                End If
                ' Nz turns DBNull into Nothing, which compares as Date.MinValue, so an empty date
                ' picker adds no bound.
                If Nz(clbFechaEnvioD.Value, Nothing) <> Date.MinValue Then
                    fltGridEstadosExpertis.Add(New FilterItem("FechaEnvio", FilterOperator.GreaterThanOrEqual, clbFechaEnvioD.Value))
                End If
                If Nz(clbFechaEnvioH.Value, Nothing) <> Date.MinValue Then
                    fltGridEstadosExpertis.Add(New FilterItem("FechaEnvio", FilterOperator.LessThanOrEqual, clbFechaEnvioH.Value))
                End If

                GridEstadosExpertis.ReQuery(fltGridEstadosExpertis)
                ' Selects the first status row when the query returned any rows.
                If GridEstadosExpertis.RecordCount > 0 Then
                    GridEstadosExpertis.Row = 0
                End If

            Case TabPageEstadosSII.Key

        End Select
    End Sub

    ''' <summary>
    ''' The status filter frame is shown only on the Expertis tab, because only that grid is
    ''' filtered by RefrescarGridsEstados.
    ''' </summary>
    Protected Overridable Sub TabEstados_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabEstados.SelectedTabChanged
        Dim strTmpTabPageKey As String = TabEstados.SelectedTab.Key

        Select Case strTmpTabPageKey
            Case TabPageEstadosExpertis.Key
                RefrescarGridsEstados()
                FraFiltrosEstados.Visible = True
            Case TabPageEstadosSII.Key
                FraFiltrosEstados.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' For status columns, a click looks up the cell's code in the column's dropdown table by
    ''' SIIValorEnum and shows its DescCodigo in a read-only text window. Error columns are passed
    ''' to General.MostrarTextoError.
    ''' </summary>
    Protected Overridable Sub GridEstadosExpertis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstadosExpertis.Click
        Dim clmn As Janus.Windows.GridEX.GridEXColumn = GridEstadosExpertis.ColumnFromPoint

        If Not clmn Is Nothing Then
            Select Case GridEstadosExpertis.HitTest
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.InsertEditCell
                    Select Case clmn.Key
                        Case "EstadoEnvio", "EstadoRegistro"
                            Dim dtAux As DataTable = CType(GridEstadosExpertis.Columns(clmn.Key).DropDown.DataSource, DataTable)
                            Dim strDescError As String
                            ' strDescError stays Nothing when the dropdown has no table or the
                            ' cell is DBNull, and the Length check below then skips the window.
                            If Not dtAux Is Nothing AndAlso Not IsDBNull(GridEstadosExpertis.GetValue(clmn.Key)) Then
                                strDescError = (From est As DataRow In dtAux.AsEnumerable _
                                                    Where If(Not est.IsNull("SIIValorEnum") AndAlso est("SIIValorEnum") = GridEstadosExpertis.GetValue(clmn.Key), True, False) _
                                                    Select est("DescCodigo")).FirstOrDefault
                            End If

                            If Length(strDescError) > 0 Then
                                Dim frmDescError As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto()

                                frmDescError.Texto = strDescError
                                frmDescError.SoloLectura = True
                                frmDescError.ShowDialog()
                            End If
                        Case "DescripcionError", "IconoError"
                            General.MostrarTextoError(GridEstadosExpertis)
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The SII status grid reacts only to clicks on its error columns.
    ''' </summary>
    Protected Overridable Sub GridEstadosSII_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstadosSII.Click
        Dim clmn As Janus.Windows.GridEX.GridEXColumn = GridEstadosSII.ColumnFromPoint

        If Not clmn Is Nothing Then
            Select Case GridEstadosSII.HitTest
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.InsertEditCell
                    Select Case clmn.Key
                        Case "DescripcionError", "IconoError"
                            General.MostrarTextoError(GridEstadosSII)
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Both status grids share one row-formatting routine, so error rows look the same in each.
    ''' </summary>
    Protected Overridable Sub GridsEstados_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) _
        Handles GridEstadosSII.FormattingRow, GridEstadosExpertis.FormattingRow

        General.AplicarFormatoError(CType(sender, Grid), e)

    End Sub

#End Region

#End Region

End Class
