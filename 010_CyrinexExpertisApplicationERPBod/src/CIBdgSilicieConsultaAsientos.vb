' A query screen for SILICIE accounting entries. On load it fills the filter controls: the code
' lists, the default model, the company NIF, the SYNOLOR list and cleared criteria. Running a
' query validates the mandatory fields, builds a DataConsultaAsientos filter and sends it to the
' query of the tax family given by the selected model's IDClasificacionModelo. The result is bound
' to that family's grid, and then the process log is shown. The same classification value drives
' GetDatosConsulta, SetGridData and ConfigVisibleGrid, so the query that runs, the grid that is
' filled and the tab that is shown stay in step.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.General


Public Class CIBdgSilicieConsultaAsientos

#Region " Codigo Generado por el Diseñador de Windows Forms "

    Protected Overridable Sub LoadErpData()
        ' The test-mode panel shows whatever GeneralSilicie.EntornoPruebas reports when the form
        ' loads. AccionVerParametros re-reads it after the parameters change.
        Me.pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas()
    End Sub

#End Region

#Region "UI"
    Protected Overridable Sub LoadToolbarActions()
        ' Adds a toolbar entry that opens the parameters dialog through AccionVerParametros.
        FormActions.Add("Ver Parámetros", AddressOf AccionVerParametros, ExpertisApp.GetIcon("xPromocionesCurso.ico", Nothing))
    End Sub
    Protected Overridable Sub AccionVerParametros()
        Dim frmPar As New frmParametros
        ' The panel is refreshed only when the dialog closes with OK and reports a change to test
        ' mode. Cancelling leaves it as it was.
        If frmPar.AbrirFormulario() = System.Windows.Forms.DialogResult.OK Then
            If frmPar.CambioEnModoPruebas Then
                Me.pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas()
            End If
        End If
    End Sub
    Protected Overridable Sub LoadListasCodigos()
        ' The code lines are read once with an empty filter. The three combos below each take
        ' their own subset of this one table, chosen by list code.
        Dim dt As DataTable = (New BdgSilicieListaCodigosLinea).Filter(New Filter(), Nothing, Nothing)
        ' With no rows, the three combos are left without a DataSource.
        If dt.Rows.Count <> 0 Then
            Me.cboTipoMovimiento.DataSource = GeneralSilicie.LoadLista(dt, SilicieListaCodigos.codigoMovimiento)
            Me.cboTipoAsiento.DataSource = GeneralSilicie.LoadLista(dt, SilicieListaCodigos.codigoAsiento)
            Me.cboClave.DataSource = GeneralSilicie.LoadLista(dt, SilicieListaCodigos.Clave)
        End If
    End Sub
    Protected Overridable Sub LoadModeloPredeterminado()
        Me.advIDModelo.Value = GeneralSilicie.ModeloPredeterminado()
    End Sub
    Protected Overridable Sub LoadNifEstablecimiento()
        ' Gets the company CIF through ExecuteTask with no argument and places it in the NIF box,
        ' which DatosObligatoriosIndicados later requires.
        Me.txtNif.Text = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieGeneral.GetCifDatosEmpresa, Nothing)
    End Sub
    Protected Overridable Sub LoadSynolorEstablecimiento()
        ' The DataTable bound here is what LoadInitFilterCriteria counts to decide on preselecting
        ' a SYNOLOR.
        Me.cboSynolor.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgSilicieGeneral.GetCaes, Nothing)
    End Sub
    Protected Overridable Sub LoadInitFilterCriteria()
        ' The SYNOLOR is preselected only when there is exactly one. With several, the user must
        ' choose, and DatosObligatoriosIndicados blocks the query until then.
        If Not Me.cboSynolor.DataSource Is Nothing AndAlso DirectCast(Me.cboSynolor.DataSource, DataTable).Rows.Count = 1 Then
            Me.cboSynolor.SelectedIndex = 0
        End If
        ' Setting DBNull.Value leaves both ends of each date range empty. ConstruirFiltro then
        ' copies only the ends the user fills in.
        Me.clbFechaMovimientoDesde.Value = DBNull.Value
        Me.clbFechaMovimientoHasta.Value = DBNull.Value
        Me.clbFechaPresentacionDesde.Value = DBNull.Value
        Me.clbFechaPresentacionHasta.Value = DBNull.Value
        Me.clbFechaRegistroDesde.Value = DBNull.Value
        Me.clbFechaRegistroHasta.Value = DBNull.Value
        Me.txtRefProducto.Text = String.Empty
        Me.txtNumAsiento.Text = String.Empty
        ' Setting SelectedIndex to -1 clears the selection in each combo without unbinding its
        ' list.
        Me.cboEpigrafe.SelectedIndex = -1
        Me.cboCodigoEpigrafe.SelectedIndex = -1
        Me.cboClave.SelectedIndex = -1
        Me.txtCodigoNC.Text = String.Empty
        Me.cboTipoMovimiento.SelectedIndex = -1
        Me.txtNumJustificante.Text = String.Empty
        Me.txtNumRefInterno.Text = String.Empty
        Me.cboTipoAsiento.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Checks run in the order NIF, SYNOLOR, Model, and focus moves to the first missing one. When a
    ''' check fails, no Return is reached and the function yields the default False.
    ''' </summary>
    Protected Overridable Function DatosObligatoriosIndicados() As Boolean
        ' A zero Length counts as missing. The message and the focus change tell the user which
        ' field to fill first.
        If Length(Me.txtNif.Text) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario especificar el NIF.")
            Me.txtNif.Focus()
        ElseIf Me.cboSynolor.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un SYNOLOR")
            Me.cboSynolor.Focus()
        ElseIf Length(Me.advIDModelo.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario especificar el Modelo.")
            Me.advIDModelo.Focus()
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Optional criteria are copied only when non-empty, so blank fields do not restrict the query.
    ''' NIF and SYNOLOR are always set because validation has already required them.
    ''' </summary>
    Protected Overridable Function ConstruirFiltro() As DataConsultaAsientos
        Dim datosFiltro As New DataConsultaAsientos
        ' cboSynolor.Value is the value of the selected SYNOLOR row. Validation has already made
        ' sure a row is selected.
        datosFiltro.Nifees = Me.txtNif.Text
        datosFiltro.Caees = Me.cboSynolor.Value
        If Length(Me.cboEpigrafe.Value) <> 0 Then datosFiltro.Epigrafe = Me.cboEpigrafe.Value
        If Length(Me.cboCodigoEpigrafe.Value) <> 0 Then datosFiltro.CodigoEpigrafe = Me.cboCodigoEpigrafe.Value
        If Length(Me.cboClave.Value) <> 0 Then datosFiltro.Clave = Me.cboClave.Value
        If Length(Me.txtCodigoNC.Text) <> 0 Then datosFiltro.CodigoNC = Me.txtCodigoNC.Text
        If Length(Me.txtRefProducto.Text) <> 0 Then datosFiltro.RefProducto = Me.txtRefProducto.Text
        If Length(Me.cboTipoMovimiento.Value) <> 0 Then datosFiltro.TipoMovimiento = Me.cboTipoMovimiento.Value
        If Length(Me.txtNumJustificante.Text) <> 0 Then datosFiltro.NumJustificante = Me.txtNumJustificante.Text
        If Length(Me.txtNumAsiento.Text) <> 0 Then datosFiltro.NumeroAsiento = Me.txtNumAsiento.Text
        If Length(Me.txtNumRefInterno.Text) <> 0 Then datosFiltro.NumReferenciaInterno = Me.txtNumRefInterno.Text
        If Length(Me.cboTipoAsiento.Value) <> 0 Then datosFiltro.TipoAsiento = Me.cboTipoAsiento.Value
        ' Each end of a date range is copied on its own, so the filter may carry only a Desde or
        ' only a Hasta.
        If Length(Me.clbFechaMovimientoDesde.Value) <> 0 Then datosFiltro.FechaMovimientoDesde = Me.clbFechaMovimientoDesde.Value
        If Length(Me.clbFechaMovimientoHasta.Value) <> 0 Then datosFiltro.FechaMovimientoHasta = Me.clbFechaMovimientoHasta.Value
        If Length(Me.clbFechaRegistroDesde.Value) <> 0 Then datosFiltro.FechaRegistroDesde = Me.clbFechaRegistroDesde.Value
        If Length(Me.clbFechaRegistroHasta.Value) <> 0 Then datosFiltro.FechaRegistroHasta = Me.clbFechaRegistroHasta.Value
        If Length(Me.clbFechaPresentacionDesde.Value) <> 0 Then datosFiltro.FechaPresentacionDesde = Me.clbFechaPresentacionDesde.Value
        If Length(Me.clbFechaPresentacionHasta.Value) <> 0 Then datosFiltro.FechaPresentacionHasta = Me.clbFechaPresentacionHasta.Value
        Return datosFiltro
    End Function
    ''' <summary>
    ''' Sends the filter to the query of the selected model's tax family. If the classification
    ''' matches none of the four cases, Nothing is returned, and the caller then binds no data.
    ''' </summary>
    Protected Overridable Function GetDatosConsulta(ByVal datosFiltro As DataConsultaAsientos) As DataConsultaResult
        Dim datosResultado As DataConsultaResult = Nothing
        ' Reads the classification from the selected model row. It must convert to Integer to be
        ' compared with enumBdgClasificacionModelo.
        Select Case CInt(Me.advIDModelo.SelectedRow()("IDClasificacionModelo"))
            Case enumBdgClasificacionModelo.Alcohol
                datosResultado = ImpuestosAlcohol.ConsultaAsientoContable(datosFiltro)
            Case enumBdgClasificacionModelo.Almacenes
                datosResultado = ImpuestosAlmacenes.ConsultaAsientoContable(datosFiltro)
            Case enumBdgClasificacionModelo.Hidrocarburos
                datosResultado = ImpuestosHidrocarburos.ConsultaAsientoContable(datosFiltro)
            Case enumBdgClasificacionModelo.Tabaco
                datosResultado = ImpuestosTabaco.ConsultaAsientoContable(datosFiltro)
        End Select
        Return datosResultado
    End Function
    ''' <summary>
    ''' Uses the same switch as GetDatosConsulta, so the rows land in the grid of the family that
    ''' produced them. The grids of the other families keep their earlier data.
    ''' </summary>
    Protected Overridable Sub SetGridData(ByVal datosResultado As DataTable)
        Select Case CInt(Me.advIDModelo.SelectedRow()("IDClasificacionModelo"))
            Case enumBdgClasificacionModelo.Alcohol
                Me.grdAlcohol.DataSource = datosResultado
            Case enumBdgClasificacionModelo.Almacenes
                Me.grdAlmacen.DataSource = datosResultado
            Case enumBdgClasificacionModelo.Hidrocarburos
                Me.grdHidrocarburo.DataSource = datosResultado
            Case enumBdgClasificacionModelo.Tabaco
                Me.grdTabaco.DataSource = datosResultado
        End Select
    End Sub
    ''' <summary>
    ''' For each known classification, exactly one of the four tabs is left visible, and its grid is
    ''' passed to SetCIPrimaryObject. For any other value, the tabs stay as they were.
    ''' </summary>
    Protected Overridable Sub ConfigVisibleGrid()
        Select Case CInt(Me.advIDModelo.SelectedRow()("IDClasificacionModelo"))
            Case enumBdgClasificacionModelo.Alcohol
                Me.tabPageAlcohol.TabVisible = True
                Me.tabPageAlmacen.TabVisible = False
                Me.tabPageHidrocarburo.TabVisible = False
                Me.tabPageTabaco.TabVisible = False
                SetCIPrimaryObject(Me.grdAlcohol, False)
            Case enumBdgClasificacionModelo.Almacenes
                Me.tabPageAlcohol.TabVisible = False
                Me.tabPageAlmacen.TabVisible = True
                Me.tabPageHidrocarburo.TabVisible = False
                Me.tabPageTabaco.TabVisible = False
                SetCIPrimaryObject(Me.grdAlmacen, False)
            Case enumBdgClasificacionModelo.Hidrocarburos
                Me.tabPageAlcohol.TabVisible = False
                Me.tabPageAlmacen.TabVisible = False
                Me.tabPageHidrocarburo.TabVisible = True
                Me.tabPageTabaco.TabVisible = False
                SetCIPrimaryObject(Me.grdHidrocarburo, False)
            Case enumBdgClasificacionModelo.Tabaco
                Me.tabPageAlcohol.TabVisible = False
                Me.tabPageAlmacen.TabVisible = False
                Me.tabPageHidrocarburo.TabVisible = False
                Me.tabPageTabaco.TabVisible = True
                SetCIPrimaryObject(Me.grdTabaco, False)
        End Select
    End Sub

#End Region

#Region "Handle Base Form Events"
    ''' <summary>
    ''' Order matters here: LoadSynolorEstablecimiento must run before LoadInitFilterCriteria, which
    ''' reads cboSynolor.DataSource to pick the only SYNOLOR automatically.
    ''' </summary>
    Protected Overridable Sub CIBdgSilicieConsulta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runtime loading is skipped in the designer, where data calls are not wanted.
        If Not Me.DesignMode Then
            ' Formats the test-mode label before LoadErpData decides whether its panel is visible.
            GeneralSilicie.FormatearEntornoPruebas(Me.lblModoPruebas)

            LoadErpData()
            LoadToolbarActions()
            LoadListasCodigos()
            LoadModeloPredeterminado()
            LoadNifEstablecimiento()
            LoadSynolorEstablecimiento()
            LoadInitFilterCriteria()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the filter resets the optional criteria and reapplies the single-SYNOLOR preselection.
    ''' The NIF and the model are not cleared.
    ''' </summary>
    Protected Overridable Sub CIBdgSilicieConsultaAsientos_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Only the criteria and the SYNOLOR preselection are reset. The bound lists are left as
        ' they are.
        LoadInitFilterCriteria()
    End Sub
    Protected Overridable Sub CIBdgSilicieConsulta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' If validation fails, the handler stops here. The user has already seen the message and
        ' has the focus on the missing field.
        If DatosObligatoriosIndicados() Then
            Dim datosFiltro As DataConsultaAsientos = ConstruirFiltro()
            ' The log starts as a new LogProcess and is replaced only by a non-null result log. So
            ' it is never Nothing at the check below, and the log window opens after every
            ' validated query, even one that threw.
            Dim log As New LogProcess
            Try
                ' The wait cursor is restored in Finally, so it resets after an exception as well.
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Dim datosResultado As DataConsultaResult = GetDatosConsulta(datosFiltro)
                If Not datosResultado Is Nothing Then
                    ' The result and its log are checked separately. A result may carry rows
                    ' without a log, or a log without rows.
                    If Not datosResultado.DatosResultado Is Nothing Then SetGridData(datosResultado.DatosResultado)
                    If Not datosResultado.Log Is Nothing Then log = datosResultado.Log
                End If
            Catch ex As Exception
                ' The exception is shown as an error message. Execution then goes on, and the log
                ' window still opens with whatever log was held.
                ExpertisApp.GenerateMessage(ex.Message, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
            If Not log Is Nothing Then
                Dim frmMostrarLog As New frmMostrarLog
                ' Passes the log's errors and created elements to the log window, with an empty
                ' string as the third argument.
                frmMostrarLog.Abrir(log.Errors, log.CreatedElements, "")
            End If
        End If
    End Sub
    Protected Overridable Sub advIDModelo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDModelo.SelectionChanged
        ' Changing the model switches the visible tab and primary grid at once, before any query
        ' runs, so the user sees the grid the next query will fill.
        ConfigVisibleGrid()
    End Sub
#End Region

End Class
