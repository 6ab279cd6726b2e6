' Code-behind for the grouped work-report screen. The Load handler wires up, in order, the combo
' enums, the toolbar and grid actions, the lot and analysis-value data linked to the header,
' default column values and the material lookups, and it caches every analysis variable value in
' mListaValores. The two LoadAnalisis methods fill the analysis panel from the current vineyard or
' observation-point row. The Generar actions read the Marca column of the grids, send the marked
' rows with the header's date and analysis to the ObraParteAgrupado tasks, and then requery the
' form so the ids those tasks wrote become visible.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgParteTrabajoAgrup
    Inherits Engine.UI.SimpleMnto

    'Acciones del toolbar

    'Lotes
    'Análisis (Funcionalidad de Variables de los Análisis)

#Region "Métodos Generador"

    ''' <summary>
    ''' The whole set-up runs only at run time, so the designer never queries business data;
    ''' mListaValores is the unfiltered table of every BdgVariableValor row.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            LoadNeededData()
            InitializeLotes()
            LoadGridDefaultValues()
            LoadGridDropDowns()
            mListaValores = (New Business.Bodega.BdgVariableValor).Filter()
        End If
    End Sub

    Private Sub LoadEnums()

        cbxPlanificado.DataSource = New Engine.UI.EnumData("enumBoolean")
        cbxPlanificado.Value = Business.BusinessEnum.enumBoolean.Todos

        cbxFactor.DataSource = New Engine.UI.EnumData("enumFactor")

        cmbEstado.DataSource = New Engine.UI.EnumData("enumBdgEstadoParteAgrupado")


    End Sub


    Private Sub LoadToolbarActions()

        ' Three generation actions and a duplicate action; the generation handlers depend on the
        ' Marca flags of GridLineas and GrdObservatorios.
        FormActions.Add(cnGENERAR_TRABAJOS, AddressOf AccionGenerarTrabajo, ExpertisApp.GetIcon("xPrepExpediciones.ico"))
        FormActions.Add(cnGENERAR_ANALITICA, AddressOf AccionGenerarAnalitica, ExpertisApp.GetIcon("bottle.ico"))
        FormActions.Add(cnGENERAR_TRABAJOS_ANALITICA, AddressOf AccionGenerarTrabajoAnalitica, ExpertisApp.GetIcon("box_tall.ico"))

        Me.AddSeparator()

        FormActions.Add(cnDUPLICAR_PARTE, AddressOf AccionDuplicarParte, ExpertisApp.GetIcon("xCopiaTipoTrabajo.ico"))

    End Sub

    Private Sub LoadGridActions()
        GridLineas.AddSeparator()

        ' The same cnCAMBIAR_ESTADO_ANALISIS caption appears on both the vineyard grid and the
        ' observatory grid, each with its own handler.
        GridLineas.Actions.Add(cnABRIROBRASFINCASCAMPAÑA, AddressOf AccionAbrirObrasFincasCampaña, ExpertisApp.GetIcon("component_new.ico"))
        GridLineas.Actions.Add(cnABRIROBRASFINCAS, AddressOf AccionAbrirObrasFincas, ExpertisApp.GetIcon("component_new.ico"))
        GridLineas.Actions.Add(cnABRIRFINCAS, AddressOf AccionAbrirFinca, ExpertisApp.GetIcon("xElementosAmort.ico"))

        GridLineas.AddSeparator()

        GridLineas.Actions.Add(cnCAMBIAR_ESTADO_ANALISIS, AddressOf AccionCambiarEstadoAnFinca, ExpertisApp.GetIcon("bookmark_preferences.ico"))

        GridMateriales.Actions.Add(cnABRIRMAT, AddressOf AccionAbrirArt, ExpertisApp.GetIcon("xArticulos.ico"))


        GrdObservatorios.Actions.Add(cnCAMBIAR_ESTADO_ANALISIS, AddressOf AccionCambiarEstadoAnObv, ExpertisApp.GetIcon("bookmark_preferences.ico"))
    End Sub

    Private Sub LoadNeededData()
        ' Both data items are Master-related on IDParteAgrupado to IDParteAgrupado, so the
        ' material lots and the analysis values follow the header record the form shows.
        mLotesMaterialNeededData = New Engine.UI.NeededData("vBdgObraParteAgrupadoMaterialLote", Engine.RelationMode.Master, New String() {"IDParteAgrupado"}, New String() {"IDParteAgrupado"})
        Me.AddDataItem(mLotesMaterialNeededData)

        mndAnalisisLineaValor = New Engine.UI.NeededData("vBdgMntoAnalisisLineaValor", Engine.RelationMode.Master, New String() {"IDParteAgrupado"}, New String() {"IDParteAgrupado"})
        Me.AddDataItem(mndAnalisisLineaValor)
    End Sub

    Private Sub LoadGridDefaultValues()
        ' New rows start unmarked and not closed; Marca is the selection flag that the generation
        ' actions filter on.
        GridLineas.Columns.Item("CerrarLinea").DefaultValue = False
        GridLineas.Columns.Item("Marca").DefaultValue = False

        GrdObservatorios.Columns.Item("Marca").DefaultValue = False
    End Sub

    Private Sub LoadGridDropDowns()
        Dim tbl As DataTable
        tbl = (New Business.BodegaCuadernoCampo.BdgProblematicaFitosanitaria).Filter()
        ' Each plant-health lookup is loaded once, in full, and bound with an empty data member,
        ' so the whole table feeds the dropdown.
        DirectCast(GridMateriales.DropDowns("DropDownProblematicaFitosanitaria"), Janus.Windows.GridEX.GridEX).SetDataBinding(tbl, String.Empty)

        tbl = (New Business.BodegaCuadernoCampo.BdgJustificacionFitosanitaria).Filter()
        DirectCast(GridMateriales.DropDowns("DropDownJustificacionFitosanitaria"), Janus.Windows.GridEX.GridEX).SetDataBinding(tbl, String.Empty)

        tbl = (New Business.BodegaCuadernoCampo.BdgMedidaIntervencion).Filter()
        DirectCast(GridMateriales.DropDowns("DropDownMedidaIntervencion"), Janus.Windows.GridEX.GridEX).SetDataBinding(tbl, String.Empty)

        tbl = (New Business.BodegaCuadernoCampo.BdgEficacia).Filter()
        DirectCast(GridMateriales.DropDowns("DropDownEficacia"), Janus.Windows.GridEX.GridEX).SetDataBinding(tbl, String.Empty)
    End Sub

    Private Sub LoadAnalisisFinca()

        Dim data As Business.Bodega.ObraParteAgrupado.DataGetAnalisis
        ' Row -1 means the grid has no current row, so the variables grid and the three labels are
        ' cleared; GetAnalisis returns an empty result for Guid.Empty or an unknown header.
        If GridLineas.Row <> -1 Then
            AsignNeededDataToGrids(CType(Engine.Global.Nz(GridLineas.GetValue("IDAnalisisCabecera")), Guid))

            data = ExpertisApp.ExecuteTask(Of Guid, Business.Bodega.ObraParteAgrupado.DataGetAnalisis)(AddressOf Business.Bodega.ObraParteAgrupado.GetAnalisis, CType(Engine.Global.Nz(GridLineas.GetValue("IDAnalisisCabecera")), Guid))
            ULblIDAnalisisSel.Text = data.IDAnalisis
            ULblDescAnalisisSel.Text = data.DescAnalisis
            ULblEstadoAnalisis.Text = GetEstadoAnalisis(data.Estado)
        Else
            grdVariables.DataSource = Nothing
            ULblIDAnalisisSel.Text = String.Empty
            ULblDescAnalisisSel.Text = String.Empty
            ULblEstadoAnalisis.Text = String.Empty
        End If

        ' Set outside the If, so the caption changes even when no vineyard row is current.
        LblAnalisisActivo.Text = "Análisis seleccionado de Finca: " & GridLineas.GetValue("CFinca")

    End Sub
    Private Sub LoadAnalisisObservatorio()

        Dim data As Business.Bodega.ObraParteAgrupado.DataGetAnalisis
        ' This mirrors LoadAnalisisFinca but reads the observatory grid, and the caption shows the
        ' IDObservatorio value.
        If GrdObservatorios.Row <> -1 Then
            AsignNeededDataToGrids(CType(Engine.Global.Nz(GrdObservatorios.GetValue("IDAnalisisCabecera")), Guid))

            data = ExpertisApp.ExecuteTask(Of Guid, Business.Bodega.ObraParteAgrupado.DataGetAnalisis)(AddressOf Business.Bodega.ObraParteAgrupado.GetAnalisis, CType(Engine.Global.Nz(GrdObservatorios.GetValue("IDAnalisisCabecera")), Guid))
            ULblIDAnalisisSel.Text = data.IDAnalisis
            ULblDescAnalisisSel.Text = data.DescAnalisis
            ULblEstadoAnalisis.Text = GetEstadoAnalisis(data.Estado)
        Else
            grdVariables.DataSource = Nothing
            ULblIDAnalisisSel.Text = String.Empty
            ULblDescAnalisisSel.Text = String.Empty
            ULblEstadoAnalisis.Text = String.Empty
        End If

        LblAnalisisActivo.Text = "Análisis seleccionado de Observatorio: " & GrdObservatorios.GetValue("IDObservatorio")

    End Sub
    ''' <summary>
    ''' A linear search of the enumBdgEstadoAnalisisGen view: a null state, or one with no matching
    ''' Value, gives an empty string. For example, a state of 0 returns the Text of the row whose
    ''' Value is 0.
    ''' </summary>
    Private Function GetEstadoAnalisis(ByVal IDEstado As Integer?) As String
        Dim ev As DataView = Engine.UI.EnumData.EnumView("enumBdgEstadoAnalisisGen")
        Dim Estado As String = String.Empty

        If Engine.Global.Length(IDEstado) > 0 Then
            For Each drvEstado As DataRowView In ev
                If drvEstado.Row("Value") = IDEstado Then
                    Estado = drvEstado.Row("Text")
                    Exit For
                End If
            Next
        End If

        Return Estado

    End Function

    Private Function ValidarArticulos() As Boolean
        If Not GridMateriales.DataSource Is Nothing Then
            ' The descriptions of material rows with a null or empty IDArticulo. For example, rows
            ' described "A" and "B" that lack an article give the message text "A,B". A grid with
            ' no data source passes.
            Dim lstArticulos = CType(GridMateriales.DataSource, DataTable).AsEnumerable.Where(Function(x) (x("IDArticulo") Is DBNull.Value OrElse x("IDArticulo") = String.Empty)).Select(Function(x) x("DescArticulo")).ToList()

            If lstArticulos.Count > 0 Then
                ExpertisApp.GenerateMessage("Revise la informacion de los siguientes articulos:||", MessageBoxButtons.OK, MessageBoxIcon.Warning, Environment.NewLine, String.Join(",", lstArticulos.ToArray()))
                Return False
            End If
        End If

        Return True

    End Function

    Private Sub AccionGenerarTrabajo()
        ' Materials are checked first. The marked lines are then copied into a clone of the grid
        ' table, so the schema matches. GenerarPartesTrabajos uses only each row's
        ' IDParteAgrupadoLinea and rereads the saved Porcentaje and IDObra, so share edits that
        ' are not yet saved are not applied.
        If Not ValidarArticulos() Then Exit Sub
        Dim tblLineas As DataTable = Nothing
        Dim fltSeleccion As String
        If Not GridLineas.DataSource Is Nothing Then
            fltSeleccion = (New Engine.BooleanFilterItem("Marca", True)).Compose(New Engine.AdoFilterComposer)
            tblLineas = GridLineas.DataSource.clone
            For Each dr As DataRow In GridLineas.DataSource.Select(fltSeleccion)
                tblLineas.ImportRow(dr)
            Next
        End If
        If Not tblLineas Is Nothing AndAlso tblLineas.Rows.Count > 0 Then
            If Engine.Global.Length(cbxFecha.Value) > 0 AndAlso Engine.Global.Length(advIDSubTipoTrabajo.Text) > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Appending String.Empty turns an empty analysis search box into "" rather than
                ' Nothing; the header id comes from the form's current record.
                Dim dataGenerarParte As New Business.Bodega.ObraParteAgrupado.dataDatosParteAgrupado(CType(CurrentRow("IDParteAgrupado"), Guid), tblLineas, CDate(cbxFecha.Value), AdvIDAnalisis.Value & String.Empty)
                dataGenerarParte.dtMateriales = CType(GridMateriales.DataSource, DataTable)
                dataGenerarParte.dtMod = CType(GridMOD.DataSource, DataTable)
                dataGenerarParte.dtCentros = CType(GridCentros.DataSource, DataTable)
                dataGenerarParte.dtVarios = CType(GridVarios.DataSource, DataTable)

                ' The grid tables go whole, but the task iterates them with Select(), which leaves
                ' out deleted rows. The wait cursor is restored only if the task returns.
                ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.dataDatosParteAgrupado)(AddressOf Business.Bodega.ObraParteAgrupado.GenerarPartesTrabajos, dataGenerarParte)
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Proceso Finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The requery reloads the header's new Generado state and each line's IDObra and
                ' IDTrabajo.
                Me.Requery.InvokeOnClick()
            Else
                ExpertisApp.GenerateMessage("El {0} y el {1} son datos obligatorios para poder generar generar Trabajos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, lblFecha.Text, lblSubTipo.Text)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub AccionGenerarAnalitica()

        ' At least one marked row is needed in either grid. Both data sources are cast directly,
        ' so both grids must be bound.
        If CType(GridLineas.DataSource, DataTable).Select("Marca = 1").Length > 0 OrElse CType(GrdObservatorios.DataSource, DataTable).Select("Marca = 1").Length > 0 Then
            Dim blnGenerar As Boolean = True

            ' The user is asked to confirm only when both grids have marked rows; answering No
            ' skips generation without any further message.
            If CType(GridLineas.DataSource, DataTable).Select("Marca = 1").Length > 0 AndAlso CType(GrdObservatorios.DataSource, DataTable).Select("Marca = 1").Length > 0 Then
                If ExpertisApp.GenerateMessage("Va a generar analíticas asociadas a las fincas y observatorios seleccionados.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, ControlChars.NewLine) = Windows.Forms.DialogResult.No Then
                    blnGenerar = False
                End If
            End If

            If blnGenerar = True Then
                ' The date is required. An empty analysis template is rejected later by the
                ' business task, with its own error.
                If Engine.Global.Length(cbxFecha.Value) = 0 Then
                    ExpertisApp.GenerateMessage("El {0} es un dato obligatorio para poder generar Analíticas.", MessageBoxButtons.OK, MessageBoxIcon.Warning, lblFecha.Text)
                    Exit Sub
                End If


                If Not GridLineas.DataSource Is Nothing AndAlso GridLineas.RecordCount > 0 Then
                    Dim dr As DataRow

                    ' Rows that already have an IDAnalisisCabecera are left out; the task also
                    ' skips any line that has gained one meanwhile, so a line never gets a second
                    ' analysis. Each row is a separate task call.
                    For Each dr In GridLineas.DataSource.Select("Marca = 1 AND IDAnalisisCabecera IS NULL")
                        Dim data As Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca
                        data = New Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca(CType(dr("IDParteAgrupadoLinea"), Guid), AdvIDAnalisis.Value & String.Empty, CType(cbxFecha.Value, Date), CType(dr("IDFinca"), Guid))
                        ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaFinca)(AddressOf Business.Bodega.ObraParteAgrupado.GenerarAnaliticaFinca, data)
                    Next

                End If

                If Not GrdObservatorios.DataSource Is Nothing AndAlso GrdObservatorios.RecordCount > 0 Then
                    Dim drObs As DataRow
                    Dim data As Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaObservatorio

                    For Each drObs In GrdObservatorios.DataSource.Select("Marca = 1 AND IDAnalisisCabecera IS NULL")

                        ' The IDObservatorio cell is passed as an object and converted to the
                        ' String parameter of the constructor.
                        data = New Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaObservatorio(CType(drObs("IDParteAgrupadoObservatorio"), Guid), AdvIDAnalisis.Value & String.Empty, CType(cbxFecha.Value, Date), drObs("IDObservatorio"))

                        ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.DataGenerarAnaliticaObservatorio)(AddressOf Business.Bodega.ObraParteAgrupado.GenerarAnaliticaObservatorio, data)
                    Next

                End If

                ExpertisApp.GenerateMessage("Procesado finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The requery shows the IDAnalisisCabecera values that the tasks wrote on the
                ' lines and points.
                Requery.InvokeOnClick()

            End If


        Else

            ExpertisApp.GenerateMessage("No se han seleccionado registros ni de fincas ni de observatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If


    End Sub

#End Region

End Class
