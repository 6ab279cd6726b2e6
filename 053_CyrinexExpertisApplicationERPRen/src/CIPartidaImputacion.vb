' Lists accounting entries from five origins (purchase invoices, sales invoices, the accounting
' journal, work reports and expenses), each on its own tab and grid, and lets the user impute them
' manually, from a proposal or automatically, view an entry's detail, or delete imputations.
' Changing tabs picks the active grid, enables the commands that apply to that origin and
' reconfigures the ID search box. It then re-queries, except while the form is loading.
' QueryExecuting builds the filter from the date range, the imputed flag and the ID box. Each
' action finds the grid and origin from the selected tab, collects IDOrigen from the checked rows
' and passes them to a business task or dialog. With Option Compare Text, the tab-key comparisons
' in Select Case and <> ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Rentabilidad
Imports Cyrinex.Expertis.Business.Rentabilidad.PartidaImputacion

Public Class CIPartidaImputacion

#Region "Declaraciones"

    ''' <summary>
    ''' These strings register the actions and are also the keys looked up in UiCommandManager1 when
    ''' enabling commands per tab. If a value changes, the two must stay equal; otherwise Contains
    ''' returns False and the command's enabled state is never touched.
    ''' </summary>
    Private cnACCION_IMPUTACION As String = "Imputación"
    Private cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA As String = "Propuesta Imputación Automática"
    Private cnACCION_IMPUTACION_AUTOMATICA As String = "Imputación Automática Facturas Venta"
    Private cnACCION_DETALLE_IMPUTACION As String = "Detalle Imputación"
    Private cnACCION_ELIMINAR_IMPUTACION As String = "Eliminar Imputación"

    ''' <summary>
    ''' True only inside Load, so the forced call to the tab handler sets up controls without
    ''' running a query before the form is ready.
    ''' </summary>
    Private mblnLoading As Boolean

#End Region

#Region "Eventos del Formulario"

    ''' <summary>
    ''' Order matters here. The enum list must be bound before InitFilterCriteria sets the combo to
    ''' All. Actions must be registered before the tab handler enables them. The tab handler is
    ''' called directly to apply the setup for the tab selected at load, and mblnLoading keeps it
    ''' from calling Execute.
    ''' </summary>
    Private Sub CIPartidaImputacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.mblnLoading = True

            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()

            InitFilterCriteria()

            Me.TabTipoOrigen_SelectedTabChanged(Me.TabTipoOrigen, Nothing)

            Me.mblnLoading = False
        End If
    End Sub

#End Region

#Region "Métodos del Formulario"

    ''' <summary>
    ''' Detail is not a toolbar action; it is added per grid in LoadGridActions.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add(cnACCION_IMPUTACION, AddressOf Me.AccionImputacion)
        Me.FormActions.Add(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA, AddressOf Me.AccionPropuestaImputacionAutomatica)
        Me.FormActions.Add(cnACCION_IMPUTACION_AUTOMATICA, AddressOf Me.AccionImputacionAutomatica)
        Me.FormActions.Add(cnACCION_ELIMINAR_IMPUTACION, AddressOf Me.AccionEliminarImputacion)
    End Sub

    ''' <summary>
    ''' Every grid gets the same handler, which works out the origin from the selected tab rather
    ''' than from the grid that raised the action.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.GridFC.Actions.Add(cnACCION_DETALLE_IMPUTACION, AddressOf Me.AccionDetalleImputacion)
        Me.GridDC.Actions.Add(cnACCION_DETALLE_IMPUTACION, AddressOf Me.AccionDetalleImputacion)
        Me.GridFV.Actions.Add(cnACCION_DETALLE_IMPUTACION, AddressOf Me.AccionDetalleImputacion)
        Me.GridPartesTrabajo.Actions.Add(cnACCION_DETALLE_IMPUTACION, AddressOf Me.AccionDetalleImputacion)
        Me.GridGastos.Actions.Add(cnACCION_DETALLE_IMPUTACION, AddressOf Me.AccionDetalleImputacion)
    End Sub

    ''' <summary>
    ''' Public, and must run before InitFilterCriteria assigns enumBoolean.All to cboImputado.
    ''' </summary>
    Public Sub LoadEnums()
        Me.cboImputado.DataSource = EnumData.EnumView("enumBoolean")
    End Sub

    ''' <summary>
    ''' Also runs when the filter is cleared. Both dates are first blanked, then filled from the
    ''' default period. A bound equal to Date.MinValue counts as "no default", so that side stays
    ''' DBNull. Example: a period with FechaDesde set and FechaHasta at MinValue fills only
    ''' cbxFechaD.
    ''' </summary>
    Private Sub InitFilterCriteria()
        Me.cboImputado.Value = CInt(enumBoolean.All)
        Me.cbxFechaD.Value = DBNull.Value
        Me.cbxFechaH.Value = DBNull.Value

        Dim objPeriodo As DataPeriodoFechas = General.GetPeriodoFechasFiltroPredeterminado(Date.MinValue)

        If Not objPeriodo Is Nothing Then
            If Not objPeriodo.FechaDesde = Date.MinValue Then
                Me.cbxFechaD.Value = objPeriodo.FechaDesde
            End If

            If Not objPeriodo.FechaHasta = Date.MinValue Then
                Me.cbxFechaH.Value = objPeriodo.FechaHasta
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both automatic commands are disabled first, then at most one is re-enabled. The
    ''' sales-invoice tab enables only automatic imputation; every other tab enables only the
    ''' proposal. AdvID.Value is reset on every tab so an ID chosen for one entity (for example a
    ''' customer) is not carried into another tab's filter. The journal tab hides the ID box
    ''' entirely. Work reports and expenses both search by Operario.
    ''' </summary>
    Private Sub TabTipoOrigen_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabTipoOrigen.SelectedTabChanged
        If Me.UiCommandManager1.Commands.Contains(cnACCION_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        If Me.UiCommandManager1.Commands.Contains(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        ' A key matching no case leaves CIPrimaryObject and the ID box as they were.
        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                Me.CIPrimaryObject = Me.GridFC
                If Me.UiCommandManager1.Commands.Contains(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.lblID.Visible = True
                Me.AdvID.Visible = True
                Me.ulblDescID.Visible = True
                Me.lblID.Text = "Proveedor"
                Me.AdvID.EntityName = "Proveedor"
                Me.AdvID.Value = DBNull.Value
                Me.AdvID.SecondaryDataFields = "IDProveedor"
                Me.ulblDescID.Text = String.Empty
            Case "TabPageFV"
                Me.CIPrimaryObject = Me.GridFV
                If Me.UiCommandManager1.Commands.Contains(cnACCION_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.lblID.Visible = True
                Me.AdvID.Visible = True
                Me.AdvID.Value = DBNull.Value
                Me.ulblDescID.Visible = True
                Me.lblID.Text = "Cliente"
                Me.AdvID.EntityName = "Cliente"
                Me.AdvID.SecondaryDataFields = "IDCliente"
                Me.ulblDescID.Text = String.Empty
            Case "TabPageDiario"
                Me.CIPrimaryObject = Me.GridDC
                If Me.UiCommandManager1.Commands.Contains(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.lblID.Visible = False
                Me.AdvID.Visible = False
                Me.AdvID.Value = DBNull.Value
                Me.ulblDescID.Visible = False
            Case "TabPagePartesTrabajo"
                Me.CIPrimaryObject = Me.GridPartesTrabajo
                If Me.UiCommandManager1.Commands.Contains(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.lblID.Visible = True
                Me.AdvID.Visible = True
                Me.AdvID.Value = DBNull.Value
                Me.ulblDescID.Visible = True
                Me.lblID.Text = "Operario"
                Me.AdvID.EntityName = "Operario"
                Me.AdvID.SecondaryDataFields = "IDOperario"
                Me.ulblDescID.Text = String.Empty
            Case "TabPageGastos"
                Me.CIPrimaryObject = Me.GridGastos
                If Me.UiCommandManager1.Commands.Contains(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA) Then Me.UiCommandManager1.Commands(cnACCION_PROPUESTA_IMPUTACION_AUTOMATICA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.lblID.Visible = True
                Me.AdvID.Visible = True
                Me.AdvID.Value = DBNull.Value
                Me.ulblDescID.Visible = True
                Me.lblID.Text = "Operario"
                Me.AdvID.EntityName = "Operario"
                Me.AdvID.SecondaryDataFields = "IDOperario"
                Me.ulblDescID.Text = String.Empty
        End Select

        ' Column layout is fixed before the query. During Load no query runs; otherwise each tab
        ' change re-queries the newly active grid.
        Me.SettingGrid()
        If Not Me.mblnLoading Then
            Me.Execute()
        End If
    End Sub

#End Region

#Region "Manejadores de Eventos del CIMntoBase"

    ''' <summary>
    ''' Checked rows are cleared first so no action can run on rows checked under the previous
    ''' result. Both date bounds are always added, blank or not. The Imputada filter is added only
    ''' when the combo is not set to All.
    ''' </summary>
    Private Sub CIPartidaImputacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Me.CheckedRecordsCount > 0 Then Me.UnCheckAllRecords()

        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaD.Value, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value, FilterType.DateTime)
        If Me.cboImputado.Value <> enumBoolean.All Then
            e.Filter.Add("Imputada", FilterOperator.Equal, Me.cboImputado.Value, FilterType.Boolean)
        End If
        ' AdvID is visible on every tab except the journal, so the journal query never gets an ID
        ' filter. The field used matches the entity set for the tab in
        ' TabTipoOrigen_SelectedTabChanged.
        If Me.AdvID.Visible Then
            Select Case Me.TabTipoOrigen.SelectedTab.Key
                Case "TabPageFC"
                    e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvID.Value, FilterType.String)
                Case "TabPageFV"
                    e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvID.Value, FilterType.String)
                Case "TabPageGastos"
                    e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvID.Value, FilterType.String)
                Case "TabPagePartesTrabajo"
                    e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvID.Value, FilterType.String)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clearing the filter restores the same defaults as on load, including the default date
    ''' period.
    ''' </summary>
    Private Sub CIPartidaImputacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.InitFilterCriteria()
    End Sub


    ''' <summary>
    ''' The description column is named from the entity, e.g. "Desc" &amp; "Cliente" gives
    ''' "DescCliente". Concatenating String.Empty turns a DBNull value into an empty string.
    ''' </summary>
    Private Sub AdvID_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvID.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.ulblDescID.Text = e.Selected.Rows(0)("Desc" & AdvID.EntityName) & String.Empty
        Else
            Me.ulblDescID.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Clears the description when the search box is left empty.
    ''' </summary>
    Private Sub AdvID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvID.Validated
        If Length(AdvID.Value) = 0 Then Me.ulblDescID.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Moves Descripcion to sit right after each grid's key column. For example, if IDProveedor is
    ''' at position 3, Descripcion goes to 4. The work-report grid anchors on IDCliente, not
    ''' IDOperario.
    ''' </summary>
    Private Sub SettingGrid()
        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                Me.GridFC.Columns("Descripcion").Position = Me.GridFC.Columns("IDProveedor").Position + 1
            Case "TabPageFV"
                Me.GridFV.Columns("Descripcion").Position = Me.GridFV.Columns("IDCliente").Position + 1
            Case "TabPageDiario"
                Me.GridDC.Columns("Descripcion").Position = Me.GridDC.Columns("IDCContable").Position + 1
            Case "TabPagePartesTrabajo"
                Me.GridPartesTrabajo.Columns("Descripcion").Position = Me.GridPartesTrabajo.Columns("IDCliente").Position + 1
            Case "TabPageGastos"
                Me.GridGastos.Columns("Descripcion").Position = Me.GridGastos.Columns("IDCContable").Position + 1
        End Select
    End Sub

    ''' <summary>
    ''' Only checked rows whose Imputada is False are sent, so if every checked row is already
    ''' imputed the dialog opens with an empty list. The grid refreshes only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub AccionImputacion()
        Dim oGrid As Grid
        Dim oTipoOrigen As PartidaOrigen

        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaCompra
                oGrid = Me.GridFC
            Case "TabPageFV"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaVenta
                oGrid = Me.GridFV
            Case "TabPageDiario"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaDiarioContable
                oGrid = Me.GridDC
            Case "TabPagePartesTrabajo"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaPartesTrabajo
                oGrid = Me.GridPartesTrabajo
            Case "TabPageGastos"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaGastos
                oGrid = Me.GridGastos
        End Select

        If oGrid.CheckedRecordsCount > 0 Then
            Dim colPartidas As New List(Of Object)

            Dim row As DataRow
            For Each row In oGrid.CheckedRecords.Rows
                If Not row("Imputada") Then
                    colPartidas.Add(row("IDOrigen"))
                End If
            Next row

            Dim frm As New frmRepartoRentabilidad

            If frm.AbrirReparto(colPartidas, oTipoOrigen) = DialogResult.OK Then
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a imputar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the imputation actions, every checked row is sent, imputed or not. No target data is
    ''' passed (Nothing) and the origin tells the task what kind of entry the IDs belong to. The
    ''' grid refreshes after the task whatever its result, since the return value is not checked.
    ''' </summary>
    Private Sub AccionEliminarImputacion()
        Dim oGrid As Grid
        Dim oTipoOrigen As PartidaOrigen

        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaCompra
                oGrid = Me.GridFC
            Case "TabPageFV"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaVenta
                oGrid = Me.GridFV
            Case "TabPageDiario"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaDiarioContable
                oGrid = Me.GridDC
            Case "TabPagePartesTrabajo"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaPartesTrabajo
                oGrid = Me.GridPartesTrabajo
            Case "TabPageGastos"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaGastos
                oGrid = Me.GridGastos
        End Select

        If oGrid.CheckedRecordsCount > 0 Then
            Dim colPartidas As New List(Of Object)

            Dim row As DataRow
            For Each row In oGrid.CheckedRecords.Rows
                colPartidas.Add(row("IDOrigen"))
            Next row

            Dim data As New DataAddPartidaImputacion(colPartidas, Nothing, oTipoOrigen)

            ExpertisApp.ExecuteTask(Of DataAddPartidaImputacion)(AddressOf PartidaImputacion.DeletePartidaImputacion, data)

            Me.Execute()
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a eliminar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The proposal needs a complete date period. It is computed from the period and the origin
    ''' alone, not from the checked rows. The unimputed checked IDs and the proposal are then handed
    ''' to the same split dialog used by manual imputation.
    ''' </summary>
    Private Sub AccionPropuestaImputacionAutomatica()
        Dim oGrid As Grid
        Dim oTipoOrigen As PartidaOrigen

        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaCompra
                oGrid = Me.GridFC
            Case "TabPageFV"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaVenta
                oGrid = Me.GridFV
            Case "TabPageDiario"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaDiarioContable
                oGrid = Me.GridDC
            Case "TabPagePartesTrabajo"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaPartesTrabajo
                oGrid = Me.GridPartesTrabajo
            Case "TabPageGastos"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaGastos
                oGrid = Me.GridGastos
        End Select

        If oGrid.CheckedRecordsCount > 0 Then
            ' Nz maps a blank (DBNull) date to Date.MinValue, so an empty field fails this test
            ' and the action stops with a message.
            If Nz(Me.cbxFechaD.Value, Date.MinValue) = Date.MinValue Then
                ExpertisApp.GenerateMessage("Debe seleccionar un Período de Fechas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Nz(Me.cbxFechaH.Value, Date.MinValue) = Date.MinValue Then
                ExpertisApp.GenerateMessage("Debe seleccionar un Período de Fechas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim colPartidas As New List(Of Object)
            Dim row As DataRow
            For Each row In oGrid.CheckedRecords.Rows
                If Not row("Imputada") Then
                    colPartidas.Add(row("IDOrigen"))
                End If
            Next row

            ' The proposal filters on FechaFactura, while the grid query filters on Fecha; both
            ' use the same From/To controls.
            Dim objFiltro As New Filter
            objFiltro.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, cbxFechaD.Value))
            objFiltro.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value))

            Dim objData As New DataGetPropuestaImputacion(oTipoOrigen, objFiltro)
            Dim Propuesta As DataPropuestaReparto

            ' A Nothing result is treated as no sales in the period and shown as a message instead
            ' of opening the dialog.
            Propuesta = ExpertisApp.ExecuteTask(Of DataGetPropuestaImputacion, DataPropuestaReparto)(AddressOf PartidaImputacion.GetPropuestaImputacion, objData)

            If Not Propuesta Is Nothing Then
                Dim frm As New frmRepartoRentabilidad
                frm.Propuesta = Propuesta
                If frm.AbrirReparto(colPartidas, oTipoOrigen) = DialogResult.OK Then
                    Me.Execute()
                End If
            Else
                ExpertisApp.GenerateMessage("No se han registrado Ventas en el Periodo indicado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a imputar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The grid is resolved for every tab, but the tab check comes after the checked-row count. On
    ''' another tab with nothing checked, the user sees the "select records" message instead of the
    ''' sales-invoices-only message.
    ''' </summary>
    Private Sub AccionImputacionAutomatica()

        Dim oGrid As Grid

        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                oGrid = Me.GridFC
            Case "TabPageFV"
                oGrid = Me.GridFV
            Case "TabPageDiario"
                oGrid = Me.GridDC
            Case "TabPagePartesTrabajo"
                oGrid = Me.GridPartesTrabajo
            Case "TabPageGastos"
                oGrid = Me.GridGastos
        End Select

        If oGrid.CheckedRecordsCount > 0 Then
            If Me.TabTipoOrigen.SelectedTab.Key <> "TabPageFV" Then
                ExpertisApp.GenerateMessage("El reparto automático solo se realiza sobre las facturas de venta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim colIdFacturas As New List(Of Object)

            Dim row As DataRow
            For Each row In oGrid.CheckedRecords.Rows
                If Not row("Imputada") Then
                    colIdFacturas.Add(row("IDOrigen"))
                End If
            Next row

            ' Only unimputed sales-invoice IDs are sent. The grid refreshes afterwards whatever
            ' the task's result.
            ExpertisApp.ExecuteTask(Of List(Of Object))(AddressOf PartidaImputacion.AddPartidaImputacionFVAutomatica, colIdFacturas)

            Me.Execute()
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a imputar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Detail works on the grid's current row (GetRow), not on checked rows. The grid refreshes
    ''' only when the detail dialog returns OK.
    ''' </summary>
    Private Sub AccionDetalleImputacion()

        Dim frm As frmDetalleReparto
        Dim oGrid As Grid
        Dim oTipoOrigen As PartidaOrigen

        Select Case Me.TabTipoOrigen.SelectedTab.Key
            Case "TabPageFC"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaCompra
                oGrid = Me.GridFC
            Case "TabPageFV"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaFacturaVenta
                oGrid = Me.GridFV
            Case "TabPageDiario"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaDiarioContable
                oGrid = Me.GridDC
            Case "TabPagePartesTrabajo"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaPartesTrabajo
                oGrid = Me.GridPartesTrabajo
            Case "TabPageGastos"
                oTipoOrigen = BusinessEnum.PartidaOrigen.PartidaGastos
                oGrid = Me.GridGastos
        End Select

        frm = New frmDetalleReparto

        If frm.AbrirDetalle(oGrid.GetRow.DataRow.row, oTipoOrigen) = DialogResult.OK Then
            Me.Execute()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent must run first: it creates the grids, tabs, search box and command
    ''' manager that Load and the Handles-wired events use.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
End Class
