' Shows planned winery operations in a queryable grid, builds the grid query from the header
' filter controls, and acts on the checked rows by confirming them in bulk or by changing their
' state. A side dock group is taken from the base form when the form loads. Two operation-graph
' controls (planned and real) are placed in that group only when first requested, and each one
' follows the current grid row. Load must finish before anything touches MyAdditionalPanel, and
' the mblnLoading flag stops the graph controls from being built during Load. Results of bulk
' confirmation are written back into an Error column of the grid's own DataTable. Option Compare
' Text makes every "=" string comparison below case-insensitive, including the panel captions and
' the reflected field name.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgCIOperacionesPlan
    Inherits CIMnto

#Region "Constantes"
    ''' <summary>
    ''' Key under which the side panel width is saved when the form closes and read back whenever a
    ''' configurator panel gets selected.
    ''' </summary>
    Protected cnNAME_SIZE_PANEL As String = "BdgCIOperacionesPlanAP"
    Protected cnCONFIRMAR_OPERACION As String = "Confirmar Operación"
#Region "Constante botones MenuGestion"
    ''' <summary>
    ''' These captions also serve as the command keys that Grid_MouseUp looks up in
    ''' Grid.UiCommandManager1, so the text given to Grid.Actions.Add and the lookup key stay the
    ''' same only because both use these fields.
    ''' </summary>
    Protected cnABRIR_OPERACION_PREV As String = "Abrir Operación Planificada"
    Protected cnABRIR_OPERACION_REAL As String = "Abrir Operación"
    Protected cnMOSTRAR_OPERACION_PREV As String = "Mostrar Operación Planificada"
    Protected cnMOSTRAR_OPERACION_REAL As String = "Mostrar Operación"
#End Region

#End Region

#Region "Declaraciones"

    ''' <summary>
    ''' Stays Nothing until AddControlPlanificadas first runs, and that method tests it to build the
    ''' panel only once.
    ''' </summary>
    Protected WithEvents pnlPrevistas As Engine.UI.Panel

    ''' <summary>
    ''' Not created here. LoadAdicionalPanel reads it from a private base-class field, and every
    ''' method that uses it depends on Load having run first.
    ''' </summary>
    Protected MyAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup

    ''' <summary>
    ''' Declared WithEvents so that its RefrescarFormulario event reaches
    ''' BdgCtrlOperacionGraficoPrev_RefrescarFormulario as soon as an instance is assigned.
    ''' </summary>
    Protected WithEvents BdgCtrlOperacionGraficoPlan As BdgCtrlOperacionGrafico

    Protected WithEvents pnlReales As Engine.UI.Panel


    ''' <summary>
    ''' The real-operation counterpart, whose RefrescarFormulario is handled by
    ''' BdgCtrlOperacionGraficoReal_RefrescarFormulario.
    ''' </summary>
    Protected WithEvents BdgCtrlOperacionGraficoReal As BdgCtrlOperacionGrafico

    ''' <summary>
    ''' True only while the Load handler runs, so that AddControlPlanificadas and AddControlReales
    ''' do nothing during loading.
    ''' </summary>
    Private mblnLoading As Boolean

#End Region
#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region


#Region "Eventos "

#Region "Form"
    ''' <summary>
    ''' Saves the current width so that AdditionalPanel_SelectedPanelChanged can restore it the next
    ''' time the form is used.
    ''' </summary>
    Private Sub BdgCIOperacionesPlan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        General.SaveSizePanel(MyAdditionalPanel.Width, cnNAME_SIZE_PANEL)
    End Sub
    ''' <summary>
    ''' Skipped in design mode so the designer doesn't run the grid, enum and reflection setup.
    ''' Enums are loaded first because LoadEnums also sets the default state filters used by the
    ''' first query.
    ''' </summary>
    Protected Overridable Sub BdgCIOperacionesPlan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            mblnLoading = True

            LoadEnums()

            LoadGridActions()

            LoadToolbarActions()

            ' Must run before any grid selection or action dereferences MyAdditionalPanel.
            LoadAdicionalPanel()


            mblnLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the planned-operation panel and its graph control once and docks them into the side
    ''' group. Later calls see pnlPrevistas already set and do nothing.
    ''' </summary>
    Protected Overridable Sub AddControlPlanificadas()
        If mblnLoading Then Exit Sub

        If pnlPrevistas Is Nothing Then

            pnlPrevistas = New Engine.UI.Panel

            BdgCtrlOperacionGraficoPlan = New BdgCtrlOperacionGrafico

            pnlPrevistas.Controls.Add(BdgCtrlOperacionGraficoPlan)

            '
            'pnlPrevistas
            '
            pnlPrevistas.Location = New System.Drawing.Point(593, 360)
            pnlPrevistas.Name = "pnlPrevistas"
            pnlPrevistas.Size = New System.Drawing.Size(200, 100)
            pnlPrevistas.TabIndex = 1
            '
            'BdgCtrlOperacionGrafico
            '
            BdgCtrlOperacionGraficoPlan.ClaseOperacion = Business.BusinessEnum.BdgClaseOperacion.OperacionPlanificada
            ' Starts the control empty. It gets a record later through GoToRecord or
            ' AccionConfirmarPlanificadas.
            BdgCtrlOperacionGraficoPlan.CurrentData = Nothing
            BdgCtrlOperacionGraficoPlan.CurrentRow = Nothing
            BdgCtrlOperacionGraficoPlan.Dock = System.Windows.Forms.DockStyle.Fill
            BdgCtrlOperacionGraficoPlan.FechaOperacion = Date.MinValue
            BdgCtrlOperacionGraficoPlan.FormularioPadre = Nothing
            BdgCtrlOperacionGraficoPlan.IDTipoOperacion = Nothing
            BdgCtrlOperacionGraficoPlan.Location = New System.Drawing.Point(0, 0)
            BdgCtrlOperacionGraficoPlan.Name = "BdgCtrlOperacionGraficoPrev"
            BdgCtrlOperacionGraficoPlan.Size = New System.Drawing.Size(200, 100)
            BdgCtrlOperacionGraficoPlan.TabIndex = 0
            BdgCtrlOperacionGraficoPlan.TotalPendienteReal = 0

            '
            ' pnlResultados
            '
            Dim uiresultados As New Janus.Windows.UI.Dock.UIPanel("Configurador de Operaciones Planificadas")
            uiresultados.Tag = "Configurador de Operaciones Planificadas"

            BdgCtrlOperacionGraficoPlan.AddAddOperacionVisible = False
            'Hay que ponerle el dataManager antes de llenarle el objeto,
            'porque sino el metodo RefrescarFormulario no funciona
            BdgCtrlOperacionGraficoPlan.DataManager = Me

            ' Image index 2 marks the planned panel, and the real panel uses index 3.
            uiresultados.Image = ImageList1.Images(2)

            ' Gives an initial width of 200 + 200 = 400. AdditionalPanel_SelectedPanelChanged
            ' later replaces it with the saved width or half the form width.
            MyAdditionalPanel.Width = pnlPrevistas.Width + 200
            MyAdditionalPanel.Panels.Add(uiresultados)
            uiresultados.InnerContainer.Controls.Add(pnlPrevistas)
            pnlPrevistas.Dock = DockStyle.Fill
            pnlPrevistas.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Same lazy, build-once construction as AddControlPlanificadas, but for confirmed (real)
    ''' operations under the "Configurador de Operaciones Reales" caption.
    ''' </summary>
    Protected Overridable Sub AddControlReales()
        If mblnLoading Then Exit Sub

        If pnlReales Is Nothing Then

            pnlReales = New Engine.UI.Panel

            BdgCtrlOperacionGraficoReal = New BdgCtrlOperacionGrafico

            pnlReales.Controls.Add(BdgCtrlOperacionGraficoReal)

            '
            'pnlReales
            '
            pnlReales.Location = New System.Drawing.Point(308, 156)
            pnlReales.Name = "pnlReales"
            pnlReales.Size = New System.Drawing.Size(200, 100)
            pnlReales.TabIndex = 1
            '
            'BdgCtrlOperacionGraficoReal
            '
            BdgCtrlOperacionGraficoReal.ClaseOperacion = Business.BusinessEnum.BdgClaseOperacion.Operacion
            BdgCtrlOperacionGraficoReal.CurrentData = Nothing
            BdgCtrlOperacionGraficoReal.CurrentRow = Nothing
            BdgCtrlOperacionGraficoReal.Dock = System.Windows.Forms.DockStyle.Fill
            BdgCtrlOperacionGraficoReal.FechaOperacion = Date.MinValue
            BdgCtrlOperacionGraficoReal.FormularioPadre = Nothing
            BdgCtrlOperacionGraficoReal.IDTipoOperacion = Nothing
            BdgCtrlOperacionGraficoReal.Location = New System.Drawing.Point(0, 0)
            BdgCtrlOperacionGraficoReal.Name = "BdgCtrlOperacionGraficoReal"
            BdgCtrlOperacionGraficoReal.Size = New System.Drawing.Size(200, 100)
            BdgCtrlOperacionGraficoReal.TabIndex = 0
            BdgCtrlOperacionGraficoReal.TotalPendienteReal = 0

            '
            ' pnlResultados
            '
            Dim uiresultados As New Janus.Windows.UI.Dock.UIPanel("Configurador de Operaciones Reales")
            uiresultados.Tag = "Configurador de Operaciones Reales"

            BdgCtrlOperacionGraficoReal.AddAddOperacionVisible = False
            'Hay que ponerle el dataManager antes de llenarle el objeto,
            'porque sino el metodo RefrescarFormulario no funciona
            BdgCtrlOperacionGraficoReal.DataManager = Me

            uiresultados.Image = ImageList1.Images(3)

            MyAdditionalPanel.Width = pnlReales.Width + 200
            MyAdditionalPanel.Panels.Add(uiresultados)
            uiresultados.InnerContainer.Controls.Add(pnlReales)
            pnlReales.Dock = DockStyle.Fill
            pnlReales.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Finds the base form's private dock group by reflection over the non-public instance fields
    ''' of CIMntoBase. If no field is named "_uiAdditionalPanel", MyAdditionalPanel stays Nothing
    ''' and the AddHandler below fails.
    ''' </summary>
    Protected Overridable Sub LoadAdicionalPanel()
        ' Buscar el panel
        Dim aFields() As System.Reflection.FieldInfo
        aFields = GetType(CIMntoBase).GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        For Each oField As System.Reflection.FieldInfo In aFields
            If oField.Name = "_uiAdditionalPanel" Then
                MyAdditionalPanel = oField.GetValue(Me)
                MyAdditionalPanel.DockStyle = Janus.Windows.UI.Dock.PanelDockStyle.Right
            End If
        Next
        ' The handler is attached here. It detaches itself each time it runs, and the Mostrar
        ' actions attach it again.
        AddHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged
        ' Kept hidden until a configurator panel is requested, and
        ' AdditionalPanel_SelectedPanelChanged makes it visible.
        MyAdditionalPanel.Visible = False
    End Sub
#End Region
#Region "CIMnto Base"
    ''' <summary>
    ''' Adds one filter condition per header control before the base form runs its query. Checks are
    ''' cleared first so that rows checked in the previous result set are not carried into the new
    ''' one.
    ''' </summary>
    Protected Overridable Sub BdgCIOPeracionesPLan_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Grid.UnCheckAllRecords()

        e.Filter.Add("NOperacionPlan", FilterOperator.Equal, advNOperacion.Text, FilterType.String)
        e.Filter.Add("IDNaveOrigen", FilterOperator.Equal, cbxIDNave.Value, FilterType.String)
        e.Filter.Add("IDNaveDestino", FilterOperator.Equal, cmbNaveDest.Value, FilterType.String)
        e.Filter.Add("IDArticuloOrigen", FilterOperator.Equal, AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("IDArticuloDestino", FilterOperator.Equal, advArticuloDest.Text, FilterType.String)
        ' Deposit ranges are two conditions on the same column, ">= Desde" and "<= Hasta",
        ' compared as strings.
        e.Filter.Add("IDDepositoOrigen", FilterOperator.GreaterThanOrEqual, cbxIDDepositoDesde.Value, FilterType.String)
        e.Filter.Add("IDDepositoOrigen", FilterOperator.LessThanOrEqual, cbxIDDepositoHasta.Value, FilterType.String)
        e.Filter.Add("IDDepositoDestino", FilterOperator.GreaterThanOrEqual, cbxIDDepositoDesdeDest.Value, FilterType.String)
        e.Filter.Add("IDDepositoDestino", FilterOperator.LessThanOrEqual, cbxIDDepositoHastaDest.Value, FilterType.String)
        e.Filter.Add("TipoDepositoOrigen", FilterOperator.Equal, cbxTipoDeposito.Value, FilterType.Numeric)
        e.Filter.Add("TipoDepositoDestino", FilterOperator.Equal, cbxTipoDepositoDest.Value, FilterType.Numeric)
        e.Filter.Add("IdTipoOrigen", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
        e.Filter.Add("IdFamiliaOrigen", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IdTipoDestino", FilterOperator.Equal, advTipoDest.Text, FilterType.String)
        e.Filter.Add("IdFamiliaDestino", FilterOperator.Equal, advFamiliaDest.Text, FilterType.String)
        e.Filter.Add("LoteOrigen", FilterOperator.Equal, txtLote.Text, FilterType.String)
        e.Filter.Add("LoteDestino", FilterOperator.Equal, txtLoteDest.Text, FilterType.String)
        ' The occupancy combo is tri-state. ConVino asks for OcupacionOrigen > 0, SinVino asks for
        ' = 0, and an empty combo text adds no condition at all.
        If cbxOcupacion.Value = EnumConVino.ConVino AndAlso cbxOcupacion.Text <> String.Empty Then
            e.Filter.Add("OcupacionOrigen", FilterOperator.GreaterThan, 0, FilterType.Numeric)
        ElseIf cbxOcupacion.Value = EnumConVino.SinVino AndAlso cbxOcupacion.Text <> String.Empty Then
            e.Filter.Add("OcupacionOrigen", FilterOperator.Equal, 0, FilterType.Numeric)
        End If
        If cbxOcupacionDest.Value = EnumConVino.ConVino AndAlso cbxOcupacionDest.Text <> String.Empty Then
            e.Filter.Add("OcupacionDestino", FilterOperator.GreaterThan, 0, FilterType.Numeric)
        ElseIf cbxOcupacionDest.Value = EnumConVino.SinVino AndAlso cbxOcupacionDest.Text <> String.Empty Then
            e.Filter.Add("OcupacionDestino", FilterOperator.Equal, 0, FilterType.Numeric)
        End If
        ' With the defaults set in LoadEnums, the first query shows rows in state Planificado and
        ' excludes state Cerrado.
        e.Filter.Add("Estado", FilterOperator.Equal, cmbEstadoPlan.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, cmbEstadoPlanDistinto.Value)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, advIDEstadoVino.Text, FilterType.String)

    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Keeps the visible graph control on the current grid row. The selected panel's Tag decides
    ''' which control moves, and the real one moves only when the row has an NOperacion.
    ''' </summary>
    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        If MyAdditionalPanel.Visible Then
            If MyAdditionalPanel.SelectedPanel.Tag = "Configurador de Operaciones Planificadas" Then
                BdgCtrlOperacionGraficoPlan.GoToRecord(Grid.GetValue("NOperacionPlan"))
            ElseIf MyAdditionalPanel.SelectedPanel.Tag = "Configurador de Operaciones Reales" Then
                If Length(Grid.GetValue("NOperacion")) > 0 Then BdgCtrlOperacionGraficoReal.GoToRecord(Grid.GetValue("NOperacion"))
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Acciones "

#Region "BtnGenerarTareas"
    ''' <summary>
    ''' Toolbar actions for the checked rows. The separator splits confirmation from annulment and
    ''' its undo.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()

        FormActions.Add("Confirmación masiva", AddressOf ConfirmacionMasiva)
        AddSeparator()
        FormActions.Add("Anulación masiva", AddressOf AnulacionMasiva)
        FormActions.Add("Deshacer anulación masiva", AddressOf DeshacerAnulacionMasiva)

    End Sub

#End Region

    ''' <summary>
    ''' Confirms the current row's planned operation through the planned graph control, building
    ''' that control first when needed. Rows without an NOperacionPlan are ignored.
    ''' </summary>
    Protected Overridable Sub AccionGridConfirmarPlanificadas()
        If Length(Me.Grid.Value("NOperacionPlan")) > 0 Then
            If BdgCtrlOperacionGraficoPlan Is Nothing Then AddControlPlanificadas()
            BdgCtrlOperacionGraficoPlan.AccionConfirmarPlanificadas(Grid.Value("NOperacionPlan"), False, True)
        End If

    End Sub

    ''' <summary>
    ''' Fills the filter combos and the grid value lists from the same enums, so that the grid shows
    ''' names for TipoDeposito and Estado codes.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cbxTipoDeposito.DataSource = New Engine.UI.EnumData(GetType(TipoDeposito))
        cbxTipoDepositoDest.DataSource = New Engine.UI.EnumData(GetType(TipoDeposito))
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDepositoDestino"))
        EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDepositoOrigen"))
        EnumData.PopulateValueList(GetType(BdgEstadoOperacionPlan), Grid.Columns("Estado"))
        cbxOcupacion.DataSource = New Engine.UI.EnumData("enumConVino")
        cbxOcupacionDest.DataSource = New Engine.UI.EnumData("enumConVino")
        cmbEstadoPlan.DataSource = New Engine.UI.EnumData("BdgEstadoOperacionPlan")
        cmbEstadoPlanDistinto.DataSource = New Engine.UI.EnumData("BdgEstadoOperacionPlan")
        cmbEstadoPlan.Value = BdgEstadoOperacionPlan.Planificado
        cmbEstadoPlanDistinto.Value = BdgEstadoOperacionPlan.Cerrado

    End Sub


    ''' <summary>
    ''' Context actions for the grid. Each open action has a matching show action, and the
    ''' real-operation pair is hidden per row by Grid_MouseUp.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()

        Grid.Actions.Add(cnABRIR_OPERACION_PREV, AddressOf AccionAbrirOperacion, ExpertisApp.GetIcon("data_edit.ico", Nothing))
        Grid.Actions.Add(cnABRIR_OPERACION_REAL, AddressOf AccionAbrirOperacionConfirmada, ExpertisApp.GetIcon("data_replace.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add(cnMOSTRAR_OPERACION_PREV, AddressOf AccionMostrarOperacionPlanificada, ExpertisApp.GetIcon("data_edit.ico", Nothing))
        Grid.Actions.Add(cnMOSTRAR_OPERACION_REAL, AddressOf AccionMostrarOperacionReal, ExpertisApp.GetIcon("data_replace.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add(cnCONFIRMAR_OPERACION, AddressOf AccionGridConfirmarPlanificadas, ExpertisApp.GetIcon("data_replace.ico", Nothing))

    End Sub

    ''' <summary>
    ''' Closes any open instance of the planned-operation form first, so that it reopens filtered to
    ''' the current row's NOperacionPlan rather than keeping its old record.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOperacion()
        Dim sFormCode As String = "BDGOPERCNPL"

        If ExpertisApp.IsFormOpen(sFormCode) Then
            ExpertisApp.CloseForm(sFormCode)
        End If

        Dim fEntrada As New Engine.StringFilterItem("NOperacionPlan", Me.Grid.GetValue("NOperacionPlan"))

        ExpertisApp.OpenForm(sFormCode, fEntrada, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Same close-and-reopen pattern for the confirmed operation form, filtered by the current
    ''' row's NOperacion.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOperacionConfirmada()
        Dim sFormCode As String = "BDGOPERCN"

        If ExpertisApp.IsFormOpen(sFormCode) Then
            ExpertisApp.CloseForm(sFormCode)
        End If

        Dim fEntrada As New Engine.StringFilterItem("NOperacion", Me.Grid.GetValue("NOperacion"))

        ExpertisApp.OpenForm(sFormCode, fEntrada, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Clears the selection with the handler detached, so the clearing itself runs none of the
    ''' resize logic. The following SeleccionarPanel call then starts from no selection instead of
    ''' the panel already chosen.
    ''' </summary>
    Protected Overridable Sub ReiniciarPanel()

        RemoveHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged
        MyAdditionalPanel.SelectedPanel = Nothing
        AddHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged

    End Sub

    ''' <summary>
    ''' Builds the planned control if needed, moves it to the current row, and then selects its
    ''' panel. ReiniciarPanel runs only when that panel is already the selected one.
    ''' </summary>
    Protected Overridable Sub AccionMostrarOperacionPlanificada()

        AddControlPlanificadas()


        BdgCtrlOperacionGraficoPlan.GoToRecord(Grid.GetValue("NOperacionPlan"))

        If MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Planificadas" Then ReiniciarPanel()
        GeneralPanelAdicional.SeleccionarPanel(MyAdditionalPanel, "Configurador de Operaciones Planificadas", True)

        ' The change handler removes itself every time it runs, so it is attached again here for
        ' the next selection.
        AddHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged

    End Sub

    ''' <summary>
    ''' Same flow as AccionMostrarOperacionPlanificada, but nothing is shown unless the current row
    ''' has an NOperacion.
    ''' </summary>
    Protected Overridable Sub AccionMostrarOperacionReal()

        AddControlReales()

        If Length(Me.Grid.GetValue("NOperacion")) > 0 Then
            BdgCtrlOperacionGraficoReal.GoToRecord(Grid.GetValue("NOperacion"))
            If MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Reales" Then ReiniciarPanel()
            GeneralPanelAdicional.SeleccionarPanel(MyAdditionalPanel, "Configurador de Operaciones Reales", True)

            AddHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged
        End If

    End Sub

    ''' <summary>
    ''' Detaches itself first, then shows the group if it was hidden or if a configurator panel is
    ''' now selected. The width comes from the saved size, or else half the form width: a 1200-pixel
    ''' form gives 600, and the Double result of 1201 / 2 (600.5) is rounded to 600 on assignment to
    ''' Width.
    ''' </summary>
    Protected Sub AdditionalPanel_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs)
        RemoveHandler MyAdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged

        If Not MyAdditionalPanel.Visible OrElse _
           MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Reales" OrElse _
           MyAdditionalPanel.SelectedPanel.Text = "Configurador de Operaciones Planificadas" Then

            Dim iSize As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)
            If iSize > 0 Then
                MyAdditionalPanel.Width = iSize
            Else
                MyAdditionalPanel.Width = Me.Width / 2
            End If
            MyAdditionalPanel.Visible = True
        End If

    End Sub

#End Region

#Region "BtnMantConfOperacion"

    ''' <summary>
    ''' Refuses to run if any checked row is already confirmed. Otherwise it sends the checked rows
    ''' and the target state to the business task CambioEstadoPlan. The returned structure lists the
    ''' operations that failed, and when that list is empty the checks are cleared and the query is
    ''' re-run through the ExecuteQuery button.
    ''' </summary>
    Protected Overridable Sub CambioEstadoMasivo(ByVal enumEstado As BdgEstadoOperacionPlan)


        If CheckNoConfirmadas() Then
            Dim params As New Business.Negocio.BdgOperacionPlan.stCambioEstadoPlan
            params.Operaciones = Me.CheckedRecords
            params.NuevoEstado = enumEstado
            params = ExpertisApp.ExecuteTask(Of Business.Negocio.BdgOperacionPlan.stCambioEstadoPlan, Business.Negocio.BdgOperacionPlan.stCambioEstadoPlan)(AddressOf Business.Negocio.BdgOperacionPlan.CambioEstadoPlan, params)

            If params.OperacionesIncorrectas.Length = 0 Then
                ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.UnCheckAllRecords()

                Me.ExecuteQuery.InvokeOnClick()
            Else
                ' Failed operations are joined with commas (for example "P1,P2") and passed as the
                ' argument of the message.
                Dim strElements As String = String.Join(","c, params.OperacionesIncorrectas)
                ExpertisApp.GenerateMessage("No se ha podido operar con los siguientes elementos: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, strElements)
            End If
        Else
            ExpertisApp.GenerateMessage("No se puede operar con operaciones confirmadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Bulk annulment moves the checked rows to state Cerrado, which the default Estado filter then
    ''' hides.
    ''' </summary>
    Protected Overridable Sub AnulacionMasiva()
        CambioEstadoMasivo(BdgEstadoOperacionPlan.Cerrado)
    End Sub

    ''' <summary>
    ''' Undo moves the checked rows back to Planificado.
    ''' </summary>
    Protected Overridable Sub DeshacerAnulacionMasiva()
        CambioEstadoMasivo(BdgEstadoOperacionPlan.Planificado)
    End Sub

    ''' <summary>
    ''' Selects checked rows whose Estado equals the Confirmado enum value, concatenated as a number
    ''' into the DataTable.Select expression. Returns True when none match, which includes the case
    ''' of no checked rows.
    ''' </summary>
    Protected Overridable Function CheckNoConfirmadas() As Boolean
        Dim dtAux As DataTable = Me.CheckedRecords()
        Dim rows As DataRow() = dtAux.Select("Estado = " & BdgEstadoOperacionPlan.Confirmado)
        Return rows.Length = 0
    End Function

    ''' <summary>
    ''' Collects the distinct plan numbers of the checked rows (rows P1, P1 and P2 give [P1, P2])
    ''' and runs PrcPropuestaOperacion on them. It then reloads the grid and reports errors and
    ''' created operations. Nothing happens when no rows are checked.
    ''' </summary>
    Protected Overridable Sub ConfirmacionMasiva()
        Dim dtAux As DataTable = Me.CheckedRecords

        If dtAux IsNot Nothing AndAlso dtAux.Rows.Count > 0 Then
            ' Hides the error column left by an earlier run. TratarErrores shows it again only
            ' when this run has errors.
            Grid.Columns("Error").Visible = False
            Dim lstOPeracionPlan As List(Of String) = (From oRow As DataRow In dtAux Select CStr(oRow("NOperacionPlan"))).Distinct.ToList()
            Dim param As New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Ninguna, OrigenOperacion.Planificado, lstOPeracionPlan, True, True)

            Cursor = Cursors.WaitCursor
            Dim eng As New Engine.BE.DataEngine
            Dim rslt As DataPrcPropuestaOperacionResultLog = eng.RunProcess(GetType(PrcPropuestaOperacion), param)
            Cursor = Cursors.Default
            UnCheckAllRecords()
            ' The reload happens before TratarErrores, so the error text is written into the
            ' freshly loaded rows rather than into rows the reload would replace.
            Execute()
            If rslt IsNot Nothing Then
                TratarErrores(rslt)
                TratarOperacionesGeneradas(rslt)
            Else
                ExpertisApp.GenerateMessage("Ha ocurrido algún problema al generar la propuesta. No ha generado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Ensures the grid's DataTable has an Error column. It then copies each error message onto
    ''' every row whose NOperacionPlan equals that error's Elements value, so one plan spread over
    ''' several rows gets the message on each of them.
    ''' </summary>
    Protected Overridable Sub TratarErrores(ByVal rslt As DataPrcPropuestaOperacionResultLog)

        If rslt IsNot Nothing Then
            Dim dt As DataTable = CType(Grid.DataSource, DataTable)
            If Not dt.Columns.Contains("Error") Then
                dt.Columns.Add("Error", GetType(String))
            End If
            If rslt.logPropuesta IsNot Nothing AndAlso rslt.logPropuesta.Errors IsNot Nothing AndAlso rslt.logPropuesta.Errors.Count > 0 Then
                ExpertisApp.GenerateMessage("Se han producido errores en la confirmación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'Desactivamos el AllowUpdate para que se ejecute la propiedad UpdateData
                AllowUpdate = False
                For Each oError As Business.General.ClassErrors In rslt.logPropuesta.Errors
                    Dim oRows As List(Of DataRow) = (From oRow As DataRow In CType(Grid.DataSource, DataTable) Where oRow("NOperacionPlan") = oError.Elements).ToList
                    If oRows.Count > 0 Then
                        For Each oRow As DataRow In oRows
                            oRow("Error") = oError.MessageError
                        Next
                    End If
                Next
                AllowUpdate = True
                ' Made visible only after at least one message has been written.
                If Not Grid.Columns("Error").Visible Then Grid.Columns("Error").Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists the numbers of the created operations in one message, for example "O1,O2". A comma is
    ''' added only once the text already holds an element, and the vbCrLf argument puts the list on
    ''' its own line.
    ''' </summary>
    Protected Overridable Sub TratarOperacionesGeneradas(ByVal rslt As DataPrcPropuestaOperacionResultLog)
        If rslt IsNot Nothing Then
            If rslt.logPropuesta IsNot Nothing AndAlso rslt.logPropuesta.CreatedElements IsNot Nothing AndAlso rslt.logPropuesta.CreatedElements.Count > 0 Then
                Dim sNOperaciones As String
                For Each oElem As Business.General.CreateElement In rslt.logPropuesta.CreatedElements
                    If Length(sNOperaciones) > 0 Then sNOperaciones &= ","
                    sNOperaciones &= oElem.NElement
                Next
                ExpertisApp.GenerateMessage("Se han creado las siguientes Operaciones: {0}{1}", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, sNOperaciones)
            End If
        End If
    End Sub

#End Region

#Region "search "


    ''' <summary>
    ''' Restricts the family lookup to the chosen type when a type has been entered.
    ''' </summary>
    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the lookup by type and by family, each only when that field is filled.
    ''' </summary>
    Protected Overridable Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs)
        If Length(Me.AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.AdvTipo.Text)
        End If
        If Length(Me.AdvFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Text)
        End If
    End Sub


#End Region

#Region " Eventos queryCol "
    ''' <summary>
    ''' Uses a hit test so that only clicks on a cell act. The Texto cell opens an editable text
    ''' dialog, and the Error cell opens the same dialog read-only when it holds a message.
    ''' </summary>
    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim ga As Janus.Windows.GridEX.GridArea = Grid.HitTest()
        If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.CellChildren Then

            Dim oColumn As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
            If Not IsNothing(oColumn) Then
                Select Case oColumn.Key
                    Case "Texto"
                        Dim oFormulario As New CommonClasses.FormularioTexto()
                        oFormulario.Texto = Grid.GetValue("Texto") & String.Empty
                        oFormulario.CrearObservaciones = False
                        ' Writes back only on OK and only when the text really changed. The
                        ' ordinal comparison is case-sensitive despite Option Compare Text, and
                        ' appending String.Empty makes a Nothing value compare as "".
                        If oFormulario.ShowDialog = System.Windows.Forms.DialogResult.OK AndAlso Not String.Equals(Grid.GetValue("Texto") & String.Empty, oFormulario.Texto & String.Empty, System.StringComparison.Ordinal) Then
                            Grid.SetValue("Texto", oFormulario.Texto & String.Empty)
                        End If
                        oFormulario.Dispose()

                    Case "Error"
                        If Length(Grid.GetValue(oColumn.Key)) > 0 Then
                            Dim oFormulario As New CommonClasses.FormularioTexto()
                            oFormulario.Texto = CStr(Grid.GetValue(oColumn.Key))
                            oFormulario.SoloLectura = True
                            oFormulario.ShowDialog()
                        End If
                End Select
            End If
        End If
    End Sub

    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The icon is reset on every row so that a row without an error never keeps icon 1 from an
        ' earlier formatting pass.
        e.Row.Cells("Error").ImageIndex = -1
        If Length(e.Row.Cells("Error").Value) > 0 Then
            e.Row.Cells("Error").ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Stops the state of a confirmed row from being edited in the grid.
    ''' </summary>
    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "Estado"
                If Grid.Value("Estado") = BdgEstadoOperacionPlan.Confirmado Then e.Cancel = True
        End Select
    End Sub
    ''' <summary>
    ''' Shows the real-operation open and show commands only when the row under the click has an
    ''' NOperacion.
    ''' </summary>
    Protected Overridable Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        Grid.UiCommandManager1.Commands(cnABRIR_OPERACION_REAL).IsVisible = Length(Me.Grid.GetValue("NOperacion")) > 0
        Grid.UiCommandManager1.Commands(cnMOSTRAR_OPERACION_REAL).IsVisible = Length(Me.Grid.GetValue("NOperacion")) > 0

    End Sub


#End Region

#Region " Informes "

    ''' <summary>
    ''' For the three listed reports, builds an OR filter with one equality per checked row: two
    ''' checked rows P1 and P2 give field = P1 Or field = P2. BDGLSTPLANIF filters on
    ''' NOperacionPlan, and the others filter on NOperacion. The value is always taken from the
    ''' row's NOperacionPlan. If nothing is checked, a message is shown and no filter is added.
    ''' </summary>
    Protected Overridable Sub BdgCIOperacionesPlan_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria

        Select Case e.Alias
            Case "BDGOPERPLANIF", "BDGREGEMBOT", "BDGLSTPLANIF"
                Dim strFieldName As String = "NOperacion"

                If e.Alias = "BDGLSTPLANIF" Then strFieldName = "NOperacionPlan"

                Dim dt As DataTable = Grid.CheckedRecords
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim f As New Engine.Filter(FilterUnionOperator.Or)
                    For Each row As DataRow In dt.Select()
                        f.Add(strFieldName, FilterOperator.Equal, row("NOperacionPlan"), FilterType.String)
                    Next
                    e.Filter.Add(f)
                Else
                    ExpertisApp.GenerateMessage("No se ha seleccionado ninguna Operación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
        End Select

    End Sub

#End Region



#Region "Formularios Asociados"

    ''' <summary>
    ''' Runs when the planned graph control asks for a refresh. It drops the checks and any pending
    ''' grid edits, re-runs the query, and then, if a plan number was given, finds the grid row or
    ''' rows whose NOperacionPlan equals it.
    ''' </summary>
    Private Sub BdgCtrlOperacionGraficoPrev_RefrescarFormulario(ByVal NOperacion As String) Handles BdgCtrlOperacionGraficoPlan.RefrescarFormulario
        UnCheckAllRecords()
        CancelData()
        Execute()
        If Length(NOperacion) > 0 Then

            Dim oFilter As New Janus.Windows.GridEX.GridEXFilterCondition
            oFilter.AddCondition()
            oFilter.Conditions(0).Column = Grid.Columns("NOperacionPlan")
            oFilter.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            oFilter.Conditions(0).Value1 = NOperacion


            Grid.FindAll(oFilter)
        End If


    End Sub

    ''' <summary>
    ''' Same refresh for the real control, but without moving to a specific row afterwards.
    ''' </summary>
    Private Sub BdgCtrlOperacionGraficoReal_RefrescarFormulario(ByVal NOperacion As String) Handles BdgCtrlOperacionGraficoReal.RefrescarFormulario
        UnCheckAllRecords()
        CancelData()
        Execute()

    End Sub
#End Region

End Class
