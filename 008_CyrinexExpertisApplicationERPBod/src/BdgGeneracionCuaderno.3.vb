' Lets the user check rows in several grids (SIGPAC plots, operators, centres, materials, analyses
' and sales) and dump the chosen ones into a field notebook through a business task. On load it
' fills the combos and grid value lists, sets up the toolbar, binds the dump action and loads the
' program's saved filters as checkbox commands. AccionGenerarCuaderno reads the checked rows, asks
' FrmVolcarCuaderno which sections to dump, checks each chosen section against those rows, then
' passes them to BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno. Option Compare Text makes
' string comparisons here case-insensitive, which affects the TipoProducto test.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Cfg
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Declaraciones "
    'Acciones

#End Region

#Region " Eventos del Formulario "

    ''' <summary>
    ''' All setup is skipped in design mode. The records state is set to Detached after the grids,
    ''' grid actions and filters are loaded and before MostrarOcultarFiltros runs.
    ''' </summary>
    Protected Overridable Sub BdgGeneracionCuaderno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadEnums()
            LoadConfigToolbar()
            LoadToolBarActions()
            CargarGridsDropDowns()
            LoadGridActions()
            LoadFiltros()
            Me.RecordsState = Engine.UI.RecordsState.Detached
            MostrarOcultarFiltros()
        End If
    End Sub

    'Rellenar las columnas dropdown de los Grid 
    Protected Overridable Sub CargarGridsDropDowns()

        'Rellenar combo de Estado
        EnumData.PopulateValueList("enumBdgEstadoAnalisisGen", GridAnalisis.Columns("Estado"))

        'Rellenar combo de Tipo de Analisis
        EnumData.PopulateValueList("enumBdgTipoAnalisisCabGen", GridAnalisis.Columns("TipoAnalisis"))

    End Sub

    ''' <summary>
    ''' Each operator combo gets its own EnumData instance over "enumOperandos". The three boolean
    ''' combos start at enumBoolean.NONE rather than a true or false value.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        ' LOS enumeradores  de la cabecera
        Me.cmbOperadorFinca.DataSource = New Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorObra.DataSource = New Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorOperario.DataSource = New Engine.UI.EnumData("enumOperandos")
        Me.cmbOperadorCentro.DataSource = New Engine.UI.EnumData("enumOperandos")
        Me.cbxTieneRegistroFitosanitario.DataSource = New Engine.UI.EnumData("enumBoolean")
        Me.cbxTieneRegistroFitosanitario.Value = enumBoolean.NONE
        Me.cbxTieneROPO.DataSource = New Engine.UI.EnumData("enumBoolean")
        Me.cbxTieneROPO.Value = enumBoolean.NONE
        Me.cbxTieneROMA.DataSource = New Engine.UI.EnumData("enumBoolean")
        Me.cbxTieneROMA.Value = enumBoolean.NONE
    End Sub

    ''' <summary>
    ''' Search is hidden, and Save and DeleteFiltros start disabled. LoadFiltros, which runs later
    ''' in Load, enables DeleteFiltros again only when the program has saved filters.
    ''' </summary>
    Protected Overridable Sub LoadConfigToolbar()
        Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        Save1.Enabled = Janus.Windows.UI.InheritableBoolean.False
        DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub LoadToolBarActions()
        ' Binds the cnVOLCAR_DATOS_CUADERNO action key to AccionGenerarCuaderno.
        FormActions.Add(cnVOLCAR_DATOS_CUADERNO, AddressOf AccionGenerarCuaderno)
    End Sub

#End Region

    ''' <summary>
    ''' Checked rows are read before the dialog opens, and each non-empty grid pre-ticks its section
    ''' in the dialog. After OK, each section the user chose must have checked rows, or the method
    ''' shows a message and returns without running the task. Mismatched materials or operators
    ''' bring a Yes/No warning. Sales with missing keys always stop the dump. Only then are the
    ''' selections packed into VolcarDatosCuaderno and the task is run.
    ''' </summary>
    Protected Overridable Sub AccionGenerarCuaderno()
        Dim FrmVolcar As New FrmVolcarCuaderno
        Dim NCuaderno As String
        Dim IDTask As Guid
        Dim DtVentasChk As DataTable
        Dim DtFincasSigpacChk As DataTable
        Dim LstOperariosSinFito As List(Of String)
        Dim LstFertilizacion As List(Of String)
        Dim LstFitoTransporte As List(Of String)

        DtFincasSigpacChk = Me.GridFincasSigpac.CheckedRecords
        If DtFincasSigpacChk IsNot Nothing AndAlso DtFincasSigpacChk.Rows.Count > 0 Then FrmVolcar.chkFincasSigpac.Checked = True
        Dim LstOperariosSelect As List(Of String) = Nothing
        If Me.GridOperarios.CheckedRecords IsNot Nothing AndAlso Me.GridOperarios.CheckedRecords.Rows.Count > 0 Then
            FrmVolcar.chkOperarios.Checked = True
            ' Operator IDs are made distinct. For example, two checked rows with ID "7" give a
            ' one-item list.
            LstOperariosSelect = (From Row As DataRow In Me.GridOperarios.CheckedRecords
                                  Select CStr(Row("ID"))).Distinct.ToList()
        End If
        Dim LstCentrosSelect As List(Of String) = Nothing
        If Me.GridCentros.CheckedRecords IsNot Nothing AndAlso Me.GridCentros.CheckedRecords.Rows.Count > 0 Then
            FrmVolcar.chkCentros.Checked = True
            LstCentrosSelect = (From Row As DataRow In Me.GridCentros.CheckedRecords
                               Select CStr(Row("CodigoCentro"))).Distinct.ToList
        End If
        Dim DtMaterialesChk As DataTable = Me.GridMateriales.CheckedRecords
        ' DtVentasChk holds the Analisis grid's checked rows and DtAnalVentas holds the Ventas
        ' grid's. They go to dtAnalisisSelect and dtVentasSelect in that order.
        DtVentasChk = Me.GridAnalisis.CheckedRecords
        If DtVentasChk IsNot Nothing AndAlso DtVentasChk.Rows.Count > 0 Then FrmVolcar.chkAnalisis.Checked = True
        Dim DtAnalVentas As DataTable
        DtAnalVentas = Me.GridVentas.CheckedRecords
        If DtAnalVentas IsNot Nothing AndAlso DtAnalVentas.Rows.Count > 0 Then FrmVolcar.chkVentas.Checked = True
        If FrmVolcar.ShowDialog = DialogResult.OK Then
            ' A section ticked in the dialog with no matching checked rows aborts the whole dump.
            ' An unticked section with checked rows is simply ignored.
            If FrmVolcar.FincasSigpac AndAlso (DtFincasSigpacChk Is Nothing OrElse _
               DtFincasSigpacChk.Rows.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ninguna Finca", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If FrmVolcar.Operarios AndAlso (LstOperariosSelect Is Nothing OrElse _
               LstOperariosSelect.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ningún Operario", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf FrmVolcar.Operarios Then
                'Buscar partes del dia sin fitosanitarios aplicados
                LstOperariosSinFito = (From Row As DataRow In Me.GridOperarios.CheckedRecords
                                       Where CByte(Row("NumPartesFito")) = 0
                                       Select CStr(Row("ID"))).Distinct.ToList
                ' The operator list is built from CheckedRecords again, filtered to rows with
                ' NumPartesFito equal to 0. Answering Yes keeps those operators in the dump.
                If LstOperariosSinFito.Count > 0 Then
                    If ExpertisApp.GenerateMessage("Se han seleccionado Operarios que no han particiapdo en partes con fitosanitarios. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                End If
            End If
            If FrmVolcar.Centros AndAlso (LstCentrosSelect Is Nothing OrElse _
               LstCentrosSelect.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ningún Centro", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Any of the six fitosanitary sections, or Fertilizacion, needs at least one checked
            ' material.
            If (FrmVolcar.FitoParcela Or FrmVolcar.FitoParcelaAsesorada Or FrmVolcar.FitoSemilla Or FrmVolcar.FitoLocales Or FrmVolcar.FitoPostcosecha Or FrmVolcar.FitoTransporte Or FrmVolcar.Fertilizacion) AndAlso _
                (DtMaterialesChk Is Nothing OrElse DtMaterialesChk.Rows.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ningún Material", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' When Fertilizacion is chosen, only the fertilisation-class check runs. A material
            ' with a null CodigoClaseFertilizacion is flagged, and the fitosanitary type check is
            ' skipped even if fito sections are also chosen.
            If FrmVolcar.Fertilizacion Then
                'Buscar Materiales que no son de la Clase de Fertilizacion
                LstFertilizacion = (From Row As DataRow In DtMaterialesChk
                                    Where Row.IsNull("CodigoClaseFertilizacion")
                                    Select CStr(Row("IDMaterial"))).Distinct.ToList
                If LstFertilizacion.Count > 0 Then
                    If ExpertisApp.GenerateMessage("Se han seleccionado Materiales que no son de fertilizacion. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                End If
            Else
                ' FitoTransporte alone triggers no type check. Under Option Compare Text, "f" also
                ' counts as fitosanitary, so only rows whose TipoProducto differs from F in any
                ' case are flagged.
                If FrmVolcar.FitoParcela OrElse FrmVolcar.FitoParcelaAsesorada OrElse _
                   FrmVolcar.FitoSemilla OrElse FrmVolcar.FitoLocales OrElse _
                   FrmVolcar.FitoPostcosecha Then
                    LstFitoTransporte = (From Row As DataRow In DtMaterialesChk
                                        Where CStr(Row("TipoProducto")) <> "F"
                                        Select CStr(Row("IDMaterial"))).Distinct.ToList
                    If LstFitoTransporte.Count > 0 Then
                        If ExpertisApp.GenerateMessage("Se han seleccionado Materiales que no son fitosanitarios. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                    End If
                End If
            End If
            If FrmVolcar.Analisis AndAlso (DtVentasChk Is Nothing OrElse DtVentasChk.Rows.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ningún Análisis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If FrmVolcar.Ventas AndAlso (DtAnalVentas Is Nothing OrElse DtAnalVentas.Rows.Count = 0) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ninguna Venta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim LstVentasSinFinSinFecha As List(Of Integer)
            ' NAnalisis values are collected without Distinct, but only the count matters.
            If FrmVolcar.Ventas Then
                'Buscar Ventas sin Clave de Finca o sin Clave de Obra
                LstVentasSinFinSinFecha = (From Row As DataRow In DtAnalVentas
                                           Where DBNull.Value.Equals(Row("NiñoCodigoFinca")) OrElse DBNull.Value.Equals(Row("NiñoCodigoObra"))
                                           Select CInt(Row("NAnalisis"))).ToList
                ' The message shows Yes/No buttons, yet the answer is not read and the method
                ' always exits.
                If LstVentasSinFinSinFecha.Count > 0 Then
                    ExpertisApp.GenerateMessage("Se han seleccionado Ventas sin Finca o sin Obra. No se puede continuar", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            NCuaderno = FrmVolcar.NCuaderno

            ' The wait cursor is restored in the Finally block, so it resets whether or not the
            ' task throws.
            Me.Cursor = Cursors.WaitCursor
            Dim DatosVolcado As New BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno
            With DatosVolcado
                .IDCuaderno = FrmVolcar.IDCuaderno
                .blnInsertar = FrmVolcar.Añadir
                .blnReemplazar = FrmVolcar.Reemplazar
                .blnCentros = FrmVolcar.Centros
                .blnFincas = FrmVolcar.FincasSigpac
                .blnOperarios = FrmVolcar.Operarios
                .blnFitoParcela = FrmVolcar.FitoParcela
                .blnFitoParcelaAsesorada = FrmVolcar.FitoParcelaAsesorada
                .blnFitoSemilla = FrmVolcar.FitoSemilla
                .blnFitoLocales = FrmVolcar.FitoLocales
                .blnFitoPostcosecha = FrmVolcar.FitoPostcosecha
                .blnFitoTransporte = FrmVolcar.FitoTransporte
                .blnAnalisis = FrmVolcar.Analisis
                .blnVentas = FrmVolcar.Ventas
                .blnFertilizacion = FrmVolcar.Fertilizacion
                ' Only the selections for chosen sections are attached. The other select members
                ' keep whatever VolcarDatosCuaderno starts with.
                If FrmVolcar.FincasSigpac Then .dtFincasSelect = DtFincasSigpacChk
                If FrmVolcar.Operarios Then .lstOperariosSelect = LstOperariosSelect
                If FrmVolcar.Centros Then .lstCentrosSelect = LstCentrosSelect
                If FrmVolcar.FitoParcela Or FrmVolcar.FitoParcelaAsesorada Or FrmVolcar.FitoSemilla Or FrmVolcar.FitoLocales Or FrmVolcar.FitoPostcosecha Or FrmVolcar.FitoTransporte Or FrmVolcar.Fertilizacion Then .dtMaterialesSelect = DtMaterialesChk
                If FrmVolcar.Analisis Then .dtAnalisisSelect = DtVentasChk
                If FrmVolcar.Ventas Then .dtVentasSelect = DtAnalVentas
                Try
                    ' If ExecuteTask throws, IDTask keeps its default Guid.Empty, so the Finally
                    ' block skips the success prompt. A returned Guid is later used as the
                    ' IDCuaderno filter when opening BDGCUADCAMPEST.
                    IDTask = ExpertisApp.ExecuteTask(Of BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno, Guid)(AddressOf BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno, DatosVolcado)
                Catch ex As Exception
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Me.Cursor = Cursors.Default
                    If Not IDTask.Equals(Guid.Empty) Then
                        ' The two extra arguments, NCuaderno and vbCrLf, go with the two | marks
                        ' in the message text. Answering Yes opens the notebook maintenance
                        ' filtered to the returned IDCuaderno.
                        If ExpertisApp.GenerateMessage("El volcado de datos en el Cuaderno | se ha realizado correctamente.|¿Desea visualizar sus datos ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, NCuaderno, vbCrLf) = DialogResult.Yes Then
                            CargarMantenimiento("BDGCUADCAMPEST", New Engine.FilterItem("IDCuaderno", Engine.FilterOperator.Equal, IDTask, Engine.FilterType.Guid), Nothing)
                        End If
                    End If
                    ' This runs in Finally, so the checks on every chosen section's grid are
                    ' cleared even after a failed task. Grids for sections that were not chosen
                    ' keep their checks.
                    If FrmVolcar.FincasSigpac Then Me.GridFincasSigpac.UnCheckAllRecords()
                    If FrmVolcar.Operarios Then Me.GridOperarios.UnCheckAllRecords()
                    If FrmVolcar.Centros Then Me.GridCentros.UnCheckAllRecords()
                    If FrmVolcar.FitoParcela Or FrmVolcar.FitoParcelaAsesorada Or FrmVolcar.FitoSemilla Or FrmVolcar.FitoLocales Or FrmVolcar.FitoPostcosecha Or FrmVolcar.FitoTransporte Or FrmVolcar.Fertilizacion Then Me.GridMateriales.UnCheckAllRecords()
                    If FrmVolcar.Analisis Then Me.GridAnalisis.UnCheckAllRecords()
                    If FrmVolcar.Ventas Then Me.GridVentas.UnCheckAllRecords()
                End Try
            End With
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the saved-filter menu from scratch. The array and the commands are emptied, then
    ''' the filters saved for this ProgramID are fetched. Each filter becomes a checkbox command
    ''' whose click is handled by CargarFiltro.
    ''' </summary>
    Protected Overridable Sub LoadFiltros()
        ' ReDim Preserve with an upper bound of -1 leaves FiltrosPrograma as a zero-length array
        ' before the task result replaces it.
        ReDim Preserve Me.FiltrosPrograma(-1)
        ' Clearing first means calling LoadFiltros again does not duplicate menu entries.
        Me.Filtros1.Commands.Clear()
        FiltrosPrograma = ExpertisApp.ExecuteTask(Of Guid, BdgFiltroCISuperior.FiltroSuperiorInfo())( _
            AddressOf BdgFiltroCISuperior.CargarFiltros, Me.ProgramInfo.ProgramID)
        ' With no saved filters, the delete command is disabled, as in
        ' LoadConfigToolbar.
        If Not Me.FiltrosPrograma Is Nothing AndAlso Me.FiltrosPrograma.Length > 0 Then
            For Each Filtro As BdgFiltroCISuperior.FiltroSuperiorInfo In Me.FiltrosPrograma
                Dim cm As New Janus.Windows.UI.CommandBars.UICommand
                cm.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckBoxCommand
                ' The command key is the filter's IDFiltro as text, and the menu shows DescFiltro.
                cm.Key = CStr(Filtro.IDFiltro)
                cm.Text = Filtro.DescFiltro
                AddHandler cm.Click, AddressOf CargarFiltro
                Me.Filtros1.Commands.Add(cm)
            Next
            Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

End Class
