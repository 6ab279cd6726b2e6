' Drives one maintenance form that serves both cost simulations and cost budgets, choosing
' behaviour by ProgramInfo.Alias: "CSTDSIMU" shows only records with no NPresupuesto, and
' "CSTDPRESUP" shows only records that have one. On load it applies that filter and tab layout,
' fills enum lists and toolbar actions, and loads the currency whose NDecimalesImporte rounds
' every amount here. Grid edits and navigation recompute each cost category's line total into its
' cost box. That change fires the ValueChanged handlers, which derive the sale amount through
' AplicarMargen and then the budget total and total percentage. New records never go through
' inline adding; they come from the frmNuevo dialog and PresupuestoCosteEstandar.NuevoPresupuesto.
' Option Compare Text makes every alias comparison below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class PresupuestoSimulacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

    ''' <summary>
    ''' Read-only view of mNPresupuesto; nothing in this class assigns it.
    ''' </summary>
    Public ReadOnly Property NPresupuesto() As String
        Get
            Return mNPresupuesto
        End Get
    End Property


    ''' <summary>
    ''' WithEvents lets the SetPredefinedFilter and SelectionChanged handlers below bind. The field
    ''' stays Nothing, so those handlers cannot fire, until AccionDireccionEnvio first creates it.
    ''' </summary>
    Private WithEvents AdvDireccionEnvio As Engine.UI.AdvancedSearch

#End Region

#Region " Eventos del formulario "
    Private Sub PresupuestoSimulacion_Load( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ' The designer has no program context or data access, so all runtime configuration is
        ' skipped there.
        If Not Me.DesignMode Then
            ' LoadMoneda must complete before any total is computed, because CalcularVenta and the
            ' Total* handlers read mMoneda.NDecimalesImporte.
            ConfiguracionPorPrograma()
            LoadEnums()
            LoadToolbarActions()
            LoadMoneda()
        End If

    End Sub

    Private Sub ConfiguracionPorPrograma()
        Dim valor As Boolean
        ' An alias other than the two handled leaves valor at its Boolean default False. Such a
        ' program then filters like a budget, but the tab and article controls keep their designer
        ' visibility.
        Select Case Me.ProgramInfo.Alias
            Case "CSTDSIMU"
                valor = True
                Me.TabPresupuesto.TabPages("DatosGenerales").TabVisible = False
            Case "CSTDPRESUP"
                valor = False
                Me.TabPresupuesto.TabPages("DatosGenerales").TabVisible = True
                Me.lblArticulo.Visible = True
                Me.AdvIDArticulo.Visible = True
                Me.ulDescArticulo.Visible = True
        End Select
        'Filtros de presupuesto o simulación
        Me.FilterCriteria = New Engine.IsNullFilterItem("NPresupuesto", valor)
    End Sub

    Private Sub LoadMoneda()
        ' Wraps Moneda.MonedaA as a Date-to-MonedaInfo task and runs it through
        ' ExpertisApp.ExecuteTask with Date.MinValue as the argument. The MonedaInfo it returns is
        ' kept for the rest of the form's life.
        Dim task As New Engine.BE.BusinessProcesses.Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA)
        mMoneda = Engine.UI.ExpertisApp.ExecuteTask(task, Date.MinValue)
    End Sub

    Private Sub LoadToolbarActions()
        ' Only budgets get the shipping-address action, and only simulations hide the
        ' ExecuteActions command; any other alias leaves the toolbar unchanged.
        If Me.ProgramInfo.Alias = "CSTDPRESUP" Then
            Me.FormActions.Add( _
                        "Direcciones de Envío", _
                        AddressOf AccionDireccionEnvio, _
                        ExpertisApp.GetIcon("find_again.ico", Nothing))
        ElseIf Me.ProgramInfo.Alias = "CSTDSIMU" Then
            Me.ToolBar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Private Sub LoadEnums()

        'Tipo de Varios
        Engine.UI.EnumData.PopulateValueList("enumCosteVarios", Me.gridVarios.Columns("Tipo"))
        ' The state combo is bound only in budget mode. In simulation mode it keeps whatever data
        ' source the designer gave it.
        If Me.ProgramInfo.Alias = "CSTDPRESUP" Then
            Me.cbxEstado.DataSource = New Engine.UI.EnumData("enumpceEstado")
        End If
        'Unidad de tiempo de producción de operaciones
        Engine.UI.EnumData.PopulateValueList("enumorTiempo", Me.gridOperaciones.Columns("UdTiempoPrep"))
        ' Preparation and execution time units share the same enum, so both columns offer
        ' identical choices.
        Engine.UI.EnumData.PopulateValueList("enumorTiempo", Me.gridOperaciones.Columns("UdTiempoEjec"))

    End Sub
#End Region

#Region "Acciones"

    ''' <summary>
    ''' Returns Nothing if the dialog is not confirmed or yields no rows. Otherwise it returns
    ''' whatever NuevoPresupuesto produced, possibly an empty table. IDCliente and IDEmpresa are
    ''' passed through unchanged, so external callers can pre-assign them while RecordAdding passes
    ''' neither.
    ''' </summary>
    Public Function AccionNuevoPresupuesto(Optional ByVal IDCliente As String = Nothing, Optional ByVal IDEmpresa As String = Nothing) As DataTable
        Dim ReturnDt As DataTable = Nothing
        Dim frmTmpNuevo As New frmNuevo
        Dim dtTmpRet As DataTable
        Dim Tipo As enumpceTipoCoste

        If frmTmpNuevo.ShowDialog() = DialogResult.OK Then
            dtTmpRet = frmTmpNuevo.ObtenerDatosForm
            If Not (dtTmpRet Is Nothing OrElse dtTmpRet.Rows.Count <= 0) Then
                ' Only the first row of the dialog's table is read. The "& String.Empty" on the
                ' optional IDs below turns DBNull into an empty string before the business call.
                Tipo = CType(dtTmpRet.Rows(0).Item("Tipo"), enumpceTipoCoste)
                'Generar el presupuesto con sus líneas
                ReturnDt = New PresupuestoCosteEstandar().NuevoPresupuesto(CType(dtTmpRet.Rows(0).Item("Source"), enumpceFuente), _
                    dtTmpRet.Rows(0).Item("IDSource") & String.Empty, dtTmpRet.Rows(0).Item("IDDestino"), dtTmpRet.Rows(0).Item("IDRuta") & String.Empty, _
                    dtTmpRet.Rows(0).Item("IDEstructura") & String.Empty, Tipo, dtTmpRet.Rows(0).Item("IDContador") & String.Empty, _
                    IDCliente, IDEmpresa)

                ' A Nothing or empty result from the generator is the only case that shows the
                ' error message; a cancelled dialog is silent.
                If Not (ReturnDt Is Nothing OrElse ReturnDt.Rows.Count <= 0) Then

                    Dim FormName As String = String.Empty
                    ' A Tipo other than Simulado or Estimado leaves FormName empty, yet the open
                    ' prompt is still shown.
                    Select Case Tipo
                        Case enumpceTipoCoste.Simulado
                            FormName = "CSTDSIMU"
                        Case enumpceTipoCoste.Estimado
                            FormName = "CSTDPRESUP"
                    End Select
                    'Presentar el presupuesto / simulación generada
                    If ExpertisApp.GenerateMessage("¿Desea Abrir el Mantenimiento de Presupuestos/Simulaciones?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        'Abre el mantenimiento del nuevo presupuesto
                        AbrirMantenimiento(FormName, ReturnDt.Rows(0).Item("IDPresupuesto"))
                    End If

                Else
                    ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

        Return ReturnDt
    End Function

    ''' <summary>
    ''' IDPresupuesto arrives as an untyped item value and is converted to Integer on the call. The
    ''' form to open is located by name and filtered to that single budget through
    ''' CargarMantenimiento.
    ''' </summary>
    Private Overloads Sub AbrirMantenimiento(ByVal strOpenName As String, ByVal IDPresupuesto As Integer)
        Dim Fil As New Filter
        Fil.Add(New NumberFilterItem("IDPresupuesto", IDPresupuesto))
        CargarMantenimiento(strOpenName, Fil, Nothing)
    End Sub

    Private Sub AccionDireccionEnvio()
        ' Shipping addresses belong to a client, so the search is refused while the client box is
        ' empty.
        If Length(Me.advIDCliente.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un Cliente", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The search is created once and reused on later clicks; its entity and view are set
            ' only at creation.
            If AdvDireccionEnvio Is Nothing Then
                AdvDireccionEnvio = New Engine.UI.AdvancedSearch
                AdvDireccionEnvio.EntityName = "ClienteDireccion"
                AdvDireccionEnvio.ViewName = "tbClienteDireccion"
            End If
            AdvDireccionEnvio.Open()
        End If
    End Sub

#End Region

#Region " Direcciones de Envío "
    Private Sub AdvDireccionEnvio_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvDireccionEnvio.SetPredefinedFilter

        ' The predefined filter is re-evaluated from the current client each time the search
        ' opens, limited to that client's addresses flagged Envio. If the client has been cleared,
        ' NoRowsFilterItem makes the search return nothing.
        If Length(Me.advIDCliente.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDCliente", Me.advIDCliente.Value))
            e.Filter.Add(New BooleanFilterItem("Envio", True))
        Else
            e.Filter.Add(New NoRowsFilterItem())
        End If

    End Sub

    Private Sub AdvDireccionEnvio_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvDireccionEnvio.SelectionChanged
        ' Only the first selected row is copied; "& String.Empty" turns DBNull columns into empty
        ' text.
        Me.txtDireccion.Text = e.Selected.Rows(0).Item("Direccion") & String.Empty
        Me.txtCodPostal.Text = e.Selected.Rows(0).Item("CodPostal") & String.Empty
        Me.txtPoblacion.Text = e.Selected.Rows(0).Item("Poblacion") & String.Empty
        Me.txtProvincia.Text = e.Selected.Rows(0).Item("Provincia") & String.Empty
        Me.txtEmail.Text = e.Selected.Rows(0).Item("Email") & String.Empty
        Me.txtTelefono.Text = e.Selected.Rows(0).Item("Telefono") & String.Empty
        Me.txtFax.Text = e.Selected.Rows(0).Item("Fax") & String.Empty
    End Sub
#End Region

#Region " Calcular margen "
    ''' <summary>
    ''' Zero margin returns the cost unchanged. With MargenBruto the margin is taken on the sale
    ''' price: cost 100 at 20 gives 100*100/80 = 125. Margins of 100 or more return 0 rather than
    ''' dividing by zero or going negative. Otherwise the margin is a markup on cost: 100 at 20
    ''' gives 100*120/100 = 120. Parametro is created on every call.
    ''' </summary>
    Private Function AplicarMargen(ByVal Coste As Double, ByVal Margen As Double) As Double
        Dim Parametro As New Parametro

        If Margen = 0.0 Then Return Coste

        If Parametro.MargenBruto Then

            If Margen >= 100 Then
                Return 0
            Else
                Return Coste * 100 / (100 - Margen)
            End If
        Else
            Return Coste * (100 + Margen) / 100
        End If
    End Function
#End Region

#Region "Filtros"

    ''' <summary>
    ''' Applies to searches the same NPresupuesto null/not-null split that ConfiguracionPorPrograma
    ''' sets as FilterCriteria.
    ''' </summary>
    Private Sub PresupuestoSimulacion_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        Select Case Me.ProgramInfo.Alias
            Case "CSTDSIMU"
                e.Filter.Add(New IsNullFilterItem("NPresupuesto", True))
            Case "CSTDPRESUP"
                e.Filter.Add(New IsNullFilterItem("NPresupuesto", False))
        End Select

    End Sub
#End Region

#Region " Eventos "

    ''' <summary>
    ''' Each Total* handler is called with its grid as sender so totals reflect the newly loaded
    ''' record. RecordsState is set last, after those calls may have written the cost boxes.
    ''' </summary>
    Private Sub PresupuestoSimulacion_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        TotalMaterial(Me.gridMateriales, New EventArgs)
        TotalOperacion(Me.gridOperaciones, New EventArgs)
        TotalSubcontratacion(Me.gridSubcontrataciones, New EventArgs)
        TotalVarios(Me.gridVarios, New EventArgs)
        LoadComboPersonaContacto()
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded
    End Sub

    ''' <summary>
    ''' Adding is always cancelled; the record is created by AccionNuevoPresupuesto and opened in a
    ''' separate maintenance if the user agrees.
    ''' </summary>
    Private Sub PresupuestoSimulacion_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        AccionNuevoPresupuesto()
        e.Cancel = True
    End Sub

    Private Sub advIDEmpresa_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advIDEmpresa.Validated
        LoadComboPersonaContacto()
    End Sub

    Private Sub advIDCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDCliente.Validated
        LoadComboPersonaContacto()
    End Sub

    ''' <summary>
    ''' The client takes priority over the company. With neither filled, the contact combo and
    ''' button are disabled, but the combo keeps its previous data source.
    ''' </summary>
    Private Sub LoadComboPersonaContacto()
        Dim Entity As String = String.Empty
        Dim Fil As New Engine.Filter

        If Length(Me.advIDCliente.Value) > 0 Then
            Fil.Add(New StringFilterItem("IDCliente", Me.advIDCliente.Value))
            Entity = "VFrmContactoCliente"
        Else
            If Length(Me.advIDEmpresa.Value) > 0 Then
                Fil.Add(New StringFilterItem("IDEmpresa", Me.advIDEmpresa.Value))
                Entity = "VFrmContactoEmpresa"
            End If
        End If

        Me.cmbContacto.Enabled = (Length(Entity) > 0)
        Me.cbxIDPersona.Enabled = (Length(Entity) > 0)

        If Length(Entity) > 0 Then
            Me.cbxIDPersona.ViewName = Entity
            ' Telefono1, Fax and Email are fetched here because cbxIDPersona_Validated copies them
            ' from this same table.
            Me.cbxIDPersona.DataSource = New Engine.BE.DataEngine().Filter(Entity, Fil, _
                                "IDPersona,NombreCompleto,Telefono1,Fax,Email", Nothing, False, False)
        End If

    End Sub

    ''' <summary>
    ''' Copies phone, fax and email of the chosen contact into the current record. Nothing is copied
    ''' if the combo is empty or the IDPersona is not found in its data source.
    ''' </summary>
    Private Sub cbxIDPersona_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxIDPersona.Validated
        If Length(Me.cbxIDPersona.Value) > 0 Then
            Dim dt As DataTable = Me.cbxIDPersona.DataSource
            If Not dt Is Nothing Then
                Dim rws() As DataRow

                ' The number filter is composed into ADO expression syntax so DataTable.Select can
                ' evaluate it locally, without another database query.
                rws = dt.Select(New Engine.NumberFilterItem("IDPersona", Me.cbxIDPersona.Value).Compose(New Engine.AdoFilterComposer))
                If rws.Length > 0 Then
                    Me.CurrentRow("Telefono") = rws(0).Item("Telefono1") & String.Empty
                    Me.CurrentRow("Fax") = rws(0).Item("Fax") & String.Empty
                    Me.CurrentRow("Email") = rws(0).Item("Email") & String.Empty
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The client check runs after the company check, so the client wins when both are filled,
    ''' consistent with LoadComboPersonaContacto.
    ''' </summary>
    Private Sub cmbContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbContacto.Click
        If Length(Me.cbxIDPersona.Value) > 0 Then
            Dim strEntity As String = String.Empty
            If Length(Me.advIDEmpresa.Value) > 0 Then
                strEntity = GetType(EmpresaPersona).Name
            End If

            If Length(Me.advIDCliente.Value) > 0 Then
                strEntity = GetType(ClientePersonaContacto).Name
            End If

            If Length(strEntity) > 0 Then
                Dim FrmEmpresa As New FrmContactoEmpresa
                FrmEmpresa.IDPersona = Me.cbxIDPersona.Value
                FrmEmpresa.AbrirContacto(strEntity, Me)
            End If
        End If
    End Sub
#End Region

#Region " Cálculo de Totales "

    ''' <summary>
    ''' Changing either the cost or the percentage of a category recomputes that category's sale
    ''' amount, and then the budget totals.
    ''' </summary>
    Private Sub txtCoste_PorcMateriales_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcMateriales.ValueChanged, txtCosteMateriales.ValueChanged
        Me.txtImportelMaterial.Value = CalcularVenta(Nz(Me.txtCosteMateriales.Value, 0), Nz(Me.txtPorcMateriales.Value, 0))
        CalcularTotalePresupuesto()
    End Sub

    Private Sub txtCoste_PorcOperaciones_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcOperaciones.ValueChanged, txtCosteOperaciones.ValueChanged
        Me.txtImporteOperaciones.Value = CalcularVenta(Nz(Me.txtCosteOperaciones.Value, 0), Nz(Me.txtPorcOperaciones.Value, 0))
        CalcularTotalePresupuesto()
    End Sub

    Private Sub txtCoste_PorcSubcontrataciones_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcSubcontrataciones.ValueChanged, txtCosteSubcontrataciones.ValueChanged
        Me.txtImporteSubcontrataciones.Value = CalcularVenta(Nz(Me.txtCosteSubcontrataciones.Value, 0), Nz(Me.txtPorcSubcontrataciones.Value, 0))
        CalcularTotalePresupuesto()

    End Sub

    Private Sub txtCoste_PorcVarios_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcVarios.ValueChanged, txtCosteVarios.ValueChanged
        Me.txtImporteVarios.Value = CalcularVenta(Nz(Me.txtCosteVarios.Value, 0), Nz(Me.txtPorcVarios.Value, 0))
        CalcularTotalePresupuesto()
    End Sub

    ''' <summary>
    ''' The total sale is the plain sum of the four category sale amounts, with empty boxes counted
    ''' as 0. The total percentage is delegated to Comunes.CalcularMargen with the sale total and
    ''' cost total.
    ''' </summary>
    Private Sub CalcularTotalePresupuesto()

        Me.txtImporteTotal.Value = Nz(Me.txtImportelMaterial.Value, 0) + Nz(Me.txtImporteOperaciones.Value, 0) + Nz(Me.txtImporteSubcontrataciones.Value, 0) _
                                    + Nz(Me.txtImporteVarios.Value, 0)

        'Al calcular el porcentaje total del Presupuesto, dependiendo si está den margen bruto o no
        'habrá que tener en cuenta el coste total en la base y el importe total en el denominador o viceversa
        Dim Datos As New Comunes.DatosCalculoMargen(Me.txtImporteTotal.Value, Nz(Me.txtCosteTotal.Value, 0))
        Dim task As New Engine.BE.BusinessProcesses.Task(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen)
        Me.txtPorcTotal.Value = ExpertisApp.ExecuteTask(task, Datos)

    End Sub

    ''' <summary>
    ''' A zero percentage skips AplicarMargen; either way the result is rounded to the currency's
    ''' NDecimalesImporte.
    ''' </summary>
    Private Function CalcularVenta(ByVal Coste As Double, ByVal Porcentaje As Double) As Double
        If Not Porcentaje = 0 Then
            Return xRound(AplicarMargen(Coste, Porcentaje), mMoneda.NDecimalesImporte)
        Else
            Return xRound(Coste, mMoneda.NDecimalesImporte)
        End If
    End Function

    ''' <summary>
    ''' Only a strictly positive profit percentage shows black; zero, negative or empty shows red.
    ''' </summary>
    Private Sub txtPorcBeneficio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPorcBeneficio.ValueChanged
        If Nz(Me.txtPorcBeneficio.Value, 0) > 0 Then
            Me.txtPorcBeneficio.ForeColor = Color.Black
        Else
            Me.txtPorcBeneficio.ForeColor = Color.Red
        End If
    End Sub

#End Region

#Region "Materiales"

    ''' <summary>
    ''' New material lines default to the budget's article and zero quantities and costs, so the
    ''' CosteStdA sum in TotalMaterial never meets an empty cell from a fresh line.
    ''' </summary>
    Private Sub gridMateriales_FormattingColumns() Handles gridMateriales.FormattingColumns
        With Me.gridMateriales
            .Columns("IDArticulo").DefaultValue = Me.CurrentRow("IDArticuloPresupuesto")
            .Columns("Cantidad").DefaultValue = 0
            .Columns("Merma").DefaultValue = 0
            .Columns("PrecioStdA").DefaultValue = 0
            .Columns("PorcentajeMat").DefaultValue = 0
            .Columns("CosteStdA").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' The category cost box is overwritten only when the rounded line sum differs from it. Writing
    ''' it fires txtCoste_PorcMateriales_ValueChanged, which recomputes the sale amount and the
    ''' totals. The cost-varios check and its message happen only in that case.
    ''' </summary>
    Private Sub TotalMaterial(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMateriales.RecordsDeleted, gridMateriales.RecordUpdated, gridMateriales.RecordAdded
        With Me.gridMateriales
            Me.txtTotalLineasMaterial.Value = xRound(.GetTotal(.Columns("CosteStdA"), Janus.Windows.GridEX.AggregateFunction.Sum), mMoneda.NDecimalesImporte)

            'Mostrar en un mensaje que la suma de los costes varios NO coincide con la suma de detalles de materiales
            'para que se tenga en cuenta que se deben ajustar los costes varios
            If Me.txtCosteMateriales.Value <> Me.txtTotalLineasMaterial.Value Then
                Me.txtCosteMateriales.Value = Me.txtTotalLineasMaterial.Value

                'No se refrescan automaticamente los costes varios, que afecten al total del presupuesto,
                'sino sólo si existen costes varios que sí afecten al total del presupuesto.
                Dim Fil As New Engine.Filter()
                ' Looks for cost-varios rows of this budget with Tipo 1. Existing rows are not
                ' recalculated here; the user is only told to refresh them.
                Fil.Add(New Engine.NumberFilterItem("IDPresupuesto", Me.CurrentRow("IDPresupuesto")))
                Fil.Add(New Engine.NumberFilterItem("Tipo", 1))

                Dim bs As New PresupuestoCosteVarios()
                Dim dt As DataTable = bs.Filter(Fil, Nothing, Nothing)

                'Ha sido calculada la línea total de costes varios
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Debe refrescar el cálculo de los costes varios que afectan al total del presupuesto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End With
    End Sub

#End Region

#Region "Operaciones"

    ''' <summary>
    ''' Defaults for new operation lines; TipoOperacion 0 separates them from subcontract lines,
    ''' which default to 1.
    ''' </summary>
    Private Sub gridOperaciones_FormattingColumns() Handles gridOperaciones.FormattingColumns
        With Me.gridOperaciones
            .Columns("IDArticulo").DefaultValue = Me.CurrentRow("IDArticuloPresupuesto")
            .Columns("Secuencia").DefaultValue = 1
            .Columns("FactorHombre").DefaultValue = 0
            .Columns("UdTiempoPrep").DefaultValue = 1
            .Columns("UdTiempoEjec").DefaultValue = 1
            .Columns("TiempoPrep").DefaultValue = 0
            .Columns("TiempoEjecUnit").DefaultValue = 0
            .Columns("FactorProduccion").DefaultValue = 1
            .Columns("TasaEjecucionA").DefaultValue = 0
            .Columns("TasaPreparacionA").DefaultValue = 0
            .Columns("TasaMODA").DefaultValue = 0
            .Columns("LoteMinimo").DefaultValue = 1
            .Columns("CosteOperacionA").DefaultValue = 0
            .Columns("TipoOperacion").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' Mirrors TotalMaterial but sums CosteOperacionA. Writing txtCosteOperaciones likewise
    ''' triggers recalculation of the operations sale amount and totals, and the same cost-varios
    ''' check.
    ''' </summary>
    Private Sub TotalOperacion(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridOperaciones.RecordsDeleted, gridOperaciones.RecordUpdated, gridOperaciones.RecordAdded
        With Me.gridOperaciones
            Me.txtTotalLineasOperaciones.Value = xRound(.GetTotal(.Columns("CosteOperacionA"), Janus.Windows.GridEX.AggregateFunction.Sum), mMoneda.NDecimalesImporte)

            'Mostrar en un mensaje que la suma de los costes varios NO coincide con la suma de detalles de operaciones
            'para que se tenga en cuenta que se deben ajustar los costes varios
            If Me.txtCosteOperaciones.Value <> Me.txtTotalLineasOperaciones.Value Then
                Me.txtCosteOperaciones.Value = Me.txtTotalLineasOperaciones.Value

                'No se refrescan automaticamente los costes varios, que afecten al total del presupuesto,
                'sino sólo si existen costes varios que sí afecten al total del presupuesto.
                Dim Fil As New Engine.Filter()
                Fil.Add(New Engine.NumberFilterItem("IDPresupuesto", Me.CurrentRow("IDPresupuesto")))
                Fil.Add(New Engine.NumberFilterItem("Tipo", 1))

                Dim bs As New PresupuestoCosteVarios()
                Dim dt As DataTable = bs.Filter(Fil, Nothing, Nothing)

                'Ha sido calculada la línea total de costes varios
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Debe refrescar el cálculo de los costes varios que afectan al total del presupuesto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        End With
    End Sub

#End Region

#Region "Subcontrataciones"

    ''' <summary>
    ''' Subcontract lines default to TipoOperacion 1 and share the CosteOperacionA cost column with
    ''' operations.
    ''' </summary>
    Private Sub gridSubcontrataciones_FormattingColumns() Handles gridSubcontrataciones.FormattingColumns
        With Me.gridSubcontrataciones
            .Columns("IDArticulo").DefaultValue = Me.CurrentRow("IDArticuloPresupuesto")
            .Columns("Secuencia").DefaultValue = 1
            .Columns("CosteOperacionA").DefaultValue = 0
            .Columns("TipoOperacion").DefaultValue = 1
        End With
    End Sub

#End Region

End Class
