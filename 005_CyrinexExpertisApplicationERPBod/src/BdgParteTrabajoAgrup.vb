' Maintenance form for a grouped work record that collects selected finca lines, together with
' material, labour (MOD), centre and miscellaneous grids, and passes them to ObraParteAgrupado to
' generate work records or to copy the whole record. On load it fills the combo sources, registers
' toolbar and grid actions, and adds a master-linked data item for material lots keyed by
' IDParteAgrupado, then initialises the lots. The current row's Estado field controls editing.
' Navigation enables panels, new grid rows, key columns and the generate command only while Estado
' is 0 or null. Mark-all actions also do nothing otherwise. Business calls exchange data through
' event dictionaries: outgoing calls carry the zone filter, and returning calls replace the four
' detail grids.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

#End Region

Partial Public Class BdgParteTrabajoAgrup

    Inherits SimpleMnto

#Region "Constantes"

#End Region

#Region "Atributos"
#End Region

#Region "Controles"
#End Region

#Region "Métodos de inicialización"

    ''' <summary>
    ''' Enum sources and actions are set up first; InitializeLotes runs only after LoadNeededData
    ''' has added the lots data item.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Carga los Elementos de un Enumerado
        Me.LoadEnums()

        Me.LoadToolbarActions()
        Me.LoadGridActions()
        Me.LoadNeededData()
        ' Inicializa los Lotes Material
        Me.InitializeLotes()

    End Sub

    Private Sub LoadEnums()
        ' Planned defaults to Si; the factor combo gets no default and is cleared again on every
        ' navigation.
        Me.cbxPlanificado.DataSource = New EnumData("enumBoolean")
        Me.cbxPlanificado.Value = enumBoolean.Si

        Me.cbxFactor.DataSource = New EnumData("enumFactor")

        'Cargamos el estado:
        Me.cmbEstado.DataSource = New EnumData("enumBdgEstadoParteAgrupado")

    End Sub

    Private Sub LoadToolbarActions()

        ' cnGENTRABAJOS is also the key the Navigated handler uses to hide this command when the
        ' record is not pending.
        FormActions.Add( _
            cnGENTRABAJOS, _
            New ActionProcedure(AddressOf Me.AccionGenerarTrabajo), _
            ExpertisApp.GetIcon("xPrepExpediciones.ico") _
        )

        FormActions.Add( _
            "Duplicar Parte", _
            New ActionProcedure(AddressOf Me.AccionDuplicarParte), _
            ExpertisApp.GetIcon("xCopiaTipoTrabajo.ico") _
        )
    End Sub

    Private Sub LoadGridActions()

        ' Separators keep the mark/unmark pair apart from the actions that open related
        ' maintenance forms for the focused line.
        GridLineas.AddSeparator()

        GridLineas.Actions.Add( _
            cnMARCARTODO, _
            New ActionProcedure(AddressOf Me.AccionMarcarTodo), _
            ExpertisApp.GetIcon("selection_delete.ico") _
        )

        GridLineas.Actions.Add( _
           cnDESMARCARTODO, _
           New ActionProcedure(AddressOf Me.AccionDesmarcarTodo), _
           ExpertisApp.GetIcon("selection.ico") _
       )

        GridLineas.AddSeparator()

        GridLineas.Actions.Add( _
            cnABRIROBRASFINCASCAMPAÑA, _
            New ActionProcedure(AddressOf Me.AccionAbrirObrasFincasCampaña), _
            ExpertisApp.GetIcon("component_new.ico") _
        )

        GridLineas.Actions.Add( _
            cnABRIROBRASFINCAS, _
            New ActionProcedure(AddressOf Me.AccionAbrirObrasFincas), _
            ExpertisApp.GetIcon("component_new.ico") _
        )

        GridLineas.Actions.Add( _
            cnABRIRFINCAS, _
            New ActionProcedure(AddressOf Me.AccionAbrirFinca), _
            ExpertisApp.GetIcon("xElementosAmort.ico") _
        )

        GridMateriales.Actions.Add( _
            cnABRIRMAT, _
            New ActionProcedure(AddressOf Me.AccionAbrirArt), _
            ExpertisApp.GetIcon("xArticulos.ico") _
        )

    End Sub

    Private Sub LoadNeededData()

        ' The master relation links this view to the current record through IDParteAgrupado on
        ' both sides, so the lots shown follow the selected grouped record.
        Me.mLotesMaterialNeededData = New NeededData( _
            "vBdgObraParteAgrupadoMaterialLote", _
            RelationMode.Master, _
            New String() {"IDParteAgrupado"}, _
            New String() {"IDParteAgrupado"} _
        )
        Me.AddDataItem(Me.mLotesMaterialNeededData)

    End Sub

#End Region

#Region "Acciones"

    ''' <summary>
    ''' Builds a table of marked lines, requires a date and subtype, then runs GenerarPartesTrabajos
    ''' as an application task and requeries. If GridLineas has no source or no row is marked, only
    ''' the "no lines selected" warning appears.
    ''' </summary>
    Private Sub AccionGenerarTrabajo()

        Dim _dt As DataTable = Nothing

        Dim objrw As DataRow
        If Not Me.GridLineas.DataSource Is Nothing Then
            ' The filter is composed in ADO syntax so it can be passed straight to
            ' DataTable.Select.
            Dim markFilter As String = New BooleanFilterItem("Marca", True).Compose(New AdoFilterComposer)
            ' Clone copies the schema only; ImportRow then copies each marked row with its values
            ' and row state.
            _dt = Me.GridLineas.DataSource.clone


            For Each objrw In Me.GridLineas.DataSource.Select(markFilter)
                _dt.ImportRow(objrw)
            Next

        End If

        If Not _dt Is Nothing AndAlso _dt.Rows.Count > 0 Then

            ' Checked only once marked lines exist, so an empty selection is reported first;
            ' Length rejects both null and empty values.
            If Not Length(Me.cbxFecha.Value) > 0 OrElse Not Length(Me.advIDSubTipoTrabajo.Text) > 0 Then
                ExpertisApp.GenerateMessage("El {0} y el {1} son datos obligatorios para poder generar generar Trabajos.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, lblFecha.Text, lblSubTipo.Text)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' The payload carries the current record key, the marked lines and the date; the
            ' detail grids are attached whole, not filtered to marked lines.
            Dim objData As New ObraParteAgrupado.dataDatosParteAgrupado(CType(Me.CurrentRow("IDParteAgrupado"), Guid), _dt, Me.cbxFecha.Value, String.Empty)

            objData.dtMateriales = Me.GridMateriales.DataSource
            objData.dtMod = Me.GridMOD.DataSource
            objData.dtCentros = Me.GridCentros.DataSource
            objData.dtVarios = Me.GridVarios.DataSource

            ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosParteAgrupado)(AddressOf ObraParteAgrupado.GenerarPartesTrabajos, objData)
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Proceso Finalizado.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            ' The form data is reloaded after generation so the screen reflects what the task
            ' wrote.
            Me.Requery.InvokeOnClick()

        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Copies the current record through CopiarParteAgrupado; a null result or an empty destination
    ''' ID counts as failure. On success the user may jump to the copy, located with a GUID filter
    ''' on IDParteAgrupado.
    ''' </summary>
    Private Sub AccionDuplicarParte()
        If ExpertisApp.GenerateMessage("Se va a duplicar el parte actual. ¿Desea continuar?", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim res As ObraParteAgrupado.CopiarParteAgrupadoResult = ExpertisApp.ExecuteTask(Of Guid, ObraParteAgrupado.CopiarParteAgrupadoResult)(AddressOf ObraParteAgrupado.CopiarParteAgrupado, CType(Me.CurrentRow("IDParteAgrupado"), Guid))
            ' Nz turns a null destination ID into Guid.Empty, so both cases fall into the failure
            ' branch.
            If res Is Nothing OrElse CType(Nz(res.IDParteAgrupadoDestino, Guid.Empty), Guid) = Guid.Empty Then
                ExpertisApp.GenerateMessage("No se ha podido duplicar el parte. Ha sucedido un error inesperado.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Else
                If ExpertisApp.GenerateMessage("Se ha realizado la copia en el parte |. ¿Desea abrir su mantenimiento?", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, res.NParteAgrupadoDestino) = Windows.Forms.DialogResult.Yes Then
                    Me.GotoRecord(DataProviderActions.GetFirstRecord, New GuidFilterItem("IDParteAgrupado", res.IDParteAgrupadoDestino))
                End If
            End If
        End If
    End Sub

    Private Sub AccionMarcarTodo()
        MarcarDesmarcarTodo(True)
    End Sub

    Private Sub AccionDesmarcarTodo()
        MarcarDesmarcarTodo(False)
    End Sub

    ''' <summary>
    ''' Sets Marca on every line. When marking, Cantidad is reset to the line's Superficie, so a
    ''' line with Superficie 3.5 gets Cantidad 3.5; unmarking leaves Cantidad as it was.
    ''' AsignarPorcentaje then runs over the updated lines. Nothing happens unless Estado is 0 (null
    ''' counts as 0) and the grid has a source.
    ''' </summary>
    Private Sub MarcarDesmarcarTodo(ByVal marca As Boolean)

        Dim drMain As DataRow

        If Nz(Me.CurrentRow("Estado"), 0) <> 0 OrElse Me.GridLineas.DataSource Is Nothing Then
            Exit Sub
        End If

        ' Select() with no filter returns every row of the table as an array.
        For Each drMain In CType(Me.GridLineas.DataSource, DataTable).Select()
            drMain("Marca") = marca
            If marca Then drMain("Cantidad") = drMain("Superficie")
        Next

        AsignarPorcentaje()

    End Sub

    ''' <summary>
    ''' IDObraCampaña and IDObra both open the same OBRAFINCA form, each filtered by its own column
    ''' of the focused line; an empty value opens nothing.
    ''' </summary>
    Private Sub AccionAbrirObrasFincasCampaña()
        If Length(Me.GridLineas.Value("IDObraCampaña")) > 0 Then
            ExpertisApp.OpenForm("OBRAFINCA", New NumberFilterItem("IDObra", Me.GridLineas.Value("IDObraCampaña")))
        End If
    End Sub

    Private Sub AccionAbrirObrasFincas()
        If Length(Me.GridLineas.Value("IDObra")) > 0 Then
            ExpertisApp.OpenForm("OBRAFINCA", New NumberFilterItem("IDObra", Me.GridLineas.Value("IDObra")))
        End If
    End Sub

    ''' <summary>
    ''' Unlike the obra actions, there is no empty check here; the GUID filter is built from
    ''' whatever the focused line holds.
    ''' </summary>
    Private Sub AccionAbrirFinca()
        ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem("IDFinca", Me.GridLineas.Value("IDFinca")))
    End Sub

    Private Sub AccionAbrirArt()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Me.GridMateriales.GetValue("IDArticulo")))
    End Sub


#End Region

#Region "Eventos"

    ''' <summary>
    ''' Replaces a detail grid only when its key is present in e.Data; absent keys leave that grid
    ''' unchanged, and a null dictionary leaves all grids alone.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_BusinessCalled(ByVal sender As Object, ByVal e As Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If e.Data Is Nothing Then
            Exit Sub
        End If



        If e.Data.ContainsKey("Materiales") Then
            Me.GridMateriales.DataSource = e.Data("Materiales")
        End If

        If e.Data.ContainsKey("Mod") Then
            Me.GridMOD.DataSource = e.Data("Mod")
        End If

        If e.Data.ContainsKey("Centros") Then
            Me.GridCentros.DataSource = e.Data("Centros")

        End If

        If e.Data.ContainsKey("Varios") Then
            Me.GridVarios.DataSource = e.Data("Varios")
        End If

    End Sub

    ''' <summary>
    ''' The zone filter joins the call context only when advZona has text; CheckChanges then
    ''' receives the same event arguments.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        If Length(Me.advZona.Text) > 0 Then
            e.Data.Context.Add("IDZonaFinca", Me.advZona.Text)
        End If
        ' Envia los Lotes Material a Borrar
        CheckChanges(e)
    End Sub

    ''' <summary>
    ''' ValidarDatosLotes runs only when lots were deleted in this edit; a failed check cancels the
    ''' cancel, so the record stays in edit.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        If Me.mblnLotesDeleted Then
            ' Comprueba que los Lotes Material estén bien
            If Not Me.ValidarDatosLotes() Then
                ExpertisApp.GenerateMessage("Lotes no válidos.")
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' A new record starts with all five grids unbound and the finca filters cleared; subtype and
    ''' invoice lookups are re-enabled because Navigated may have disabled them.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        Me.advIDFactura.Enabled = True
        Me.advIDSubTipoTrabajo.Enabled = True
        Me.GridLineas.DataSource = Nothing
        Me.GridMateriales.DataSource = Nothing
        Me.GridMOD.DataSource = Nothing
        Me.GridCentros.DataSource = Nothing
        Me.GridVarios.DataSource = Nothing
        Me.advIDFinca.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value
        InicializarCampos()
    End Sub

    ''' <summary>
    ''' Manual distribution is switched off on every new record.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        Me.fwiRepartoManual.Checked = False
    End Sub
    ''' <summary>
    ''' Resets the finca filters and the lots-deleted flag; shared by the adding and updated
    ''' handlers.
    ''' </summary>
    Private Sub InicializarCampos()
        Me.advIDFinca.Value = DBNull.Value
        Me.advZona.Value = DBNull.Value
        Me.advIDFincaHija.Value = DBNull.Value
        Me.mblnLotesDeleted = False
    End Sub

    Private Sub BdgParteTrabajoAgrup_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        InicializarCampos()
    End Sub


    ''' <summary>
    ''' Runs only when the form holds records. borrar is true when Estado is 0 or null, and it
    ''' drives the generate command's visibility, panel enablement and key-column editing. Subtype
    ''' is editable only on new unsaved rows. The invoice and delivery-note lookups exclude each
    ''' other, so filling one disables the other.
    ''' </summary>
    Private Sub BdgParteTrabajoAgrup_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        If Me.RecordsState <> Engine.UI.RecordsState.Empty Then
            Dim borrar As Boolean
            Me.mblnLotesDeleted = False
            Me.ulDescSubtipotrabajo.Text = String.Empty
            If Length(Me.advIDSubTipoTrabajo.Text) > 0 Then
                Dim subTipoTrabajo As New ObraSubtipoTrabajo()
                ' The subtype description is looked up by the three-part key of obra type, work
                ' type and subtype; an empty result leaves the label blank.
                Dim dt As DataTable = subTipoTrabajo.SelOnPrimaryKey(Me.txtIDTipoObra.Text, Me.txtIDTipoTrabajo.Text, Me.advIDSubTipoTrabajo.Text)
                If dt.Rows.Count > 0 Then
                    ' Appending String.Empty turns a DBNull description into an empty string.
                    Me.ulDescSubtipotrabajo.Text = dt.Rows(0).Item("DescSubtipoTrabajo") & String.Empty
                End If
            End If
            ' si el estado es pendiente se habilita la edición y la generación de trabajos
            borrar = (Nz(CurrentRow("Estado"), 0) = 0)

            UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands(cnGENTRABAJOS).IsVisible = borrar
            Panel1.Enabled = borrar
            pnlFiltrosFinca.Enabled = borrar
            fraGrupoOperarios.Enabled = borrar
            HabilitaGrid(Me.GridLineas, borrar, "CFinca")
            HabilitaGrid(Me.GridMateriales, borrar, "IDArticulo", "IDAlmacen")
            HabilitaGrid(Me.GridMOD, borrar, "IDOperario", "IDHora", "IDCategoria")
            HabilitaGrid(Me.GridCentros, borrar, "IDCentro")
            HabilitaGrid(Me.GridVarios, borrar, "IDVarios")

            Me.advIDSubTipoTrabajo.Enabled = Me.CurrentRow.RowState = DataRowState.Added
            Me.advIDFactura.Enabled = Length(Me.advIDAlbaran.Text) = 0
            Me.advIDAlbaran.Enabled = Length(Me.advIDFactura.Text) = 0

            ' Filter and entry fields are cleared on every navigation so values picked for one
            ' record do not carry into the next.
            Me.advIDFinca.Value = DBNull.Value
            Me.advZona.Value = DBNull.Value
            Me.advIDFincaHija.Value = DBNull.Value
            Me.advIDFinca.Value = DBNull.Value
            Me.advIDFincaHija.Value = DBNull.Value
            Me.advIDGrupo.Text = String.Empty
            Me.advIDHora.Text = String.Empty
            Me.ntxCantidad.Value = 0
            Me.cbxFactor.Value = DBNull.Value
            ' aqui se controla si se reparte de forma manual o no:
            CheckRepartoManual()
            ' ponemos de obtener los valores por defecto
            LoadGridDefaultValues()
        End If
    End Sub

    ''' <summary>
    ''' Toggles new-row insertion and switches only the named columns between TextBox and NoEdit;
    ''' other columns keep their edit type. Each name passed must exist in grd.Columns.
    ''' </summary>
    Private Sub HabilitaGrid(ByVal grd As Grid, ByVal activo As Boolean, ByVal ParamArray advs() As String)
        If activo Then
            grd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            For Each campo As String In advs
                grd.Columns(campo).EditType = Janus.Windows.GridEX.EditType.TextBox
            Next
        Else
            grd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            For Each campo As String In advs
                grd.Columns(campo).EditType = Janus.Windows.GridEX.EditType.NoEdit
            Next
        End If
    End Sub


#End Region

End Class
