Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CICobrosEmitidos


#Region "Campos"

    Protected mListaCodigos As DataTable

    ''' <summary>
    ''' Set only as the last step of Load. Until then the many handlers of RefrescarGridsEstados do
    ''' nothing, so Load can fill combos and set their values without requerying the states grid.
    ''' </summary>
    Protected mblnLoaded As Boolean 'Indica cuando ya se ha cargado el formulario

#Region "Acciones del Formulario"
    Protected cnACCION_ALTA_VENCIMIENTOS As String = "Altas Cobros"
    Protected cnACCION_BAJA_VENCIMIENTOS As String = "Anulación Cobros"
    Protected cnACCION_CONSULTA_COBROS As String = "Consulta Cobros SII(Hacienda)"
#End Region

#Region "Acciones del Grid de Vencimientos"
    Protected cnACCION_ABRIR_FACTURA As String = "Abrir Factura"
    Protected cnACCION_ABRIR_CLIENTE As String = "Abrir Cliente"
#End Region

#Region "Acciones del Grid de Estados Expertis"
    Protected cnACCION_ABRIR_FICHERO_ENVIADO As String = "Abrir Fichero Enviado"
    Protected cnACCION_ABRIR_FICHERO_RECIBIDO As String = "Abrir Fichero Recibido"
#End Region

#End Region

#Region "Redefinición y propiedades para ocultar ciertas propiedades originales"

    ''' <summary>
    ''' The save receives the grid's table renamed to the grid's entity name, Cobro, instead of the
    ''' view name. The query is then rerun so the grid reloads after saving.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)

        Dim dt As DataTable
        'vSIICICobrosEmitidas
        dt = GridVencimientos.DataSource
        dt.TableName = GridVencimientos.EntityName
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dt)
        ExecuteQuery.InvokeOnClick()
    End Sub

#End Region

#Region "Inicialización del Formulario"

    ''' <summary>
    ''' Everything here is emptied to DBNull. cmbSituacion and the two check boxes are left for
    ''' LoadInitValues, which FilterCleared runs.
    ''' </summary>
    Protected Overridable Sub CICobrosEmitidos_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        'Valores de los paramtros
        cmbEjercicio.Value = DBNull.Value
        cmbPeriodo.Value = DBNull.Value

        'Intervalos del número de factura
        AdvIdFacturaD.Value = DBNull.Value
        AdvIdFacturaH.Value = DBNull.Value


        'Cliente
        txtRazonSocial.Text = String.Empty

        'Datos de la Factura
        'Fecha de expedición de la factura
        clbFechaFacturaD.Value = DBNull.Value
        clbFechaFacturaH.Value = DBNull.Value

        'Tipo Operación SII
        cmbTipoOperacion.Value = DBNull.Value

        'Estados
        'Fecha de envío
        clbFechaEnvioD.Value = DBNull.Value
        clbFechaEnvioH.Value = DBNull.Value

    End Sub

    ''' <summary>
    ''' Order matters. Combos get their sources in SettingForm, LoadEnums and LoadListasCodigos
    ''' before LoadInitValues sets their values. mblnLoaded turns True only after Execute, so value
    ''' changes during load skip the states refresh.
    ''' </summary>
    Protected Overridable Sub CICobrosEmitidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Si estamos en tiempo de Diseño no hay que hacer nada
        If DesignMode Then Exit Sub

        'Cargamos los datos relacionados con Expertis
        LoadERPData()

        'Inicializamos el formulario
        SettingForm()

        'Cargar los enumerados que se utilizan en el formulario
        Me.LoadEnums()

        'Cargamos las litas de códigos de las que vamos a hacer uso en el formulario
        Me.LoadListasCodigos()

        'Cargamos las acciones del formulario
        LoadFormActions()

        'Cargamos las acciones de los grids
        LoadGridActions()

        'Damos los valores iniciales a los controles del formulario
        LoadInitValues()

        'Ejecutamos el formulario
        Execute()

        'Fin de la carga del formulario
        mblnLoaded = True

    End Sub

#Region "Funciones de Inicialización"

    ''' <summary>
    ''' Inicializamos los datos relacionados con el ERP sobre el que estamos
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadERPData()

        Dim oParam As New SIIParametro

        'Hacienda funcionará en un entorno diferente al real
        'Informamos de ellos
        pnlModoPruebas.Visible = oParam.SIIModoPruebas()
        General.FormatearEntonoPruebas(lblModoPruebas)

    End Sub

    ''' <summary>
    ''' Damos valores iniciales a controles o especificamos objetos manejados por el formulario
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub SettingForm()

        SetCIPrimaryObject(GridVencimientos, False)

        'Cargar Combos
        cmbEjercicio.DataSource = General.CreateDtEjercicios()

    End Sub


    ''' <summary>
    ''' Cargamos los enumerados del formulario y los asignamos a los grids
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadEnums()

        'Grids
        'Vencimientos
        EnumData.PopulateValueList("enumSIITipoOperacion", GridEstadosExpertis.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumSIITipoOperacion", GridVencimientos.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumSIISituacion", GridVencimientos.Columns("Situacion"))
        EnumData.PopulateValueList("enumSIITipoOperacion", GridVencimientos.Columns("TipoOperacionFra"))
        EnumData.PopulateValueList("enumSIISituacion", GridVencimientos.Columns("SituacionFra"))

        'Filtros
        'Tipo de operación
        cmbTipoOperacion.DataSource = New Engine.UI.EnumData("enumSIITipoOperacion")
        ' The RowFilter cast requires EnumData to be a DataView.
        ' FiltroEnumeradoTipoOperacion(True) limits the operation types offered in the filter,
        ' while the grid columns above are filled without that limit.
        DirectCast(cmbTipoOperacion.DataSource, DataView).RowFilter = General.FiltroEnumeradoTipoOperacion(True)
        'Situación
        cmbSituacion.DataSource = New Engine.UI.EnumData("enumSIISituacion")

    End Sub

    ''' <summary>
    ''' Cargamos las listas de códigos SII que necesita este formulario
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadListasCodigos()

        ' An empty Filter reads every code line once, and the three lists below are all cut from
        ' this one table. When it is Nothing, neither the dropdowns nor the period combo get a
        ' source.
        mListaCodigos = (New SIIListaCodigosLinea).Filter(New Filter, Nothing, Nothing)
        'Grid de Cobros
        If Not mListaCodigos Is Nothing Then

            'Estados del Grid de Estados Expertis
            'Estado de Envío
            Dim idListaEstadoEnvio As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Devoluciones_Errores)
            ' CopyToDataTable throws InvalidOperationException when no row matches, so each of
            ' these lists needs at least one code line. Under Option Compare Text the IDLista
            ' comparison ignores case.
            Dim dtEstadoEnvio As DataTable = (From cod As DataRow In mListaCodigos Where Not cod.IsNull("IDLista") AndAlso cod("IDLista") = idListaEstadoEnvio Select cod).CopyToDataTable
            GridEstadosExpertis.Columns("EstadoEnvio").DropDown.SetDataBinding(dtEstadoEnvio, Nothing)
            'Columna de solo lectura
            GridEstadosExpertis.Columns("EstadoEnvio").EditType = EditType.NoEdit

            'Estado del Registro
            Dim idListaEstadoRegistro As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Vencimientos_Registro_Estado)
            Dim dtEstadoRegistro As DataTable = (From cod As DataRow In mListaCodigos Where Not cod.IsNull("IDLista") AndAlso cod("IDLista") = idListaEstadoRegistro Select cod).CopyToDataTable
            GridEstadosExpertis.Columns("EstadoRegistro").DropDown.SetDataBinding(dtEstadoRegistro, Nothing)
            'Columna de solo lectura
            GridEstadosExpertis.Columns("EstadoRegistro").EditType = EditType.NoEdit

            'Lista de Periodos para el Grid de Estados y para el filtro
            Dim idListaPeriodo As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Periodo)
            ' The same DataTable instance backs the period combo and the Periodo columns of both
            ' grids.
            Dim dtPeriodo As DataTable = (From cod As DataRow In mListaCodigos Where Not cod.IsNull("IDLista") AndAlso cod("IDLista") = idListaPeriodo Select cod).CopyToDataTable
            'Filtro
            cmbPeriodo.DataSource = dtPeriodo

            'Grid
            GridEstadosExpertis.Columns("Periodo").DropDown.SetDataBinding(dtPeriodo, Nothing)
            'Columna de solo lectura
            GridEstadosExpertis.Columns("Periodo").EditType = EditType.NoEdit

            'Ponemos la misma lista que ya hemos rescatado en el combo, en la columna de la rejilla
            GridVencimientos.Columns("Periodo").DropDown.SetDataBinding(dtPeriodo, Nothing)
            'Columna de solo lectura
            GridVencimientos.Columns("Periodo").EditType = EditType.NoEdit

        End If

    End Sub

#End Region

#Region "Funciones de Carga de la botonera"

    ''' <summary>
    ''' Cargamos las acciones bajo las toolbars
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadGridActions()

        GridVencimientos.AddSeparator()
        'Abrir Factura
        GridVencimientos.Actions.Add(Me.cnACCION_ABRIR_FACTURA, AddressOf Me.AccionGridVencimientosAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        'Abrir Cliente
        GridVencimientos.Actions.Add(Me.cnACCION_ABRIR_CLIENTE, AddressOf Me.AccionGridVencimientosAbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))
        GridVencimientos.AddSeparator()
        'Visualizar Datos del Alta
        GridVencimientos.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_ALTA, AddressOf Me.AccionGridVencimientosVisualizarDatosAlta, ExpertisApp.GetIcon("View.ico", Nothing))
        'Visualizar Datos de la Anulación
        GridVencimientos.Actions.Add(General.cnACCION_VISUALIZAR_DATOS_ANULACION, AddressOf Me.AccionGridVencimientosVisualizarDatosAnulacion, ExpertisApp.GetIcon("View.ico", Nothing))

        'Actions en el Grid de Estados Expertis
        GridEstadosExpertis.AddSeparator()
        'Abrir Factura
        GridEstadosExpertis.Actions.Add(Me.cnACCION_ABRIR_FACTURA, AddressOf Me.AccionGridEstadosExpertisAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GridEstadosExpertis.AddSeparator()
        'Abrir Fichero Enviado
        GridEstadosExpertis.Actions.Add(Me.cnACCION_ABRIR_FICHERO_ENVIADO, AddressOf Me.AccionGridEstadosExpertisAbrirFicheroEnviado, ExpertisApp.GetIcon("xTareas.ico", Nothing))
        'Abrir Fichero Recibido
        GridEstadosExpertis.Actions.Add(Me.cnACCION_ABRIR_FICHERO_RECIBIDO, AddressOf Me.AccionGridEstadosExpertisAbrirFicheroRecibido, ExpertisApp.GetIcon("xTareas.ico", Nothing))

    End Sub

    ''' <summary>
    ''' Cargamos las acciones bajo las toolbars
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadFormActions()

        'Enviar Suministro Alta Vencimientos
        Me.FormActions.Add(cnACCION_ALTA_VENCIMIENTOS, AddressOf Me.AccionEnviarSuministroAltaVtosFacturas, ExpertisApp.GetIcon("element_new_after.ico", Nothing))
        'Enviar Consulta al SII (Hacienda)
        Me.FormActions.Add(cnACCION_CONSULTA_COBROS, AddressOf Me.AccionEnviarConsultaCobros, ExpertisApp.GetIcon("element_find.ico", Nothing))
        'Separador
        Me.AddSeparator()
        'Enviar Suministro Anulación Vencimientos
        Me.FormActions.Add(cnACCION_BAJA_VENCIMIENTOS, AddressOf Me.AccionEnviarSuministroAnulacionVtosFacturas, ExpertisApp.GetIcon("element_delete.ico", Nothing))
        'Separador
        Me.AddSeparator()
        'Ver Parámetros
        Me.FormActions.Add(General.cnACCION_PARAMETROS, AddressOf Me.AccionVerParametros, ExpertisApp.GetIcon("xPromocionesCurso.ico", Nothing))

    End Sub

#End Region

#Region "Carga de valores iniciales en el filtro"

    ''' <summary>
    ''' Defaults are the current year, expedición from FECHA_IMPLANTACION to today, and Situación
    ''' Valido. Because FilterCleared also calls this, clearing the filter returns to these values
    ''' rather than to an empty filter.
    ''' </summary>
    Protected Overridable Sub LoadInitValues()

        cmbEjercicio.Value = Year(Today())

        'Fecha de expedición de la factura La desde la ponemos a la de implantación
        clbFechaFacturaD.Value = SII_ETIQ_General.FECHA_IMPLANTACION

        'La hasta a hoy
        clbFechaFacturaH.Value = Today

        'Filtro de la factura
        'Factura Específica
        chkFacturaEspecifica.Checked = True
        'Vencimiento Específico
        chkVtoEspecifico.Checked = True
        'Estados
        'Situación
        cmbSituacion.Value = enumSIISituacion.Valido
        'Intervalo de facturas
        AdvIdFacturaD.Value = Nothing
        AdvIdFacturaH.Text = Nothing

    End Sub

#End Region

#End Region

#Region "Métodos para la actualización del grid"

    Protected Overridable Sub CICobrosEmitidos_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        LoadInitValues()
    End Sub

    Protected Overridable Sub CICobrosEmitidos_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        'Filtro base
        Dim fltBase As Filter

        fltBase = Me.ConstruirFiltroBase()

        ' An empty filter is not added, so with no criteria the query runs only on what e.Filter
        ' already holds.
        If fltBase IsNot Nothing AndAlso fltBase.Count > 0 Then e.Filter.Add(fltBase)

    End Sub

    ''' <summary>
    ''' Builds the conditions shared by the vencimientos grid and, with blnFiltroEstados True, by
    ''' the states grid. Both vSIICICobrosEmitidas and vSIICobrosCIExpertis must therefore expose
    ''' every column named here.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroBase(Optional ByVal blnFiltroEstados As Boolean = False) As Filter

        Dim flt As New Filter, filtro As Filter

        If Length(Me.cmbEjercicio.Value) > 0 Then
            flt.Add("Ejercicio", FilterOperator.Equal, Me.cmbEjercicio.Value)
        End If

        If Length(Me.cmbPeriodo.Value) > 0 Then
            flt.Add("Periodo", FilterOperator.Equal, Me.cmbPeriodo.Value, FilterType.Numeric)
        End If

        'Filtro de Números de la Factura
        'Facturas
        If Length(AdvIdFacturaD.Text) > 0 Then
            ' Both bounds are inclusive and independent. D = 100 and H = 250 give 100 <= NFactura
            ' <= 250, while only D = 100 gives NFactura >= 100. The bounds come from the typed
            ' text, compared as numbers.
            flt.Add("NFactura", FilterOperator.GreaterThanOrEqual, AdvIdFacturaD.Text, FilterType.Numeric)
        End If

        If Length(AdvIdFacturaH.Text) > 0 Then
            flt.Add("NFactura", FilterOperator.LessThanOrEqual, AdvIdFacturaH.Text, FilterType.Numeric)
        End If

        'Filtro del Cliente
        If Length(txtRazonSocial.Text) > 0 Then
            flt.Add(New LikeFilterItem("RazonSocial", txtRazonSocial.Text))
        End If

        'Filtro de Fechas de la Factura
        If Not IsDBNull(clbFechaFacturaD.Value) AndAlso Nz(clbFechaFacturaD.Value, Date.MinValue) <> Date.MinValue Then
            flt.Add("FechaExpedicionFacturaEmisor", FilterOperator.GreaterThanOrEqual, clbFechaFacturaD.Value, FilterType.Date)
        End If

        If Not IsDBNull(clbFechaFacturaH.Value) AndAlso Nz(clbFechaFacturaH.Value, Date.MinValue) <> Date.MinValue Then
            flt.Add("FechaExpedicionFacturaEmisor", FilterOperator.LessThanOrEqual, clbFechaFacturaH.Value, FilterType.Date)
        End If

        'Filtro del Tipo de Operación SII
        If Length(Me.cmbTipoOperacion.Value) > 0 Then
            flt.Add(New FilterItem("TipoOperacion", Me.cmbTipoOperacion.Value))
        End If

        ' Without blnFiltroEstados the Situación combo filters the Situacion column itself. For
        ' the states grid it is mapped onto EstadoRegistro below.
        If Not blnFiltroEstados Then

            'Filtro de la Situación
            If Length(Trim(cmbSituacion.Value)) > 0 Then
                flt.Add(New FilterItem("Situacion", Me.cmbSituacion.Value))
            End If

        Else

            'Filtro de filtrado de Estados
            If Length(Trim(cmbSituacion.Value)) > 0 Then

                'Filtro OR para el Ultimo
                If Me.cmbSituacion.Value = enumSIISituacion.Erroneo Then

                    ' Erroneo means EstadoRegistro = 0. The Or group holds a single item, so it
                    ' adds just that one condition.
                    filtro = New Filter(FilterUnionOperator.Or)
                    filtro.Add(New FilterItem("EstadoRegistro", 0))
                    flt.Add(filtro)

                ElseIf Me.cmbSituacion.Value = enumSIISituacion.Valido Then

                    ' Valido means any EstadoRegistro above 0. Any other Situación value adds no
                    ' condition to the states grid.
                    flt.Add(New FilterItem("EstadoRegistro", FilterOperator.GreaterThan, 0))

                End If

            End If

        End If

        Return flt

    End Function

#End Region

#Region "Métodos de las acciones de Opcodebooks"

    Protected Overridable Sub AccionEnviarConsultaCobros()

        General.AbrirConsultaSII("TabPageFacturasEmitidas")

    End Sub

    ''' <summary>
    ''' Sends the checked collections with InformacionPrevia. Unchecking and requerying happen
    ''' before the log opens, so the grid already shows the new states when the log appears.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroAltaVtosFacturas()

        Dim dt As DataTable
        Dim arrVencimientos As List(Of Integer)
        Dim objoogSIIServices As ServiciosSII

        Dim oResultado As LogProcess
        Dim frmLog As frmMostrarLog

        'Cargamos los vencimientos seleccionados
        If Me.CheckedRecordsCount > 0 Then
            dt = Me.CheckedRecords
            ' Distinct sends each IDCobro once even if it appears in several checked rows; for
            ' example, 7, 7, 9 become 7 and 9. A checked row without IDCobro makes CInt throw.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                'Establemos el Cursor
                Me.Cursor = Cursors.WaitCursor
                Try

                ''Obtenemos los avisos de cobro para generar el Suministro
                arrVencimientos = (From row As DataRow In dt.AsEnumerable() Select CInt(row("IDCobro"))).Distinct.ToList

                'Creamos el objeto de servicios de SII
                objoogSIIServices = New ServiciosSII

                'Generamos los informes y los enviamos
                oResultado = objoogSIIServices.SuministroCobrosEmitidos(enumSIITipoOperacion.InformacionPrevia, arrVencimientos.ToArray)

                'Quitamos todos los checks
                Me.UnCheckAllRecords()

                'Re ejecutar el query
                Me.Execute()

                Finally
                'Restablecemos el cursor
                Me.Cursor = Cursors.Default
                End Try

                ' A Nothing result opens no log. Otherwise the log lists both errors and created
                ' elements.
                If oResultado IsNot Nothing Then

                    frmLog = New frmMostrarLog
                    'Antes mostrabamos los resultados no exitosos. Ahora se mostrarán todos
                    frmLog.Abrir(oResultado.Errors, oResultado.CreatedElements, "", False)

                End If


            End If

        Else

            ' A positive checked count with an empty CheckedRecords table ends the action without
            ' any message.
            ExpertisApp.GenerateMessage("Debe seleccionar el/los cobro/s a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End If


    End Sub


    ''' <summary>
    ''' Same flow as the alta but with enumSIITipoOperacion.Baja. It also refreshes the states grid
    ''' explicitly after requerying.
    ''' </summary>
    Protected Overridable Sub AccionEnviarSuministroAnulacionVtosFacturas()

        Dim dt As DataTable
        Dim arrVencimientos As List(Of Integer)
        Dim objoogSIIServices As ServiciosSII

        Dim oResultado As LogProcess
        Dim frmLog As frmMostrarLog

        'Cargamos los vencimientos seleccionados
        If Me.CheckedRecordsCount > 0 Then
            dt = Me.CheckedRecords
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                'Establemos el Cursor
                Me.Cursor = Cursors.WaitCursor

                ''Obtenemos los avisos de cobro para generar el Suministro
                arrVencimientos = (From row As DataRow In dt.AsEnumerable() Select CInt(row("IDCobro"))).Distinct.ToList

                'Creamos el objeto de servicios de SII
                objoogSIIServices = New ServiciosSII

                'Generamos los informes y los enviamos
                oResultado = objoogSIIServices.SuministroCobrosEmitidos(enumSIITipoOperacion.Baja, arrVencimientos.ToArray)

                'Quitamos todos los checks
                Me.UnCheckAllRecords()

                'Re ejecutar el query
                Me.Execute()

                'Actualizamos los datos de los grids de estados
                Me.RefrescarGridsEstados()

                'Restablecemos el cursor
                Me.Cursor = Cursors.Default

                If oResultado IsNot Nothing Then

                    frmLog = New frmMostrarLog
                    'Antes mostrabamos los resultados no exitosos. Ahora se mostrarán todos
                    frmLog.Abrir(oResultado.Errors, oResultado.CreatedElements, "", False)

                End If

            End If

        Else

            ExpertisApp.GenerateMessage("Debe seleccionar el/los cobro/s a enviar.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End If

    End Sub

    Protected Overridable Sub AccionVerParametros()

        Dim blnOK As Boolean

        General.AccionParametrosSII(blnOK)

        ' Only when blnOK comes back True is the test-mode banner re-read. Otherwise it keeps the
        ' state set in Load.
        If blnOK Then

            'Hacienda funcionará en un entorno diferente al real
            'Informamos de ellos
            Dim oParam As New SIIParametro
            pnlModoPruebas.Visible = oParam.SIIModoPruebas()

        End If

    End Sub

    Protected Overridable Sub AccionGridVencimientosAbrirCliente()

        Const cnMNTCliente As String = "MCLIENTE"

        Dim numIdCliente As String

        If Length(Me.GridVencimientos.GetValue("IDCliente")) > 0 Then

            numIdCliente = Me.GridVencimientos.GetValue("IDCliente")

            'Cerramos el mantenimiento si estaba abierto
            If ExpertisApp.IsFormOpen(cnMNTCliente) Then
                ' Closing an open MCLIENTE first makes OpenForm start it again with this row's
                ' customer filter.
                ExpertisApp.CloseForm(cnMNTCliente)
            End If

            ExpertisApp.OpenForm(cnMNTCliente, New FilterItem("IDCliente", numIdCliente), Nothing, Nothing)

        End If


    End Sub

    Protected Overridable Sub AccionGridVencimientosAbrirFactura()

        Const cnMNTFactura As String = "MFACTV"

        Dim numIdFactura As Integer

        If Nz(GridVencimientos.GetValue("IDFactura"), Nothing) > 0 Then

            numIdFactura = Me.GridVencimientos.GetValue("IDFactura")

            'Cerramos el mantenimiento si estaba abierto
            If ExpertisApp.IsFormOpen(cnMNTFactura) Then
                ExpertisApp.CloseForm(cnMNTFactura)
            End If

            ExpertisApp.OpenForm(cnMNTFactura, New FilterItem("IDFactura", numIdFactura), Nothing, Nothing)

        End If

    End Sub

    Protected Overridable Sub AccionGridVencimientosVisualizarDatosAlta()

        Dim numVencimiento As Integer

        If Nz(GridVencimientos.GetValue("IDCobro"), Nothing) > 0 Then

            numVencimiento = Me.GridVencimientos.GetValue("IDCobro")

            General.VisualizarDatosAlta(numVencimiento, enumSIIServicios.Cobros)

        End If

    End Sub

    Protected Overridable Sub AccionGridVencimientosVisualizarDatosAnulacion()

        Dim numVencimiento As Integer

        If Nz(GridVencimientos.GetValue("IDCobro"), Nothing) > 0 Then

            numVencimiento = Me.GridVencimientos.GetValue("IDCobro")

            General.VisualizarDatosAnulacion(numVencimiento, enumSIIServicios.Cobros)

        End If

    End Sub

    Protected Overridable Sub AccionGridEstadosExpertisAbrirFactura()

        Const cnMNTFactura As String = "MFACTV"

        Dim numIdFactura As Integer

        If Nz(GridEstadosExpertis.GetValue("IDFactura"), Nothing) > 0 Then

            numIdFactura = Me.GridEstadosExpertis.GetValue("IDFactura")

            'Cerramos el mantenimiento si estaba abierto
            If ExpertisApp.IsFormOpen(cnMNTFactura) Then
                ' As in the vencimientos grid, any open MFACTV is closed before it is opened on
                ' this row's invoice.
                ExpertisApp.CloseForm(cnMNTFactura)
            End If

            ExpertisApp.OpenForm(cnMNTFactura, New FilterItem("IDFactura", numIdFactura), Nothing, Nothing)

        End If

    End Sub

    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroEnviado()

        Dim pi As ProcessStartInfo

        'Se abre el fichero enviado
        If Length(Me.GridEstadosExpertis.GetValue("FicheroEnviado")) > 0 Then

            ' The stored path is started with its associated program, maximized. An empty path
            ' does nothing.
            pi = New ProcessStartInfo(Me.GridEstadosExpertis.GetValue("FicheroEnviado"))
            pi.WindowStyle = ProcessWindowStyle.Maximized

            System.Diagnostics.Process.Start(pi)

        End If

    End Sub

    Protected Overridable Sub AccionGridEstadosExpertisAbrirFicheroRecibido()

        Dim pi As ProcessStartInfo

        'Se abre el fichero recibido
        If Length(Me.GridEstadosExpertis.GetValue("FicheroRecibido")) > 0 Then

            pi = New ProcessStartInfo(Me.GridEstadosExpertis.GetValue("FicheroRecibido"))
            pi.WindowStyle = ProcessWindowStyle.Maximized

            System.Diagnostics.Process.Start(pi)

        End If

    End Sub

#End Region

#Region "Refrescar Tabs"

    ''' <summary>
    ''' Runs on every filter change, on row moves in GridVencimientos and on tab switches. It is
    ''' also called directly after an anulación. Each run requeries the states grid with the current
    ''' filters and the selected vencimiento.
    ''' </summary>
    Protected Overridable Sub RefrescarGridsEstados() Handles cmbSituacion.ValueChanged, cmbTipoOperacion.ValueChanged, _
        AdvIdFacturaH.Validated, AdvIdFacturaD.Validated, clbFechaFacturaH.ValueChanged, clbFechaFacturaD.ValueChanged, _
        chkFacturaEspecifica.CheckedChanged, clbFechaEnvioH.ValueChanged, clbFechaEnvioD.ValueChanged, _
        txtRazonSocial.TextChanged, cmbPeriodo.ValueChanged, cmbEjercicio.ValueChanged, _
        GridVencimientos.SelectionChanged, TabEstados.SelectedTabChanged, chkVtoEspecifico.CheckedChanged

        Dim flt As Filter, fltCB As Filter

        Dim strTabKey As String

        'Si es el primer pintado del formulario, no se hace nada
        If mblnLoaded Then

            '***************************************************************************************************
            'Refrescamos los Estados
            'Obtenemos la key del Tab activo
            strTabKey = Me.TabEstados.SelectedTab.Key

            Select Case strTabKey

                Case Me.TabPageEstadosExpertis.Key

                    'Cancelamos los datos pendientes
                    Me.GridEstadosExpertis.CancelData()

                    flt = New Filter

                    'Tratamos los filtros por campos con distintos tipos de dato
                    'Condiciones Básicas
                    fltCB = Me.ConstruirFiltroBase(True)

                    If Not fltCB Is Nothing AndAlso fltCB.Count > 0 Then
                        flt.Add(fltCB)
                    End If

                    'Factura Específica
                    If Me.chkFacturaEspecifica.Checked Then
                        ' With no rows, or no invoice on the selected row, NoRowsFilterItem keeps
                        ' the states grid empty. Otherwise the invoice condition would be dropped
                        ' and every invoice's states would be listed.
                        If Me.GridVencimientos.RecordCount > 0 AndAlso Nz(Me.GridVencimientos.Value("IDFactura"), Nothing) <> 0 Then
                            flt.Add(New FilterItem("IDFactura", Me.GridVencimientos.Value("IDFactura")))
                        Else
                            flt.Add(New NoRowsFilterItem)
                        End If
                    End If

                    'Vencimiento
                    If Me.chkVtoEspecifico.Checked Then
                        If Me.GridVencimientos.RecordCount > 0 AndAlso Not Me.GridVencimientos.Value("IDCobro") Is Nothing Then
                            ' The states view keys the collection as IDVencimiento, and the
                            ' selected row's IDCobro is matched against it.
                            flt.Add(New FilterItem("IDVencimiento", Me.GridVencimientos.Value("IDCobro")))
                        Else
                            ' Same rule as for the invoice: no selected collection, no states.
                            flt.Add(New NoRowsFilterItem)
                        End If
                    End If

                    'Fecha de Envio
                    If Nz(Me.clbFechaEnvioD.Value, Nothing) <> Date.MinValue Then _
                        flt.Add(New FilterItem("FechaEnvio", FilterOperator.GreaterThanOrEqual, Me.clbFechaEnvioD.Value))

                    ' For both ends of the FechaEnvio range, a calendar value equal to
                    ' Date.MinValue adds no bound.
                    If Nz(Me.clbFechaEnvioH.Value, Nothing) <> Date.MinValue Then _
                        flt.Add(New FilterItem("FechaEnvio", FilterOperator.LessThanOrEqual, Me.clbFechaEnvioH.Value))



                    'Consultamos los estados
                    Me.GridEstadosExpertis.ReQuery(flt)

                    'Marcamos la primera fila
                    If Me.GridEstadosExpertis.RecordCount > 0 Then Me.GridEstadosExpertis.Row = 0

                Case Me.TabPageEstadosSII.Key

            End Select

        End If

    End Sub

#End Region

#Region "Tratamiento de los Grids de Estados"

    Protected Overridable Sub GridEstadosExpertis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstadosExpertis.Click

        Dim cc As GridEXColumn, frm As FormularioTexto
        Dim strCampo As String, strTexto As String
        Dim dt As DataTable

        cc = Me.GridEstadosExpertis.ColumnFromPoint

        'Aquí se trabaja con un datatable de cada combo del grid, en todas las operaciones
        If Not cc Is Nothing Then

            ' Only clicks on a cell or a column header go on. Clicks on any other area of the grid
            ' do nothing.
            Select Case Me.GridEstadosExpertis.HitTest
                Case GridArea.Cell, GridArea.Column
                Case Else
                    Exit Sub
            End Select

            strCampo = cc.Key

            Select Case strCampo
                    'Campos combo
                Case "EstadoEnvio", "EstadoRegistro"

                    'Obtenemos el datatable asociado al combo
                    dt = Me.GridEstadosExpertis.Columns(cc.Key).DropDown.DataSource

                    'Obtenemos el campo del desplegable con el valor de Código de la última lista agregada
                    'El valor del código que se asocia a un caracter de estado
                    If Not dt Is Nothing AndAlso Not IsDBNull(Me.GridEstadosExpertis.GetValue(cc.Key)) Then
                        ' The cell holds the SIIValorEnum, not the IDCodigo, and the first
                        ' matching row gives the text shown. No match or an empty description
                        ' shows nothing.
                        strTexto = (From est As DataRow In dt Where Not est.IsNull("SIIValorEnum") AndAlso est("SIIValorEnum") = Me.GridEstadosExpertis.GetValue(cc.Key) Select est("DescCodigo")).FirstOrDefault
                    End If

                    'Transmitimos los datos recuperados de la Base de Datos con el texto explicativo
                    'del último error que se ha dado al formulario de visualización
                    If Length(strTexto) > 0 Then
                        frm = New FormularioTexto()
                        frm.Texto = strTexto
                        frm.SoloLectura = True
                        frm.ShowDialog()
                    End If

                Case "DescripcionError", "IconoError"

                    General.MostrarTextoError(Me.GridEstadosExpertis)

            End Select

        End If

    End Sub

    Protected Overridable Sub GridEstadosSII_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstadosSII.Click

        Dim cc As GridEXColumn, strCampo As String

        cc = Me.GridEstadosSII.ColumnFromPoint

        'Aquí se trabaja con un datatable de cada combo del grid, en todas las operaciones
        If Not cc Is Nothing Then
            Select Case Me.GridEstadosSII.HitTest
                Case GridArea.Cell, GridArea.Column
                Case Else
                    Exit Sub
            End Select

            strCampo = cc.Key

            Select Case strCampo

                Case "DescripcionError", "IconoError"

                    General.MostrarTextoError(Me.GridEstadosSII)

            End Select

        End If

    End Sub

    Protected Overridable Sub GridsEstados_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEstadosExpertis.FormattingRow, GridEstadosSII.FormattingRow
        'Aplica formato al grid
        General.AplicarFormatoError(sender, e)
    End Sub
#End Region

#Region "Actualizamos los datos de los grids de estados al seleccionar el tab"

    ''' <summary>
    ''' The envío dates and the two check boxes are used only in the Expertis branch of
    ''' RefrescarGridsEstados, so they are hidden on the SII tab.
    ''' </summary>
    Protected Overridable Sub TabEstados_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabEstados.SelectedTabChanged

        Dim strTabKey As String

        'Obtenemos la key del Tab activo
        strTabKey = Me.TabEstados.SelectedTab.Key

        Select Case strTabKey

            Case Me.TabPageEstadosExpertis.Key

                'Actualizamos los datos de los grids de estados
                Me.RefrescarGridsEstados()

                Me.FraFiltrosEstados.Visible = True

            Case Me.TabPageEstadosSII.Key

                Me.FraFiltrosEstados.Visible = False

        End Select

    End Sub

#End Region

End Class
