' Runs a stock-balance query screen. On load it sets the test-mode panel, adds a parameters
' toolbar action, and fills the key combo, the NIF box and the SYNOLOR combo before preselecting a
' lone SYNOLOR. When a query runs, the on-screen criteria go into a DataConsultaExistencias for
' ConsultaExistencias.Consultar, and the returned rows are bound to the grid. Any log from the
' result is then shown in frmMostrarLog.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business

Partial Public Class CIBdgSilicieConsultaExistencias

#Region "ERP data"

    Protected Overridable  Sub LoadErpData()
        pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas()
    End Sub

    Protected Overridable  Sub LoadToolbarActions()
        Me.FormActions.Add("Ver Parámetros", AddressOf AccionVerParametros, ExpertisApp.GetIcon("xPromocionesCurso.ico", Nothing))
    End Sub

    ''' <summary>
    ''' The test-mode panel is refreshed only when the dialog closes with OK and reports a test-mode
    ''' change, so cancelling leaves it as it was.
    ''' </summary>
    Protected Overridable  Sub AccionVerParametros()
        Dim frmParam As New frmParametros()
        If (frmParam.AbrirFormulario() = DialogResult.OK) Then
            If (frmParam.CambioEnModoPruebas) Then
                pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas()
            End If
        End If
    End Sub

#End Region

#Region "Métodos 'CARGAR'"

    Protected Overridable  Sub LoadListasCodigos()
        Dim bdgSilicieCodigos As New BdgSilicieListaCodigosLinea

        ' A new, empty Filter asks for every code-list line.
        Dim dtLista As DataTable = bdgSilicieCodigos.Filter(New Filter, Nothing, Nothing)

        ' With no rows, cboClave keeps whatever data source it already had instead of receiving an
        ' empty list.
        If dtLista.Rows.Count = 0 Then
            Exit Sub
        End If

        Me.cboClave.DataSource = GeneralSilicie.LoadLista(dtLista, SilicieListaCodigos.Clave)
    End Sub

    Protected Overridable  Sub LoadNifEstablecimiento()
        ' The company's CIF is read through ExecuteTask with no argument and fills the NIF box.
        Me.txtNif.Text = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieGeneral.GetCifDatosEmpresa, Nothing)
    End Sub

    Protected Overridable  Sub LoadSynolorEstablecimiento()
        ' LoadInitFilterCriteria later counts this table's rows to decide whether to preselect.
        Me.cboSynolor.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgSilicieGeneral.GetCaes, Nothing)
    End Sub

#End Region

#Region "Métodos 'CONSTRUIR'"

    Protected Overridable  Sub LoadInitFilterCriteria()
        ' The SYNOLOR is preselected only when exactly one exists. With none or several, the user must
        ' pick one.
        If (Not Me.cboSynolor.DataSource Is Nothing _
                    AndAlso CType(Me.cboSynolor.DataSource, DataTable).Rows.Count = 1) Then
            Me.cboSynolor.SelectedIndex = 0
        End If
    End Sub

    Protected Overridable  Function ConstruirFiltro() As DataConsultaExistencias
        Dim dtaFilter As New DataConsultaExistencias

        ' The NIF and SYNOLOR are always sent, while the remaining criteria are set only when the user
        ' filled them in.
        dtaFilter.Nifees = Me.txtNif.Text
        dtaFilter.Caees = CStr(Me.cboSynolor.Value)

        ' A zero Length counts as False, so an empty or unset field leaves the filter property
        ' untouched.
        If Length(Me.cboEpigrafe.Value) Then
            dtaFilter.Epigrafe = CStr(Me.cboEpigrafe.Value)
        End If

        If Length(Me.cboCodigoEpigrafe.Value) Then
            dtaFilter.CodigoEpigrafe = CStr(Me.cboCodigoEpigrafe.Value)
        End If

        If Length(Me.txtCodigoNC.Text) Then
            dtaFilter.CodigoNC = Me.txtCodigoNC.Text
        End If

        If Length(Me.cboClave.Value) Then
            dtaFilter.Clave = CStr(Me.cboClave.Value)
        End If

        If Length(Me.txtRefProducto.Text) Then
            dtaFilter.RefProducto = Me.txtRefProducto.Text
        End If

        If Length(Me.txtDescripcionProducto.Text) Then
            dtaFilter.DescripcionProducto = Me.txtDescripcionProducto.Text
        End If

        If Length(Me.txtUnidad.Text) Then
            dtaFilter.Unidad = Me.txtUnidad.Text
        End If

        If Length(Me.txtUltimoAsientoAct.Text) Then
            dtaFilter.UltimoAsientoActualizacion = Me.txtUltimoAsientoAct.Text
        End If

        ' The two dates are checked separately, so either end of the range may stay open.
        If Length(Me.clbFechaMovimientoDesde.Value) Then
            dtaFilter.FechaActualizacionDesde = Me.clbFechaMovimientoDesde.Value
        End If

        If Length(Me.clbFechaMovimientoHasta.Value) Then
            dtaFilter.FechaActualizacionHasta = Me.clbFechaMovimientoHasta.Value
        End If

        Return dtaFilter
    End Function

#End Region

    Protected Overridable  Sub CIBdgSilicieConsulta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Leaving early in the designer keeps data and service calls from running at design time.
        If Me.DesignMode Then
            Exit Sub
        End If

        ' The label is formatted first, and LoadErpData then decides whether its panel is visible.
        GeneralSilicie.FormatearEntornoPruebas(Me.lblModoPruebas)
        LoadErpData()
        LoadToolbarActions()
        LoadListasCodigos()
        LoadNifEstablecimiento()
        LoadSynolorEstablecimiento()
        ' This must run after LoadSynolorEstablecimiento because it reads the SYNOLOR data source.
        LoadInitFilterCriteria()
    End Sub

    Protected Overridable  Sub CIBdgSilicieConsultaExistencias_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Clearing the filter would drop the single SYNOLOR, so it is selected again here.
        LoadInitFilterCriteria()
    End Sub

    Protected Overridable  Sub CIBdgSilicieConsulta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The filter is built before the Try, so the error message below covers only the query
        ' call.
        Dim dtaFiltro As DataConsultaExistencias = ConstruirFiltro()

        ' The log starts as an empty LogProcess and is replaced only when the result carries one,
        ' so the check below always passes and the log window opens after every query, even when
        ' it failed.
        Dim log As New LogProcess

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim dtaResult As DataConsultaResult = ConsultaExistencias.Consultar(dtaFiltro)
            ' If the result or its data is Nothing, the grid keeps the rows it already showed.
            If Not dtaResult Is Nothing Then
                If Not dtaResult.DatosResultado Is Nothing Then
                    Me.Grid.DataSource = dtaResult.DatosResultado
                End If

                If Not dtaResult.Log Is Nothing Then
                    log = dtaResult.Log
                End If
            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The cursor is reset in Finally, so a failed query does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
        End Try

        If (Not log Is Nothing) Then
            Dim frmMostrarLog As New frmMostrarLog
            frmMostrarLog.Abrir(log.Errors, log.CreatedElements, "")
        End If
    End Sub
End Class
