' Shows the production-planning needs for the current user either line by line in GridSinAgrupar
' or grouped by article and day window in GridAgrupFecha, and lets the user act on the checked or
' current rows. EstadoAgrup holds the active mode: grouping actions set it before calling the
' business grouping task, and every later query, grid action and report reads it to choose the
' grid, the view and the filters. Each query passes through AplicarFiltros, which builds the
' filter from the search controls and then points the primary grid at the view for the current
' mode. Generating orders and adjusting origins send the checked rows to another form, and
' FrmActionClosed unchecks and reloads when that form closes. Option Compare Text makes string
' comparisons in this file case-insensitive, including the Select Case on the report alias.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Business.Planificacion.MRPAjustesValores
Imports Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion

Public Class CIPlanifProduccion
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Current grouping mode. Weekly, monthly and custom-day grouping all store
    ''' AgruparArticuloDias, so the grid choice and the report checks treat those three modes the
    ''' same way.
    ''' </summary>
    Private EstadoAgrup As Business.BusinessEnum.EnumGridAgrup = Nothing
    ''' <summary>
    ''' Label for the grouping level, sent to the grouped report's TipoAgrupacion formula. It is
    ''' cleared when the form returns to the ungrouped mode.
    ''' </summary>
    Private MstrNivelAgrup As String

#Region " Windows Forms Designer Generated Code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    '' MÉTODOS PROPIOS DEL MANTENIMIENTO RELACIONADOS CON LA INTERFAZ

    Private Sub LoadFormActions()
        Me.FormActions.Add("Lanzar Planificación", New ActionProcedure(AddressOf AccionLanzarPlanificacionOL))
        AddSeparator()
        Me.FormActions.Add("Sin Agrupar", New ActionProcedure(AddressOf AccionSinAgrupar))
        Me.FormActions.Add("Agrupar Artículo", New ActionProcedure(AddressOf AccionAgruparArticulo))
        Me.FormActions.Add("Agrupar Artículo Días", New ActionProcedure(AddressOf AccionAgruparArticuloDias))
        Me.FormActions.Add("Agrupar Artículo Semanal", New ActionProcedure(AddressOf AccionAgruparArticuloSemana))
        Me.FormActions.Add("Agrupar Artículo Mensual", New ActionProcedure(AddressOf AccionAgruparArticuloMes))
        AddSeparator()
        Me.FormActions.Add("Ajustar Valores / Generar OF", New ActionProcedure(AddressOf AccionGenerarOF))
        AddSeparator()
        Me.FormActions.Add("Ajustar Origen Planificación", New ActionProcedure(AddressOf AccionAjustarOrigenPlanificacion))

        ' Enables the ExecuteActions toolbar command that holds the actions added above. Later
        ' handlers find the "Ajustar Origen Planificación" sub-command through this command by its
        ' caption, so renaming the action here also means changing those lookups.
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' The ungrouped grid gets the document and initial/previous article actions because those
    ''' columns exist only on individual need lines. The grouped grid gets only the actions that
    ''' work from IDArticulo.
    ''' </summary>
    Private Sub LoadGridActions()
        GridSinAgrupar.Actions.Add("Ver Documento", New ActionProcedure(AddressOf AccionCargarDocumentos))
        GridSinAgrupar.Actions.Add("Ver Detalle Artículo", New ActionProcedure(AddressOf AccionCargarDetalleArticulo))
        GridSinAgrupar.Actions.Add("Ver Artículo", New ActionProcedure(AddressOf AccionCargarArticulo))
        GridSinAgrupar.Actions.Add("Ver Artículo Inicial", New ActionProcedure(AddressOf AccionCargarArticuloInicial))
        GridSinAgrupar.Actions.Add("Ver Artículo Anterior", New ActionProcedure(AddressOf AccionCargarArticuloAnterior))
        GridSinAgrupar.AddSeparator()
        GridSinAgrupar.Actions.Add("Necesidades de Materiales por Artículo Inicial", New ActionProcedure(AddressOf AccionAbrirMRPComprasInicial))
        GridSinAgrupar.Actions.Add("Necesidades de Materiales por Artículo Anterior", New ActionProcedure(AddressOf AccionAbrirMRPComprasAnterior))

        GridAgrupFecha.Actions.Add("Ver Detalle Artículo", New ActionProcedure(AddressOf AccionCargarDetalleArticulo))
        GridAgrupFecha.Actions.Add("Ver Artículo", New ActionProcedure(AddressOf AccionCargarArticulo))
        GridAgrupFecha.AddSeparator()
        GridAgrupFecha.Actions.Add("Necesidades de Materiales por Artículo Inicial", New ActionProcedure(AddressOf AccionAbrirMRPComprasInicial))
        GridAgrupFecha.Actions.Add("Necesidades de Materiales por Artículo Anterior", New ActionProcedure(AddressOf AccionAbrirMRPComprasAnterior))
    End Sub

    Private Sub LoadEnums()
        ' The combo and the grid column both draw on enumTipoOrigenPlanif, so the column shows the
        ' same names the filter offers. NoEdit stops the origin from being changed in the grid.
        CmbOrigen.DataSource = EnumData.EnumView("enumTipoOrigenPlanif")
        ' Campo Origen
        EnumData.PopulateValueList("enumTipoOrigenPlanif", GridSinAgrupar.Columns("Origen"))
        GridSinAgrupar.Columns("Origen").EditType = Janus.Windows.GridEX.EditType.NoEdit
        EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar
    End Sub

    Private Sub LoadDatos()
        ' Runs after LoadEnums during Load, so the first query always starts in the ungrouped
        ' mode.
        EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar
    End Sub

#Region " Acciones Programadas "

    ''' <summary>
    ''' Precondition for generating orders. It picks the grid for the current mode and returns
    ''' False, with a message, when nothing is checked or when any checked row has Necesidad of zero
    ''' or less. Example: checked needs 5, 0 and 2 give the filter "Necesidad &lt;= 0" one match, so
    ''' the result is False.
    ''' </summary>
    Public Function ComprobarNecesidad() As Boolean
        Dim BlnRealizarProceso As Boolean = True
        Dim GridAcciones As Grid

        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                GridAcciones = Me.GridSinAgrupar
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo, BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                GridAcciones = Me.GridAgrupFecha
        End Select

        If GridAcciones.CheckedRecordsCount > 0 Then
            Dim FilterNecesidad As New Cyrinex.Expertis.Engine.Filter
            FilterNecesidad.Add(New NumberFilterItem("Necesidad", FilterOperator.LessThanOrEqual, 0))
            ' The filter is turned into ADO expression syntax so that DataTable.Select can
            ' evaluate it on the checked rows.
            Dim StrFiltro As String = FilterNecesidad.Compose(New AdoFilterComposer)

            Dim TotalNecesidad() As DataRow = GridAcciones.CheckedRecords.Select(StrFiltro)
            If (Not TotalNecesidad Is Nothing AndAlso TotalNecesidad.Length > 0) Then
                ExpertisApp.GenerateMessage("Revise que los registros marcados, tengan una necesidad.")
                BlnRealizarProceso = False
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            BlnRealizarProceso = False
        End If

        Return BlnRealizarProceso
    End Function

    Private Sub AccionLanzarPlanificacionOL()
        ' Once the dialog returns OK, the planning runs, the mode resets to ungrouped, the
        ' line-level filters are re-enabled and Execute reloads the grid with the new results.
        Dim frmLanzar As New frmLanzarPlanifProduccion
        If frmLanzar.ShowDialog() = DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            LanzarPlanif()
            ' Estado de agupación, Sin Agrupar Necesidades
            EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar
            MostrarOculComp(EstadoAgrup, True)
            Execute()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub LanzarPlanif()
        ' Llamada al proceso
        ExpertisApp.ExecuteTask(Of Object)(AddressOf PlanificacionFabricacion.LanzamientoPlanificacion, Nothing)
    End Sub

    Private Sub AccionGenerarOF()
        ' Stops before any business call if ComprobarNecesidad rejects the checked rows.
        If Not ComprobarNecesidad() Then Exit Sub

        Dim blnAgrupado As Boolean
        Dim dtResultado As DataTable
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                dtResultado = GridSinAgrupar.CheckedRecords
                blnAgrupado = False
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo, BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                dtResultado = GridAgrupFecha.CheckedRecords
                blnAgrupado = True
        End Select

        ' The mode decides whether need lines or groups are sent and which ID field
        ' GenerarPropuestaOrdenes reads.
        If Not dtResultado Is Nothing AndAlso dtResultado.Rows.Count > 0 Then
            ' The adjustment form receives only the parent alias and the grouped flag, not the
            ' rows. The selection reaches the business layer through this task, which runs before
            ' the form opens.
            GenerarPropuestaOrdenes(dtResultado, blnAgrupado)

            Dim Params As New Hashtable
            Params.Add("AliasParent", ProgramInfo.Alias)
            Params.Add("Agrupado", blnAgrupado)

            ' Closes an instance that is already open so the form reopens with the current
            ' parameters.
            If (ExpertisApp.IsFormOpen("CIORDACRE")) Then ExpertisApp.CloseForm("CIORDACRE")
            Dim frmAjustes As Form = ExpertisApp.OpenForm("CIORDACRE", Nothing, Params, Me)
            ' When the adjustment form closes, this form unchecks its rows and reloads.
            AddHandler frmAjustes.Closed, AddressOf FrmActionClosed
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Builds one integer slot per row, holding IDNecesidad for lines or IDGrupo for groups. Rows
    ''' whose Necesidad is not positive keep the default 0. Example: ungrouped rows with IDs 10, 11
    ''' and 12 and needs 4, 0 and 3 give {10, 0, 12}. The array and the flag go in a DataAddTablaMRP
    ''' to AddTablaMRPAjustesValores.
    ''' </summary>
    Private Sub GenerarPropuestaOrdenes(ByVal Dt As DataTable, ByVal Agrupado As Boolean)
        If Not Dt Is Nothing Then
            Dim intChecks(Dt.Rows.Count - 1) As Integer
            Dim StrIDField As String = "IDNecesidad"
            If Agrupado Then StrIDField = "IDGrupo"
            Dim Dr As DataRow
            Dim i As Integer
            For i = 0 To Dt.Rows.Count - 1
                Dr = Dt.Rows(i)
                If Dr("Necesidad") > 0 Then intChecks(i) = CInt(Dr(StrIDField))
            Next
            ' llamada al proceso
            Dim Nec As New DataAddTablaMRP(intChecks, Agrupado)
            ExpertisApp.ExecuteTask(Of DataAddTablaMRP)(AddressOf AddTablaMRPAjustesValores, Nec)
        End If
    End Sub

    Private Sub AccionAjustarOrigenPlanificacion()
        ' The grid follows the mode, although the grouping actions hide this action, so in
        ' practice it runs from the ungrouped grid.
        Dim GridAcciones As Grid
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                GridAcciones = Me.GridSinAgrupar
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo, BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                GridAcciones = Me.GridAgrupFecha
        End Select

        If GridAcciones.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a Ajustar.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
        Else

            'Apertura de Frm de Ajustar Origen
            Dim FrmApertura As Form
            ' Collects distinct IDLineaPlan values from the checked rows. Example: rows with 7, 7
            ' and 9 give the list {7, 9}, which reaches the target form as the IDsLineaPlan
            ' parameter.
            Dim SelectedItems As List(Of Object) = GridAcciones.CheckedRecords.AsEnumerable().Select(Function(c As DataRow) c("IDLineaPlan")).Distinct.ToList()

            Dim Params As New Hashtable()
            Params("IDsLineaPlan") = SelectedItems

            Dim StrForm As String = "CIAJUMRPPROD"
            ' Closes any open instance so the new set of IDs is the one used.
            If ExpertisApp.IsFormOpen(StrForm) Then
                ExpertisApp.CloseForm(StrForm)
            End If

            FrmApertura = ExpertisApp.OpenForm(StrForm, Nothing, Params, Me)

            AddHandler FrmApertura.Closed, AddressOf FrmActionClosed
        End If
    End Sub

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        ' The handler is removed first so the closed form keeps no reference to this form. The
        ' checks are then cleared and the grid reloaded to show what the other form changed.
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        UnCheckAllRecords()
        Execute()
    End Sub

    Private Sub AccionSinAgrupar()
        ' Switches only when the form is grouped: it clears the report label, shows the ungrouped
        ' grid, re-enables the line-level filters and makes that grid primary. The adjust-origin
        ' action is shown again in either case.
        If Not EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar Then
            MstrNivelAgrup = String.Empty
            EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar
            MostrarOculComp(BusinessEnum.EnumGridAgrup.SinAgrupar, True)
            Me.CIPrimaryObject = Me.GridSinAgrupar
        End If
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Shared by every grouping action. The caller must set EstadoAgrup first, because
    ''' MostrarOculComp below reads it. Dias is 0 for grouping by article only, 7 for weekly, 30 for
    ''' monthly, or the user's value. The filter built from the control values is handed to
    ''' AgruparNecesidadesFabricacion together with Dias.
    ''' </summary>
    Private Sub AccionAgrupar(ByVal Dias As Integer)
        Cursor = Cursors.WaitCursor
        Dim Filtro As New Filter
        If Length(AdvArticulo.Value) > 0 Then Filtro.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
        If Length(AdvArticuloInicial.Value) > 0 Then Filtro.Add("IDArticuloInicial", FilterOperator.Equal, AdvArticuloInicial.Value)
        If Length(AdvArticuloAnterior.Value) > 0 Then Filtro.Add("IDArticuloAnterior", FilterOperator.Equal, AdvArticuloAnterior.Value)
        If Length(CmbOrigen.Value) > 0 Then Filtro.Add("Origen", FilterOperator.Equal, CmbOrigen.Value)
        If Length(TxtDocumento.Text) > 0 Then Filtro.Add("NDocumento", FilterOperator.Equal, TxtDocumento.Text)
        If Length(AdvCliente.Value) > 0 Then Filtro.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value)

        Dim NecAgrup As New DataAgrupNecesidadesFab(Dias, Filtro)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion.DataAgrupNecesidadesFab) _
            (AddressOf AgruparNecesidadesFabricacion, NecAgrup)
        Cursor = Cursors.Default
        ' False disables the line-level filter controls, which AplicarFiltros ignores in grouped
        ' modes anyway.
        MostrarOculComp(EstadoAgrup, False)
        Me.CIPrimaryObject = Me.GridAgrupFecha
        ' Adjusting origins works on IDLineaPlan of individual lines, so the action is hidden
        ' while the form is grouped.
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticulo()
        ' Regroups only when the form is not already grouped by article. The label is set after
        ' the grouping call.
        If Not EstadoAgrup = BusinessEnum.EnumGridAgrup.AgruparArticulo Then
            EstadoAgrup = BusinessEnum.EnumGridAgrup.AgruparArticulo
            AccionAgrupar(0)
            MstrNivelAgrup = ExpertisApp.Traslate("Artículo")
        End If
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticuloDias()
        Dim frmPedirDias As New frmArticuloDias
        If frmPedirDias.ShowDialog = DialogResult.OK Then
            ' A cancelled dialog or a day count of zero leaves the mode, the grids and the label
            ' unchanged.
            If (frmPedirDias.NumDias <> 0) Then
                Dim Dias As Integer = frmPedirDias.NumDias
                EstadoAgrup = BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                AccionAgrupar(Dias)
                ' Example: 15 days gives the label "15 " followed by the translated word for days.
                MstrNivelAgrup = Dias & " " & ExpertisApp.Traslate("Días")
            End If
        End If
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticuloSemana()
        ' Weekly grouping has no mode of its own. It uses the days mode with 7 and regroups each
        ' time, even if the form is already grouped that way.
        EstadoAgrup = BusinessEnum.EnumGridAgrup.AgruparArticuloDias
        AccionAgrupar(7)
        MstrNivelAgrup = ExpertisApp.Traslate("Semanal")
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionAgruparArticuloMes()
        EstadoAgrup = BusinessEnum.EnumGridAgrup.AgruparArticuloDias
        ' Monthly grouping uses a fixed 30-day window, not calendar months.
        AccionAgrupar(30)
        MstrNivelAgrup = ExpertisApp.Traslate("Mensual")
        Me.Toolbar.Commands("ExecuteActions").Commands("Ajustar Origen Planificación").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub AccionCargarDetalleArticulo()
        ' Reads IDArticulo from the current row of the grid for the mode. The range case covers
        ' every enum value numerically between AgruparArticulo and AgruparArticuloDias.
        Dim StrIDArticulo As String = String.Empty
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                ' Appending String.Empty turns a Nothing value into an empty string, so the length
                ' check below can skip the dialog.
                StrIDArticulo = GridSinAgrupar.GetValue("IDArticulo") & String.Empty
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                StrIDArticulo = GridAgrupFecha.GetValue("IDArticulo") & String.Empty
        End Select
        If Length(StrIDArticulo) > 0 Then
            Dim frmDetalleArticulo As New frmPlanifDetalle
            frmDetalleArticulo.StrIDArticulo = StrIDArticulo
            frmDetalleArticulo.ShowDialog()
        End If
    End Sub

    Private Sub AccionCargarArticulo()
        Dim StrIDArticulo As String = String.Empty
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                StrIDArticulo = GridSinAgrupar.GetValue("IDArticulo") & String.Empty
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                StrIDArticulo = GridAgrupFecha.GetValue("IDArticulo") & String.Empty
        End Select
        ' The ID is passed even when it is empty. What happens then is up to AbrirArticulo.
        GeneralPlanifProduccion.AbrirArticulo(StrIDArticulo)
    End Sub

    Private Sub AccionCargarArticuloAnterior()
        Dim StrIDArticulo As String = String.Empty
        ' The previous article exists only on need lines, so in grouped modes an empty ID is
        ' passed on.
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                StrIDArticulo = GridSinAgrupar.GetValue("IDArticuloAnterior") & String.Empty
        End Select
        GeneralPlanifProduccion.AbrirArticulo(StrIDArticulo)
    End Sub

    Private Sub AccionCargarArticuloInicial()
        Dim StrIDArticulo As String = String.Empty
        ' The initial article exists only on need lines, so in grouped modes an empty ID is passed
        ' on.
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                StrIDArticulo = GridSinAgrupar.GetValue("IDArticuloInicial") & String.Empty
        End Select
        GeneralPlanifProduccion.AbrirArticulo(StrIDArticulo)
    End Sub

    Private Sub AccionCargarDocumentos()
        ' Always reads the ungrouped grid, which is the only grid that offers this action.
        Dim TipoOrigen As BusinessEnum.enumTipoOrigenPlanif = CType(CInt(GridSinAgrupar.GetValue("Origen")), BusinessEnum.enumTipoOrigenPlanif)
        Dim Doc As String = String.Empty, FldDocumento As String = String.Empty, FldForm As String = String.Empty

        ' Maps each origin to three values: the alias of the form to open (Doc), the grid column
        ' holding the document ID (FldDocumento) and the field on that form to filter by
        ' (FldForm). An origin not listed leaves FldDocumento empty, so nothing opens.
        Select Case TipoOrigen
            Case BusinessEnum.enumTipoOrigenPlanif.ObraMantenimiento, BusinessEnum.enumTipoOrigenPlanif.LineaObraAutomatica
                ' documento de obra, llamar al formulario de obra de alquiler o de mantenimiento
                FldDocumento = "IDDocumento"
                FldForm = "IDObra"
                ' Work documents can belong to one of two forms. The work header is looked up by
                ' the row's IDDocumento to choose between them.
                Dim Dt As DataTable = (New DataEngine).Filter("tbObraCabecera", New FilterItem(FldForm, FilterOperator.Equal, GridSinAgrupar.GetValue(FldDocumento)), Nothing, Nothing, False, False)

                If (Dt.Rows.Count > 0) Then
                    ' TipoMnto equal to Alquiler selects OBALQUILER, and any other value selects
                    ' MGEO.
                    If (Dt.Rows(0)("TipoMnto") = BusinessEnum.enumTipoObra.Alquiler) Then
                        Doc = "OBALQUILER"
                    Else
                        Doc = "MGEO"
                    End If
                Else
                    ExpertisApp.GenerateMessage("No existe documento asociado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Case BusinessEnum.enumTipoOrigenPlanif.OrdenFabricacion, BusinessEnum.enumTipoOrigenPlanif.LineaOrdenFabricacionAutomatica
                FldDocumento = "Identificador"
                Doc = "MORDFABR"
                FldForm = "IDOrden"
            Case BusinessEnum.enumTipoOrigenPlanif.OrdenTrabajo, BusinessEnum.enumTipoOrigenPlanif.LineaOrdenTrabajo
                FldDocumento = "Identificador"
                Doc = "MNTOOT"
                FldForm = "IDOT"
            Case BusinessEnum.enumTipoOrigenPlanif.Pedido, BusinessEnum.enumTipoOrigenPlanif.LineaPedido
                FldDocumento = "IDDocumento"
                Doc = "MPED"
                FldForm = "IDPedido"
            Case BusinessEnum.enumTipoOrigenPlanif.Previsiones, BusinessEnum.enumTipoOrigenPlanif.LineaPrevisiones
                FldDocumento = "IDDocumento"
                Doc = "MNTOPREV"
                FldForm = "IDPrevision"
            Case BusinessEnum.enumTipoOrigenPlanif.Programacion, BusinessEnum.enumTipoOrigenPlanif.LineaProgramacion
                FldDocumento = "IDDocumento"
                Doc = "MNTPROGCOM"
                FldForm = "IDPrograma"
            Case BusinessEnum.enumTipoOrigenPlanif.SolicitudDeTraslado, BusinessEnum.enumTipoOrigenPlanif.LineaSolicitudDeTraslado
                FldDocumento = "IDDocumento"
                Doc = "SOLTRANS"
                FldForm = "IDSolicitud"
        End Select

        If Length(FldDocumento) > 0 Then
            ' The origin is known, but the row may carry no document ID. In that case only a
            ' message is shown.
            If Length(GridSinAgrupar.GetValue(FldDocumento)) > 0 Then
                ' abrir documento
                If (ExpertisApp.IsFormOpen(Doc)) Then ExpertisApp.CloseForm(Doc)

                ExpertisApp.OpenForm(Doc, _
                New FilterItem(FldForm, FilterOperator.Equal, GridSinAgrupar.GetValue(FldDocumento)), Nothing, Nothing)
            Else
                ' SI FldDocumento = 0 entonces es que venimos de las lanzadas a cliente
                ExpertisApp.GenerateMessage("No existe documento asociado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the grid for the given mode and enables or disables the line-level filter controls.
    ''' These are the same controls AplicarFiltros applies only when ungrouped. Callers pass True
    ''' when ungrouped and False when grouped.
    ''' </summary>
    Private Sub MostrarOculComp(ByVal TipoGrid As BusinessEnum.EnumGridAgrup, ByVal BlnEstado As Boolean)
        Select Case TipoGrid
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                Me.GridSinAgrupar.Visible = True
                Me.GridAgrupFecha.Visible = False
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                Me.GridSinAgrupar.Visible = False
                Me.GridAgrupFecha.Visible = True
        End Select
        Me.LblArticuloInicial.Enabled = BlnEstado
        Me.AdvArticuloInicial.Enabled = BlnEstado
        Me.lblArticuloAnterior.Enabled = BlnEstado
        Me.AdvArticuloAnterior.Enabled = BlnEstado

        Me.LblOrigen.Enabled = BlnEstado
        Me.CmbOrigen.Enabled = BlnEstado
        Me.LblDocumento.Enabled = BlnEstado
        Me.TxtDocumento.Enabled = BlnEstado
        Me.LblCliente.Enabled = BlnEstado
        Me.AdvCliente.Enabled = BlnEstado
    End Sub

    Private Sub AccionAbrirMRPComprasInicial()
        ' Sends the current article as IDArticuloInicial. Need lines also send FechaFabricacion as
        ' the upper need date, while groups send only the article.
        Dim Params As New Hashtable
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                Params.Add("IDArticuloInicial", GridSinAgrupar.GetValue("IDArticulo"))
                Params.Add("FechaNecesidadHasta", GridSinAgrupar.GetValue("FechaFabricacion"))
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                Params.Add("IDArticuloInicial", GridAgrupFecha.GetValue("IDArticulo"))
        End Select
        GeneralPlanifProduccion.AbrirMrpCompras(Params)
    End Sub

    Private Sub AccionAbrirMRPComprasAnterior()
        ' Works like the initial-article version, except that the article is sent as
        ' IDArticuloAnterior.
        Dim Params As New Hashtable
        Select Case EstadoAgrup
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                Params.Add("IDArticuloAnterior", GridSinAgrupar.GetValue("IDArticulo"))
                Params.Add("FechaNecesidadHasta", GridSinAgrupar.GetValue("FechaFabricacion"))
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                Params.Add("IDArticuloAnterior", GridAgrupFecha.GetValue("IDArticulo"))
        End Select
        GeneralPlanifProduccion.AbrirMrpCompras(Params)
    End Sub

#End Region


#Region " Selección (Filtro) "

    Private Sub AplicarFiltros(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)

        ' Filters on article, type, family, subfamily, need and date apply in both modes. Need is
        ' a strict "greater than" and the two dates are inclusive bounds on FechaNecesidad.
        Dim Filter As CIMntoFilter = e.Filter

        If Length(AdvArticulo.Text) > 0 Then Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        If Length(AdvTipo.Text) > 0 Then Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
        If Length(AdvFamilia.Text) > 0 Then Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)
        If Length(AdvSubFamilia.Text) > 0 Then Filter.Add("IDSubFamilia", FilterOperator.Equal, AdvSubFamilia.Text, FilterType.String)
        If Length(NtbNecesidad.Text) > 0 Then Filter.Add("Necesidad", FilterOperator.GreaterThan, NtbNecesidad.Text, FilterType.Numeric)
        If Length(ClbFechaDesde.Text) > 0 Then Filter.Add("FechaNecesidad", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Text, FilterType.Date)
        If Length(ClbFechaHasta.Text) > 0 Then Filter.Add("FechaNecesidad", FilterOperator.LessThanOrEqual, ClbFechaHasta.Text, FilterType.Date)

        ' Limits the rows to those of the signed-in user's token, so each user sees only their own
        ' planning data.
        Filter.Add(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))

        If (EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar) Then

            If Length(AdvArticuloInicial.Text) > 0 Then Filter.Add("IDArticuloInicial", FilterOperator.Equal, AdvArticuloInicial.Text, FilterType.String)
            If Length(AdvArticuloAnterior.Text) > 0 Then Filter.Add("IDArticuloAnterior", FilterOperator.Equal, AdvArticuloAnterior.Text, FilterType.String)
            ' The check is on the combo's text, but the value sent is the numeric enum value.
            If Length(CmbOrigen.Text) > 0 Then Filter.Add("Origen", FilterOperator.Equal, CmbOrigen.Value, FilterType.Numeric)
            If (Length(TxtDocumento.Text) > 0) Then Filter.Add("NDocumento", FilterOperator.Equal, TxtDocumento.Text, FilterType.String)

            If (Length(AdvCliente.Text) > 0) Then Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Text, FilterType.String)

        End If

        ' Se Ejecuta cada vez para recargar los datos
        ' Cambiar la vista por la adecuada según el tipo de grid
        ' y decirle que debemos hacer la carga de los datos nosotros
        Select Case EstadoAgrup
            ' Runs on every query. The view is set for the current mode and the grid is made
            ' primary with False, as the comment above describes.
            Case BusinessEnum.EnumGridAgrup.SinAgrupar
                Me.GridSinAgrupar.ViewName = "vFrmMntoPlanifFabricacion"
                Me.SetCIPrimaryObject(GridSinAgrupar, False)
            Case BusinessEnum.EnumGridAgrup.AgruparArticulo To BusinessEnum.EnumGridAgrup.AgruparArticuloDias
                Me.GridAgrupFecha.ViewName = "vFrmMntoPlanifFabAgrup"
                Me.SetCIPrimaryObject(GridAgrupFecha, False)
        End Select
    End Sub

    Private Sub LimpiarFiltros()

        Me.AdvArticulo.Value = Nothing
        Me.AdvArticulo.Text = String.Empty
        Me.AdvTipo.Value = Nothing
        Me.AdvTipo.Text = String.Empty
        Me.AdvFamilia.Value = Nothing
        Me.AdvFamilia.Text = String.Empty
        Me.AdvSubFamilia.Value = Nothing
        Me.AdvSubFamilia.Text = String.Empty
        Me.AdvCliente.Value = Nothing
        Me.AdvCliente.Text = String.Empty
        Me.NtbNecesidad.Value = Nothing
        Me.NtbNecesidad.Text = String.Empty
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.TextBox.Clear()
        Me.AdvArticuloInicial.Value = Nothing
        Me.AdvArticuloInicial.Text = String.Empty
        Me.AdvArticuloAnterior.Value = Nothing
        Me.AdvArticuloAnterior.Text = String.Empty
        Me.CmbOrigen.Value = Nothing
        Me.CmbOrigen.Text = String.Empty
        Me.TxtDocumento.Text = String.Empty
    End Sub

#End Region

    Private Sub CIPlanifProduccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered before the enums load and the mode is set, all before the first
        ' query.
        LoadFormActions()
        LoadGridActions()
        LoadEnums()
        LoadDatos()

    End Sub

#Region " Consulta y Optimización "

    Private Sub CIPlanifProduccion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Every query, including the reloads after closing another form, rebuilds its filter here
        ' from the current controls and mode.
        AplicarFiltros(e)
    End Sub

    Private Sub CIPlanifProduccion_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()

    End Sub

#End Region

#Region " Informes "

    Private Sub CIPlanifCompra_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Dim DtDatosInforme As DataTable = Nothing

        ' RPTPP is allowed only when ungrouped and RPTPPAGRUP only when grouped; the wrong mode
        ' cancels with a message. Any other alias leaves the table Nothing, so the "No hay datos."
        ' message appears without cancelling.
        Select Case e.Alias
            Case "RPTPP"

                If EstadoAgrup <> BusinessEnum.EnumGridAgrup.SinAgrupar Then
                    ExpertisApp.GenerateMessage("El informe no se puede cargar. Verifique si los resultados no están Agrupados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                Else
                    DtDatosInforme = CType(Me.GridSinAgrupar.DataSource, DataTable)
                End If

            Case "RPTPPAGRUP"
                If EstadoAgrup = BusinessEnum.EnumGridAgrup.SinAgrupar Then
                    ExpertisApp.GenerateMessage("El informe no se puede cargar. Verifique si los resultados están Agrupados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                Else
                    DtDatosInforme = CType(Me.GridAgrupFecha.DataSource, DataTable)
                End If
        End Select

        If Not e.Cancel Then
            If Not DtDatosInforme Is Nothing AndAlso DtDatosInforme.Rows.Count > 0 Then
                ' The column is added to the grid's own data table, so it stays in the grid's
                ' source after the report.
                If Not DtDatosInforme.Columns.Contains("DenominacionArticulo") Then
                    DtDatosInforme.Columns.Add("DenominacionArticulo", GetType(String))
                End If
                Dim DrArticulo As DataRow
                Dim DrCursor() As DataRow
                ' Select with no arguments returns the table's rows as an array. Each one gets
                ' DenominacionArticulo copied from DescArticulo.
                DrCursor = DtDatosInforme.Select
                For Each DrArticulo In DrCursor
                    DrArticulo.Item("DenominacionArticulo") = DrArticulo.Item("DescArticulo")
                Next
                e.DataSource = DtDatosInforme
            Else
                ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub CIPlanifCompra_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' The grouped report shows MstrNivelAgrup in its TipoAgrupacion formula, for example the
        ' translated "Semanal" after weekly grouping.
        Select Case e.Alias
            Case "RPTPPAGRUP"
                e.Formulas("TipoAgrupacion").Text = MstrNivelAgrup
        End Select
    End Sub

#End Region

#Region "AdvanceSearch"

    Private Sub AdvTipo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvTipo.SetPredefinedFilter
        ' Limits the type search to the type of the selected article, read from the lookup's
        ' selected row.
        If Length(AdvArticulo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvArticulo.SelectedRow()("IDTipo"), FilterType.String)
        End If
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' Limits the family search to the type typed in the type lookup.
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
        End If
    End Sub

    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        ' Limits the subfamily search by the type and the family, whichever of the two are filled
        ' in.
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
        End If

        If Length(AdvFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)
        End If

    End Sub

#End Region

#Region "GridSinAgrupar"

    ''' <summary>
    ''' Both grids share this handler, and AccionCargarDetalleArticulo picks the right grid by mode.
    ''' </summary>
    Private Sub GridsinAgrupar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSinAgrupar.DoubleClick, GridAgrupFecha.DoubleClick
        AccionCargarDetalleArticulo()
    End Sub

    Private Sub GridsinAgrupar_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridSinAgrupar.FormattingRow
        ' Rows whose fabrication date is strictly before today are highlighted. Rows dated today
        ' keep the normal style.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("FechaFabricacion").Value < DateTime.Today Then
                e.Row.RowStyle = Me.GridSinAgrupar.FormatStyles("FechaInferiorFormatStyle")
            End If
        End If
    End Sub

    Private Sub GridAgrupFecha_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridAgrupFecha.FormattingRow
        ' The grouped grid tests FechaNecesidad, because its rows carry that date instead of a
        ' fabrication date.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("FechaNecesidad").Value < DateTime.Today Then
                e.Row.RowStyle = Me.GridAgrupFecha.FormatStyles("FechaInferiorFormatStyle")
            End If
        End If
    End Sub

#End Region

    Private Sub ClbFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaDesde.Validated
        ' Copies the start date into the end date whenever the start date is not empty,
        ' overwriting any end date. Example: entering a start date gives a one-day range until the
        ' end date is changed.
        If ClbFechaDesde.Value & String.Empty <> String.Empty Then
            ClbFechaHasta.Value = ClbFechaDesde.Value
        End If
    End Sub
End Class
