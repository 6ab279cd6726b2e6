' Drives the actions and navigation events of the MntoObras maintenance form (Option Compare Text
' makes this file's string comparisons case-insensitive). Most actions read the row under the
' cursor of GridTrabajos or another grid and pass its IDs to ObrasGeneral, to a dialog or to a
' business task run through ExpertisApp.ExecuteTask. Navigation runs in two steps: Navigating sets
' blnPintarTrabajos from the move type and clears blnRecordStateChanged, then Navigated reloads
' the jobs, resets the form state and refreshes the tabs. dtTrabajos and drTrabajos are shared by
' all of these methods: GetTrabajos fills them and many actions read or replace drTrabajos.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoObras
    Inherits SimpleMnto

#Region " Controles del formulario "
    ''' <summary>
    ''' Jobs grid; nearly every action in this file reads its current row for IDTrabajo, IDActivo,
    ''' type codes or totals.
    ''' </summary>
    Public WithEvents GridTrabajos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridCertificacionTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' Checked again on every navigation, so each record opens with this currency option selected.
    ''' </summary>
    Public WithEvents rbtMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
#End Region



#Region " Acciones "

    ''' <summary>
    ''' Asks for a file and turns its XML into articles, structures, characteristics and documents
    ''' on the business side. It then tries to generate a work from the root article and, if a work
    ''' number comes back, opens MGEO filtered to that IDObra.
    ''' </summary>
    Protected Overridable Sub AccionIncorporarFicheroXMLSolid()
        Dim frm As New OpenFileDialog()
        If frm.ShowDialog() = DialogResult.OK Then
            Dim docActaRecepcion As New System.Xml.XmlDocument()
            ' With no resolver, Load does not fetch any external resource the file refers to.
            docActaRecepcion.XmlResolver = Nothing
            docActaRecepcion.Load(frm.FileName)
            ' The document goes to the task as OuterXml text, and the parsed result supplies the
            ' five collections used to build DataCrearArticulos.
            Dim fich As Integracion.DataFicheroSolid = ExpertisApp.ExecuteTask(Of String, Integracion.DataFicheroSolid)(AddressOf Integracion.CrearArticulosEstructurasXML, docActaRecepcion.OuterXml)
            Dim d As New Integracion.DataCrearArticulos(fich.Articulos, fich.ArticuloEstructura, fich.Caracteristicas, _
            fich.ArticuloCaracteristicaValor, fich.ArticuloDocumento)
            Dim oLog As LogProcess = ExpertisApp.ExecuteTask(Of Integracion.DataCrearArticulos, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf Integracion.CrearArticulosEstructuras, d)
            ' This message appears whether or not anything was created; the work is generated only
            ' when the log reports created elements.
            ExpertisApp.GenerateMessage("Proceso Completado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If Not oLog Is Nothing AndAlso oLog.CreatedElements IsNot Nothing AndAlso oLog.CreatedElements.Length > 0 Then
                ' mIDArticulo is a field, so the root article ID is kept after the method ends
                ' even if no work gets generated.
                mIDArticulo = fich.IDArticuloRaiz
                If Length(mIDArticulo) = 0 Then Exit Sub
                ' A result of 0 or less means no work was generated and no form is opened.
                Dim nObra As Integer = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf Integracion.GenerarObraArticulo, mIDArticulo)
                If nObra > 0 Then
                    ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", nObra), Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the amount breakdown for the current job. A totals line passes its planned quantity
    ''' amounts; any other line passes its accumulated cost and sale amounts. A null amount is sent
    ''' as 0.
    ''' </summary>
    Protected Overridable Sub AccionDesgloseTrabajo()

        Dim frm As New frmDesgloseImportesTrabajo
        Dim dtotalTrabajo, dtotalTrabajoVenta As Double
        If GridTrabajos.Value("TipoLinea") = enumTipoLineaTrabajo.ttTotalesTrabajo Then
            dtotalTrabajo = Nz(GridTrabajos.Value("ImpPrevQTrabajoA"), 0)
            dtotalTrabajoVenta = Nz(GridTrabajos.Value("ImpPrevQTrabajoVentaA"), 0)
        Else
            dtotalTrabajo = Nz(GridTrabajos("ImpAcumulado"), 0)
            dtotalTrabajoVenta = Nz(GridTrabajos("ImpAcumuladoVenta"), 0)
        End If
        frm.AbrirDesgloseTrabajo(GridTrabajos("IDTrabajo"), dtotalTrabajo, dtotalTrabajoVenta)
    End Sub

    Protected Overridable Sub AccionVerFicha()
        ' Reloads drTrabajos from dtTrabajos for the grid's job before showing its detail, so the
        ' detail panel follows the grid and not the job picked at navigation.
        drTrabajos = GetdrTrabajos(GridTrabajos.GetValue("IDTrabajo"))
        GetDatosTrabajo(drTrabajos)
        rbtVerFicha.Checked = True
    End Sub

    Protected Overridable Sub AccionAbrirMaterialDesdePrev()
        ' The open-form actions below hand one ID from the named grid to ObrasGeneral. Every one
        ' reads the current row, so each acts on the line under that grid's cursor.
        ObrasGeneral.AbrirMntoArticulo(GridMaterialPrev.Value("IDMaterial"))
    End Sub

    Protected Overridable Sub AccionAbrirMaterialDesdeControl()
        ObrasGeneral.AbrirMntoArticulo(GridMaterialControl.Value("IDMaterial"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraDesdeMaterialControl()
        ObrasGeneral.AbrirMntoAlbaranCompra(GridMaterialControl("IDAlbaran"))
    End Sub

    Protected Overridable Sub AccionAbrirCategoriasDesdePrev()
        ObrasGeneral.AbrirMntoCategoria(GridMODPrev.Value("IDCategoria"))
    End Sub

    Protected Overridable Sub AccionAbrirCategoriasDesdeControl()
        ObrasGeneral.AbrirMntoCategoria(GridMODControl.Value("IDCategoria"))
    End Sub


    Protected Overridable Sub AccionAbrirAlbaranCompraDesdeGastosControl()
        ObrasGeneral.AbrirMntoAlbaranCompra(GridGastosControl("IDAlbaran"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraDesdeVariosControl()
        ObrasGeneral.AbrirMntoAlbaranCompra(GridVariosControl("IDAlbaran"))
    End Sub

    Protected Overridable Sub AccionAbrirFacturaCompraDesdeMaterialControl()
        ObrasGeneral.AbrirMntoFacturaCompra(GridMaterialControl("IDFactura"))
    End Sub

    Protected Overridable Sub AccionAbrirFacturaCompraDesdeGastosControl()
        ObrasGeneral.AbrirMntoFacturaCompra(GridGastosControl("IDFactura"))
    End Sub

    Protected Overridable Sub AccionAbrirFacturaCompraDesdeVariosControl()
        ObrasGeneral.AbrirMntoFacturaCompra(GridVariosControl("IDFactura"))
    End Sub


    Protected Overridable Sub AccionAbrirFacturaVenta()
        ' A null invoice ID is passed as 0.
        ObrasGeneral.AbrirMntoFacturaVenta(Nz(GridVencimientos.Value("IDFactura"), 0))
    End Sub
    ''' <summary>
    ''' Only runs for a top-level material line (no IDLineaMaterialPadre) that has both a material
    ''' and a warehouse. Any other line is silently ignored.
    ''' </summary>
    Protected Overridable Sub AccionImportarEstructura()
        Dim grMaterialPrev As Grid = GridMaterialPrev
        If Length(grMaterialPrev("IDLineaMaterialPadre")) = 0 Then
            If Length(grMaterialPrev("IDMaterial")) > 0 AndAlso Length(grMaterialPrev("IDAlmacen")) > 0 Then
                Dim frm As New frmImpEstructura
                frm.IDObra = grMaterialPrev("IDObra")
                frm.IDTrabajo = grMaterialPrev("IDTrabajo")
                frm.IDArticulo = grMaterialPrev("IDMaterial")
                frm.DescArticulo = grMaterialPrev("DescMaterial")
                frm.IDLineaMaterial = grMaterialPrev("IDlineaMaterial")
                frm.TipoFacturacion = grMaterialPrev("TipoFacturacion")
                frm.Expedible = grMaterialPrev("Expedible")
                frm.Facturable = grMaterialPrev("Facturable")
                frm.QPrevTrabajo = grMaterialPrev("QPrevTrabajo")
                frm.QUnidad = grMaterialPrev("QUnidad")
                ' If the job has no start date, Date.MinValue is sent so the dialog always gets a
                ' date.
                frm.FechaInicioTrabajo = Nz(drTrabajos("FechaInicio"), Date.MinValue)
                frm.ShowDialog()
                ' Clicking Requery after the modal dialog closes reloads the form, so imported
                ' structure lines show up.
                Requery.InvokeOnClick()
            End If
        End If
        grMaterialPrev = Nothing
    End Sub


    Protected Overridable Sub AccionNuevoTrabajo()
        ' With an empty grid a new job is created with no parent or types. Otherwise the current
        ' job's ID and type codes are passed, and appending String.Empty turns a DBNull code into
        ' an empty string.
        If GridTrabajos.RowCount = 0 Then NuevoTrabajo(0, String.Empty, String.Empty, String.Empty) : Exit Sub
        NuevoTrabajo(GridTrabajos("IDTrabajo"), GridTrabajos("IDTipoTrabajo") & String.Empty, GridTrabajos("IDSubTipoTrabajo") & String.Empty, GridTrabajos("SubSubTipoTrabajo") & String.Empty, False, Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionVerAnaliticaTrabajo()
        ' Linear search in dtTrabajos for the grid's job. drTrabajos becomes Nothing if the ID is
        ' absent, and the analytics action then runs with that value.
        drTrabajos = dtTrabajos.AsEnumerable.Where(Function(c) GridTrabajos.Value("IDTrabajo") = c("IDTrabajo")).Select(Function(c) c).FirstOrDefault
        AccionAnaliticaTrabajo()
    End Sub

    Protected Overridable Sub AccionNuevaTarea()
        ' Tasks cannot be added to a closed job. The check reads the row of the job under the grid cursor.
        Dim drTrabajoGrid As DataRow = GetdrTrabajos(GridTrabajos.GetValue("IDTrabajo"))
        ' When the grid job is not in dtTrabajos, nothing happens and no message is shown.
        If drTrabajoGrid Is Nothing Then Exit Sub
        If drTrabajoGrid("Estado") <> enumotEstado.otEstadoCerrado Then
            ObrasGeneral.AbrirMantenimientoTarea(0, False, CurrentRow("IDObra"), CurrentRow("NObra"), GridTrabajos("IDTrabajo"), GridTrabajos("CodTrabajo") & String.Empty, "")
        Else
            ExpertisApp.GenerateMessage("No se puede asignar tareas a un trabajo cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Protected Overridable Sub AccionGenerarVencimientosTrabajo()
        AbrirFormVencimientosDesdeTrabajo(True)
    End Sub

    Protected Overridable Sub AccionAbrirActivo()
        ' The asset actions below only do something when the current job has an IDActivo;
        ' otherwise they do nothing.
        If Length(GridTrabajos("IDActivo")) > 0 Then
            ObrasGeneral.AbrirMantenimientoActivo(GridTrabajos("IDActivo"))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirLanzamiento()
        If Length(GridTrabajos("IDActivo")) > 0 Then
            ObrasGeneral.AbrirPlanificacionActivo(GridTrabajos("IDActivo"), GridTrabajos("IDObra"), GridTrabajos("IDTrabajo"), CurrentRow("IDCliente"), GridTrabajos("Facturable"))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirResumenOT()
        If Length(GridTrabajos("IDActivo")) > 0 Then
            ObrasGeneral.AbrirResumenOT(GridTrabajos("IDActivo"), GridTrabajos("IDObra"), GridTrabajos("IDTrabajo"))
        End If
    End Sub

    Protected Overridable Sub AccionCopiarCertificacionParaCliente()
        AccionCopiarCertificacionPara(enumTipoCertificacion.ttcliente)
    End Sub
    Protected Overridable Sub AccionCopiarCertificacionParaProduccion()
        AccionCopiarCertificacionPara(enumTipoCertificacion.ttProduccion)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then copies the selected certification as the given type. The form
    ''' data is refreshed before the result is checked, so it is reloaded even when the copy returns
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub AccionCopiarCertificacionPara(ByVal iTipo As Cyrinex.Expertis.Business.BusinessEnum.enumTipoCertificacion)
        If ExpertisApp.GenerateMessage("Se copiará la Certificación seleccionada. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim odatos As New Cyrinex.Expertis.Business.Obra.ObraCertificacion.datosCopiaCertificacion(GridCertificacion.GetValue("IDCertificacion"), iTipo)
            Dim dtcopiaCertificacion As DataTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.ObraCertificacion.datosCopiaCertificacion, DataTable)(AddressOf Cyrinex.Expertis.Business.Obra.ObraCertificacion.CopiaCertificacion, odatos)
            RetrieveData(DataProviderActions.RefreshData, Nothing, Nothing)
            If Not IsNothing(dtcopiaCertificacion) Then
                If dtcopiaCertificacion.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Copia Certificación realizada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The returned copy is wired for editing and shown in
                    ' GridCertificacionTrabajo. Then TabTrabajos_Click is replayed so the jobs tab
                    ' reflects it.
                    Me.BindEditEvents(dtcopiaCertificacion)
                    GridCertificacionTrabajo.DataSource = dtcopiaCertificacion
                    TabTrabajos_Click(TabTrabajos, New EventArgs)
                End If
            End If
        End If
    End Sub


    Protected Overridable Sub AccionAltaDocumentos()
        ' Builds a one-row table with dtTrabajos' schema that holds the current job. The row is
        ' selected from a copy and added by ItemArray, so dtTrabajos itself gets no new row.
        Dim dt As DataTable = dtTrabajos.Clone
        Dim drTrab() As DataRow = dtTrabajos.Copy.Select("IDTrabajo = " & GridTrabajos.GetValue("IDTrabajo"))
        dt.Rows.Add(drTrab(0).ItemArray)
        Dim oCD As New ClsAltaDocumentosGD
        oCD.AltaDocumentos(ndTrabajos.EntityName, dt)
    End Sub
    Protected Overridable Sub AccionVincularDocumentos()
        ' Same one-row job table as in AccionAltaDocumentos, here passed to the document linking
        ' class.
        Dim dt As DataTable = dtTrabajos.Clone
        Dim drTrab() As DataRow = dtTrabajos.Copy.Select("IDTrabajo = " & GridTrabajos.GetValue("IDTrabajo"))
        dt.Rows.Add(drTrab(0).ItemArray)
        Dim oCD As New clsVinculaDocumentoGD
        oCD.VinculaDocumentos(ndTrabajos.EntityName, dt)
    End Sub


    Protected Overridable Sub AccionDocumentosRelacionados()
        ' Same one-row job table again, here passed to the related documents class.
        Dim dt As DataTable = dtTrabajos.Clone
        Dim drTrab() As DataRow = dtTrabajos.Copy.Select("IDTrabajo = " & GridTrabajos.GetValue("IDTrabajo"))
        dt.Rows.Add(drTrab(0).ItemArray)
        Dim oCD As New clsDocusRelacionadosGD
        oCD.DocumentosRelacionados(ndTrabajos.EntityName, dt)
    End Sub

#End Region

#Region " Eventos del formulario "

    Protected Overridable Sub MntoObras_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        ' Every search on this form adds TipoMnto = 0 to its filter.
        e.Filter.Add(New NumberFilterItem("TipoMnto", 0))
    End Sub

    ''' <summary>
    ''' Picks the job shown in the detail panel and binds it. An empty job list disables the panel.
    ''' If blnVerTrabajo is set and intTrabajoActual is positive, that job is kept. Otherwise the
    ''' job with the earliest FechaFinPrev is chosen, skipping jobs whose Estado equals
    ''' cbxEstadoDistintoDE when that combo has a value.
    ''' </summary>
    Protected Overridable Sub GetTrabajos()

        dtTrabajos = ndTrabajos.Data

        If ndTrabajos.Data.Rows.Count = 0 Then
            pnlFichaTrabajo.Enabled = False
            drTrabajos = Nothing
        Else
            pnlFichaTrabajo.Enabled = True
            If blnVerTrabajo AndAlso intTrabajoActual > 0 Then
                drTrabajos = GetdrTrabajos(intTrabajoActual)
            Else
                If Length(cbxEstadoDistintoDE.Value) > 0 Then
                    ' Example: jobs due on the 5th and the 10th, where the job due on the 5th has
                    ' the excluded state, gives the job due on the 10th. If every job has that
                    ' state, no job is chosen and the panel is disabled.
                    drTrabajos = ndTrabajos.Data.AsEnumerable.Where(Function(rw) rw.Item("Estado") <> cbxEstadoDistintoDE.Value) _
                     .OrderBy(Function(row) row("FechaFinPrev")).FirstOrDefault
                Else
                    drTrabajos = ndTrabajos.Data.AsEnumerable.OrderBy(Function(row) row("FechaFinPrev")).FirstOrDefault
                End If
                If drTrabajos Is Nothing Then
                    pnlFichaTrabajo.Enabled = False
                    drTrabajos = Nothing
                End If
            End If
        End If
        ' Called on every path, including when drTrabajos is Nothing.
        BindingDetalleTrabajo()
    End Sub

    Protected Overridable Function GetdrTrabajos(ByVal IDTrabajo As Integer) As DataRow
        ' Linear search; returns Nothing when no row has that IDTrabajo.
        Return dtTrabajos.AsEnumerable.Where(Function(rw) rw.Item("IDTrabajo") = IDTrabajo).Select(Function(row) row).FirstOrDefault
    End Function

    Protected Overridable Sub MntoObras_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        ' Read and cleared by the next Navigating event.
        blnRecordStateChanged = True
    End Sub

    Protected Overridable Sub MntoObras_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        Select Case e.Action
            Case DataProviderActions.MoveTo
                ' For MoveTo, blnRefreshArbol decides the repaint only when the record state
                ' changed since the last navigation; otherwise the jobs are always repainted.
                ' First, last, next, previous and refresh always repaint; any other action does
                ' not.
                blnPintarTrabajos = IIf(blnRecordStateChanged, blnRefreshArbol, True)
            Case DataProviderActions.MoveFirst, DataProviderActions.MoveLast, DataProviderActions.MoveNext, DataProviderActions.MovePrevious, DataProviderActions.RefreshData
                blnPintarTrabajos = True
            Case Else
                blnPintarTrabajos = False
        End Select
        ' Cleared on every navigation, so a state change only affects the first navigation after
        ' it.
        blnRecordStateChanged = False
    End Sub

    Protected Overridable Sub MntoObras_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' With no current record, none of the reload steps run.
        If CurrentRow Is Nothing Then
            Exit Sub
        End If
        rbtMonedaA.Checked = True
        ' Jobs must be loaded before the actions, default fiscal year and tabs are set up, because
        ' those steps read ndTrabajos and drTrabajos.
        GetTrabajos()
        ActiveExecuteActions()
        EjercicioPredeterminado()
        ' Forces a repaint for the TabObras_Click below, whatever Navigating decided.
        blnPintarTrabajos = True
        InicializarTabTipoCertificacion()
        TabObras_Click(TabObras, New System.EventArgs)
        ActiveDeleteObra()
        CamposNoEditables()
    End Sub
    Protected Overridable Sub ActiveDeleteObra()
        'El borrado sólo es posible si la Obra no tiene trabajos
        Delete.Enabled = IIf(ndTrabajos.Data.Rows.Count = 0 And Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    End Sub
#End Region

End Class
