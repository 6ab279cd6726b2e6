' Form that loads the planning lines passed in by its caller, shows them in a grid narrowed by the
' search controls, and lets the user edit each line's need date before sending the whole table to
' PlanificacionFabricacion.AjustesOrigenPlanificacion. Load reads the line IDs and the PEC value,
' fills the origin lists and registers the actions. The first Activated runs Execute, and the data
' is loaded in the QueryExecuting handler. "Realizar Ajustes" commits the current edit, runs the
' task on a copy of the grid table, sets AjusteRealizado and closes. The grid actions open the
' line's source document or its article.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CIAjustesOrigenesPlanif

    ''' <summary>
    ''' Planning line IDs taken from the "IDsLineaPlan" parameter. When this is Nothing or empty,
    ''' QueryExecuting loads no rows, so the grid has no data source.
    ''' </summary>
    Private mIDLineaPlan As List(Of Object)
    ''' <summary>
    ''' Set in Load and cleared on the first Activated, so Execute runs once after the form appears
    ''' and not each time it regains focus.
    ''' </summary>
    Private mLoad As Boolean
    ''' <summary>
    ''' Set to False before the task runs and True only after ExecuteTask returns. If the task
    ''' throws, it stays False.
    ''' </summary>
    Private mAjusteRealizado As Boolean

#Region " Propiedades "

    ''' <summary>
    ''' Lets the caller check, after the form closes, whether the adjustment task completed.
    ''' </summary>
    Public ReadOnly Property AjusteRealizado() As Boolean
        Get
            Return Me.mAjusteRealizado
        End Get
    End Property

#End Region

#Region " Funciones Constructores "

    Private Sub CIAjustesOrigenesPlanif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.mLoad = True

            Me.LoadDatos()
            Me.LoadEnums()
            Me.LoadFormActions()
            Me.LoadGridActions()
        End If
    End Sub

    Private Sub LoadDatos()
        'Lista de Lineas de Planificación
        If Not Me.Params Is Nothing Then
            Me.mIDLineaPlan = CType(Me.Params("IDsLineaPlan"), List(Of Object))
        End If

        Dim _ParamPlanif As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifFabricacion
        Dim dtParam As DataTable
        ' Parameters are read by the current user's ID. A null Pec falls back to Parametro's
        ' default, and with no row txtPEC keeps its current text.
        dtParam = _ParamPlanif.SelOnPrimaryKey(ExpertisApp.Token.UserID)
        If dtParam.Rows.Count > 0 Then
            Me.txtPEC.Text = Nz(dtParam.Rows(0)("Pec"), New Cyrinex.Expertis.Business.General.Parametro().PecPredeterminado())
        End If

    End Sub

    Private Sub LoadEnums()

        ' The same enum feeds both the origin filter combo and the grid's IDOrigen value list, so
        ' origin codes show as the same text in both places.
        CmbOrigen.DataSource = EnumData.EnumView("enumTipoOrigenPlanif")
        EnumData.PopulateValueList("enumTipoOrigenPlanif", Grid.Columns("IDOrigen"))

    End Sub

    Private Sub CIAjustesOrigenesPlanif_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Me.mLoad Then
            Me.Execute()
            Me.mLoad = False
        End If
    End Sub

#End Region

#Region "Manejador de Acciones"

    Private Sub LoadFormActions()
        Me.FormActions.Add("Realizar Ajustes", AddressOf Me.AccionRealizarAjustes)
    End Sub

    Private Sub AccionRealizarAjustes()
        ' Ending the edit of the current row pushes a pending cell value into the DataTable before
        ' the copy. Moving focus away and back makes the grid leave edit mode, and then the
        ' selected row is restored.
        Me.RecordsState = RecordsState.Modified
        Grid.GetRow(Grid.Row).EndEdit()
        Dim Row As Integer = Grid.Row
        Me.AdvArticulo.Focus()
        Grid.Focus()
        Grid.Row = Row
        If Not Grid.DataSource Is Nothing AndAlso CType(Grid.DataSource, DataTable).Rows.Count > 0 Then
            Me.mAjusteRealizado = False
            Me.Cursor = Cursors.WaitCursor
            ' The task receives a Copy of the grid table, with the edited FechaNecesidad values
            ' and the NuevaFechaNecesidad column added in QueryExecuting.
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf PlanificacionFabricacion.AjustesOrigenPlanificacion, CType(Grid.DataSource, DataTable).Copy)
            Me.Cursor = Cursors.Default
            Me.mAjusteRealizado = True
            Me.Close()
        Else
            ' Reached when the grid has no data source or no rows, for example when no line IDs
            ' were passed in.
            ExpertisApp.GenerateMessage("No hay datos para realizar Ajustes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Manejador del Grid"

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Documento", AddressOf Me.AccionCargarDocumentos)
        Me.Grid.Actions.Add("Ver Artículo", AddressOf Me.AccionCargarArticulo)
    End Sub

    Private Sub AccionCargarDocumentos()
        Dim EnmOrigen As enumTipoOrigenPlanif = Me.Grid.GetValue("IDOrigen")
        Dim NombreProceso As String
        Dim IDDocumento, IDObra As String
        ' Each origin picks three values: the grid column holding the document ID, the form to
        ' open, and the field that form is filtered on.
        Select Case EnmOrigen
            Case enumTipoOrigenPlanif.PlanificadoPRMO, enumTipoOrigenPlanif.PlanificadoTotalRealPRMO
                IDDocumento = "IDDocumento"
                IDObra = "IDObra"
                ' For PRMO origins the form depends on the obra's TipoMnto. A value of 1 opens
                ' OBALQUILER, any other value opens MGEO, and a missing obra shows a message and
                ' stops.
                Dim dtObraCbc As DataTable = New DataEngine().Filter("tbObraCabecera", New FilterItem(IDObra, FilterOperator.Equal, Me.Grid.GetValue(IDDocumento)))
                If Not dtObraCbc Is Nothing AndAlso dtObraCbc.Rows.Count > 0 Then
                    If dtObraCbc.Rows(0)("TipoMnto") = 1 Then
                        NombreProceso = "OBALQUILER"
                    Else
                        NombreProceso = "MGEO"
                    End If
                Else
                    ExpertisApp.GenerateMessage("No existe un Documento a mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
                    Exit Sub
                End If
            Case enumTipoOrigenPlanif.PlanificadoPedido
                IDDocumento = "IDDocumento"
                NombreProceso = "MPEDC"
                IDObra = "IDPedido"
            Case enumTipoOrigenPlanif.PlanificadoPRRT, enumTipoOrigenPlanif.PlanificadoTotalRealPRRT
                IDDocumento = "Identificador"
                NombreProceso = "MORDFABR"
                IDObra = "IDOrden"
            Case enumTipoOrigenPlanif.OrdenTrabajoPlanificadoPRCO, enumTipoOrigenPlanif.OrdenTrabajoPlanificadoTotalRealPRCO
                IDDocumento = "Identificador"
                NombreProceso = "MNTOOT"
                IDObra = "IDOT"
            Case enumTipoOrigenPlanif.PlanificadoInformeColocacion, enumTipoOrigenPlanif.PlanificadoTotalRealInformeColocacion
                IDDocumento = "IDDocumento"
                NombreProceso = "MPED"
                IDObra = "IDPedido"
            Case enumTipoOrigenPlanif.PlanificadoSolicitud
                IDDocumento = "IDDocumento"
                NombreProceso = "MntoSolici"
                IDObra = "IDSolicitud"
            Case enumTipoOrigenPlanif.PlanificadoPrevision, enumTipoOrigenPlanif.PlanificadoTotalRealPrevision
                IDDocumento = "IDDocumento"
                NombreProceso = "MNTOPREV"
                IDObra = "IDPrevision"
            Case enumTipoOrigenPlanif.PlanificadoProgramacion, enumTipoOrigenPlanif.PlanificadoTotalRealProgramacion
                IDDocumento = "IDDocumento"
                NombreProceso = "MNTPROGCOM"
                IDObra = "IDPrograma"
        End Select

        If Length(Grid.GetValue(IDDocumento)) > 0 Then
            ' An open instance is closed first, so the form opens afresh with this row's filter.
            If ExpertisApp.IsFormOpen(NombreProceso) Then
                ExpertisApp.CloseForm(NombreProceso)
            End If
            ExpertisApp.OpenForm(NombreProceso, New FilterItem(IDObra, FilterOperator.Equal, Grid.GetValue(IDDocumento)))
        Else
            ExpertisApp.GenerateMessage("No existe un Documento a mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
        End If

    End Sub

    Private Sub AccionCargarArticulo()
        ' Concatenating String.Empty turns a null article value into an empty string before it is
        ' passed on.
        AbrirArticulo(Me.Grid.GetValue("IDArticulo") & String.Empty)
    End Sub

#End Region

#Region "Eventos CI"

    Private Sub CIAjustesOrigenesPlanif_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Not Me.mIDLineaPlan Is Nothing AndAlso Me.mIDLineaPlan.Count > 0 Then
            'FILTRAR
            Dim dtLinea As DataTable
            Dim Filtro As New Filter
            ' Restricts the view to the passed line Guids. Every matching row is fetched once, and
            ' the search fields below only hide rows.
            Filtro.Add(New InListFilterItem("IDLineaPlan", Me.mIDLineaPlan.ToArray, FilterType.Guid))
            dtLinea = New DataEngine().Filter("vPlanifAjustesOrigenMRPProduccion", Filtro)
            Dim dtLineas As DataTable
            ' The extra NuevaFechaNecesidad Date column is added to a copy of the engine's result
            ' and starts empty for every row.
            dtLineas = dtLinea.Copy
            dtLineas.Columns.Add("NuevaFechaNecesidad", GetType(Date))

            Me.Grid.DataSource = dtLineas

            Dim FilterOrigen As New Filter
            ' Each search control adds a term only when its text is non-empty. With both dates
            ' filled, the rows whose FechaNecesidad falls between them, inclusive, remain visible.
            If Length(Me.AdvArticulo.Text) > 0 Then FilterOrigen.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
            If Length(Me.AdvTipo.Text) > 0 Then FilterOrigen.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
            If Length(Me.AdvFamilia.Text) > 0 Then FilterOrigen.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
            If Length(Me.AdvSubFamilia.Text) > 0 Then FilterOrigen.Add("IDSubFamilia", FilterOperator.Equal, Me.AdvSubFamilia.Text, FilterType.String)
            If Length(Me.ClbFechaDesde.Text) > 0 Then FilterOrigen.Add("FechaNecesidad", FilterOperator.MoreThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
            If Length(Me.ClbFechaHasta.Text) > 0 Then FilterOrigen.Add("FechaNecesidad", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
            If Length(Me.CmbOrigen.Text) > 0 Then FilterOrigen.Add("IDOrigen", FilterOperator.Equal, Me.CmbOrigen.Value, FilterType.Numeric)
            If Length(Me.TxtDocumento.Text) > 0 Then FilterOrigen.Add("NDocumento", FilterOperator.Equal, Me.TxtDocumento.Text, FilterType.String)

            ' The criteria are applied client-side as the DefaultView.RowFilter. AdoFilterComposer
            ' writes them in DataView filter syntax, and with no criteria the result should be
            ' empty, showing all rows.
            CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter = String.Empty
            CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter = FilterOrigen.Compose(New AdoFilterComposer)
        End If
    End Sub

    Private Sub CIAjustesOrigenesPlanif_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Both Value and the visible text are cleared, because QueryExecuting tests .Text length
        ' when deciding whether to filter by date.
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.TextBox.Clear()
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.TextBox.Clear()
    End Sub

#End Region

#Region "Grid"

    Private Sub Grid_UpdatingCelll(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        If e.Column.Key = "FechaNecesidad" Then
            ' An empty value is allowed and clears the date. Text that is not a date cancels the
            ' edit and leaves the old value in place.
            If Length(e.Value) > 0 AndAlso Not IsDate(e.Value) Then
                ExpertisApp.GenerateMessage("Este campo debe ser una fecha.")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Grid_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellEdited
        If e.Column.Key = "FechaNecesidad" Then
            Me.Grid.GetRow(Me.Grid.Row).BeginEdit()
            ' The accepted text is converted to a Date, and the change is committed to the row
            ' between BeginEdit and EndEdit.
            If Length(Me.Grid.Value("FechaNecesidad")) > 0 Then Me.Grid.Value("FechaNecesidad") = CDate(Me.Grid.Value("FechaNecesidad"))
            Me.Grid.GetRow(Me.Grid.Row).EndEdit()
        End If
    End Sub

#End Region

End Class
