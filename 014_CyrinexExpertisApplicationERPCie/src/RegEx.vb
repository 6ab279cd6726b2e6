' Calculates the stock regularization for a chosen fiscal year (ejercicio) and closing period,
' shows the resulting account lines in the grid, and posts them as accounting entries. Choosing an
' ejercicio loads its closing records into mdtCierre and the period combo, and choosing a period
' sets the posting date to that period's FechaHasta. AccionRegularizacion checks the period
' against mdtCierre, runs the Regularizacion business task, registers destination accounts and
' keeps the origin and destination analytic tables; AccionContabilizacion then posts that result
' with the Contabilizacion task. The flag mblnValoracionAlmacen switches between
' Cerrado/Contabilizado checks and a comparison against the last closed month. Grid edits pass
' through BusinessCalling and BusinessCalled, which share two flags to rebuild the destination
' analytic table.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero.RegularizacionExistencias
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Form actions reach the business layer only through ExpertisApp.ExecuteTask, while grid edits are
''' intercepted by the BusinessCalling and BusinessCalled handlers at the end of the class.
''' </summary>
Public Class RegEx

#Region " Componentes "
    ''' <summary>
    ''' Image positions that Grid_FormattingRow sets on the AnaliticaOrigen and AnaliticaDestino
    ''' cells: no analytic account, analytic account with distribution rows, analytic account
    ''' without them.
    ''' </summary>
    Private Enum IconIndex As Integer
        Cerrada = 0
        AbiertaDesglosada = 1
        AbiertaNoDesglosada = 2
    End Enum

#End Region


    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Query and clear-filter commands are hidden from the toolbar, but LoadFormData still
        ' fires ExecuteQuery in code to load the initial grid.
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False

        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Indica a la clase base que contabiliza analitica.
    ''' </summary>
    Private mblnContAnalitica As Boolean
    ''' <summary>
    ''' Columnas de analitica del arbol desglosado
    ''' </summary>
    Private mdtAnaliticaOrigen As DataTable
    ''' <summary>
    ''' Columnas de analitica del arbol sin desglosar
    ''' </summary>
    Private mdtAnaliticaDestino As DataTable
    ''' <summary>
    ''' Numero de digitos adecuado en parámetros.
    ''' </summary>
    Private mintDigitosAuxiliar As Integer
    ''' <summary>
    ''' Indica si es valoración por medio de almacén valorado.
    ''' </summary>
    Private mblnValoracionAlmacen As Boolean
    ''' <summary>
    ''' Utilizado para actualizar la distribuccion analitica.
    ''' </summary>
    Private mblnCambioIDCContable As Boolean
    ''' <summary>
    ''' Utilizado para actualizar la distribuccion analitica.
    ''' </summary>
    Private mblnCambioImpApunteA As Boolean
    ''' <summary>
    ''' Almacena los datos de cierre de inventario.
    ''' </summary>
    Private mdtCierre As DataTable

#Region " Métodos del Formulario "

    ''' <summary>
    ''' Order matters: LoadERPData must set mblnValoracionAlmacen before LoadFormParams assigns the
    ''' combos, because those assignments raise ValueChanged handlers that call CargarListaCierres,
    ''' which picks its columns and filters from that flag.
    ''' </summary>
    Private Sub RegEx_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Acciones del formulario
            Call LoadFormActions()
            Call LoadERPData()
            Call LoadFormData()
            Call LoadFormParams()

            'habilitar o deshabilitar el export
            Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
            ' The actions menu is enabled, but Contabilizar Cierre is switched off just below;
            ' only a successful calculation in AccionRegularizacion switches it back on.
            Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True

            'Habilitar o deshabilitar "Contabilizar" segun los datos que carga la grid
            Call EnabledAccionContabilizar(blnEnabled:=False)

            'Habilitar controles
            Call EnabledControls(blnEnabled:=True)

            'Establecer el objeto primario
            MyBase.SetCIPrimaryObject(Me.Grid, False)
        End If
    End Sub
    ''' <summary>
    ''' Carga las acciones del formulario
    ''' </summary>
    Private Sub LoadFormActions()
        'Borramos las acciones
        Call Me.FormActions.Clear()
        'Carga de acciones
        Call Me.FormActions.Add("Cálculo Regularización", New ActionProcedure(AddressOf AccionRegularizacion))
        ' The captions double as command keys: EnabledAccionContabilizar looks up "Contabilizar
        ' Cierre" by this exact text under ExecuteActions, so renaming one requires renaming the
        ' other.
        Call Me.FormActions.Add("Contabilizar Cierre", New ActionProcedure(AddressOf AccionContabilizacion))
    End Sub
    ''' <summary>
    ''' Cargar parametros propios del ERP
    ''' </summary>
    Private Sub LoadERPData()
        ' Parametro is read once here; the two flags it yields steer column visibility, the period
        ' list layout and the period checks in AccionRegularizacion.
        Dim objParameter As Parametro = New Parametro()

        'Carga de datos ERP
        mblnContAnalitica = objParameter.CAnaliticPredet

        mblnValoracionAlmacen = objParameter.ValoracionAlmacen
        'Cargar el check
        If mblnValoracionAlmacen Then
            ' With warehouse valuation the combo lists closing records with their flags; otherwise
            ' it lists plain periods, so the label follows the flag.
            lblUltimoCierre.Text = "Ultimo Cierre"
        Else
            lblUltimoCierre.Text = "Período"
        End If
        objParameter = Nothing

        With Grid
            ' Analytic icon columns are shown only when analytic accounting is on, matching the
            ' guards in Grid_Click and Grid_FormattingRow.
            If mblnContAnalitica Then
                .Columns("AnaliticaOrigen").Visible = True
                .Columns("AnaliticaDestino").Visible = True
            Else
                .Columns("AnaliticaOrigen").Visible = False
                .Columns("AnaliticaDestino").Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Cargamos los datos propios de la PARAMS recibida
    ''' </summary>
    Private Sub LoadFormParams()
        ' Cargar los objetos
        If Not IsNothing(Me.Params) Then
            ' Params is treated as a Hashtable; setting the two combos fires their ValueChanged
            ' handlers, which reload the period list and the posting date.
            With CType(Me.Params, Hashtable)
                ' Ejercicio goes first because its handler rebuilds the period list and preselects
                ' a default period, which the next line then overrides with the received
                ' IDMesCierre.
                Me.cmbEjercicio.Value = .Item("IDEjercicio")
                Me.cmbUltimoCierre.Value = .Item("IDMesCierre")
            End With
        End If
    End Sub

    Private Sub LoadFormData()
        ' Today is only a starting value; ActualizarFecha replaces it with the period's FechaHasta
        ' once a period is selected.
        Me.cmbFecha.Value = Today

        ' The entry type is preset and the combo disabled, so the user cannot change it before
        ' posting.
        Me.cmbTipoApunte.Value = 21 ''cargar tipo apunte cierre
        Me.cmbTipoApunte.Enabled = False
        'Carga de muestra
        ExecuteQuery.InvokeOnClick()
    End Sub
    ''' <summary>
    ''' Habilita o deshabilita la accion "Contabilizar"
    ''' </summary>
    ''' <param name="blnEnabled">Indica si se habilita la accion</param>
    Private Sub EnabledAccionContabilizar(ByVal blnEnabled As Boolean)
        ' With a null or empty grid source the command stays disabled even when enabling is
        ' requested.
        If blnEnabled AndAlso Not Me.Grid.DataSource Is Nothing AndAlso CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then
            Me.Toolbar.Commands("ExecuteActions").Commands("Contabilizar Cierre").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.Toolbar.Commands("ExecuteActions").Commands("Contabilizar Cierre").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Habilita o deshabilita controles cuando el proesos esta en marcha
    ''' </summary>
    ''' <param name="blnEnabled">Indica si se habilitan los controles</param>
    Private Sub EnabledControls(ByVal blnEnabled As Boolean)
        ' Locks the selection controls after a calculation so the grid result stays tied to the
        ' ejercicio and period it was computed for; AccionContabilizacion unlocks them again.
        Me.cmbFecha.Enabled = blnEnabled
        Me.cmbUltimoCierre.Enabled = blnEnabled
        Me.cmbEjercicio.Enabled = blnEnabled
    End Sub

    ''' \brief Evento click del botón "Cálculo Regularización"
    Private Sub AccionRegularizacion()
        ' blnContinuar is reused as a gate: first the user's confirmation, then each period check,
        ' then the frmPrevioReg answer; any False ends the chain.
        Dim blnContinuar As Boolean

        ' Appending String.Empty turns a null combo value into an empty string so Length can test
        ' it.
        If Length(Me.cmbEjercicio.Value & String.Empty) > 0 AndAlso Length(Me.cmbUltimoCierre.Value & String.Empty) > 0 Then
            If Me.Grid.RowCount > 0 Then
                ' Recalculating replaces the grid contents, so an existing result needs
                ' confirmation first.
                blnContinuar = (ExpertisApp.GenerateMessage("Con esta acción perderá los datos calculados en la última regularización." & _
                                                            "¿Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes)
            Else
                blnContinuar = True
            End If

            If blnContinuar Then

                blnContinuar = False

                ' mdtCierre is filled by CargarListaCierres; without closing records for the
                ' ejercicio nothing happens and no message is shown.
                If Not IsNothing(mdtCierre) AndAlso mdtCierre.Rows.Count > 0 Then
                    Dim sFilter As Filter
                    Dim dr() As DataRow
                    Dim drEncabezado As DataRow

                    sFilter = New Filter
                    With sFilter
                        .Clear()
                        .Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))
                        .Add(New NumberFilterItem("IDMesCierre", Me.cmbUltimoCierre.Value))
                    End With
                    ' DataTable.Select works on the table rows, not on the DefaultView, so the
                    ' RowFilter set by CargarListaCierres does not hide rows here; the first match
                    ' is the selected period's record.
                    dr = Me.mdtCierre.Select(sFilter.Compose(New AdoFilterComposer))
                    drEncabezado = dr(0)
                    If Me.mblnValoracionAlmacen Then
                        blnContinuar = True

                        ' Warehouse valuation: the record must be Cerrado and not yet
                        ' Contabilizado. Example: Cerrado=1 and Contabilizado=0 continues;
                        ' Cerrado=0 stops with the must-be-closed message.
                        If Not Nz(CBool(drEncabezado("Cerrado")), False) Then
                            blnContinuar = False
                            Me.cmbUltimoCierre.Focus()
                            ExpertisApp.GenerateMessage("No es posible contabilizar el cierre. El período debe estar Cerrado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ElseIf Nz(CBool(drEncabezado("Contabilizado")), False) Then
                            blnContinuar = False
                            Me.cmbUltimoCierre.Focus()
                            ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                    Else
                        ' Otherwise the period number is compared with UltimoMesCerrado, where
                        ' null becomes -1 so any period from 0 up passes. Example:
                        ' UltimoMesCerrado 5 rejects period 5 and accepts period 6.
                        Dim lngUltimoCierre As Integer = CType(Nz(drEncabezado("UltimoMesCerrado"), -1), Integer)

                        If Me.cmbUltimoCierre.Value <= lngUltimoCierre Then
                            blnContinuar = False
                            ExpertisApp.GenerateMessage("El Período está cerrado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            blnContinuar = True
                        End If
                    End If

                    If blnContinuar Then
                        ' The remaining checks run on a copy, which is also the table frmPrevioReg
                        ' receives.
                        Dim tmpDTCierre As DataTable = Me.mdtCierre.Copy
                        With sFilter
                            .Clear()
                            ' Any contabilizado record ending after the selected FechaHasta blocks
                            ' the calculation. Example: choosing a period ending 31/03 while one
                            ' ending 30/04 is contabilizado shows the message and stops.
                            .Add(New BooleanFilterItem("Contabilizado", True))
                            .Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThan, drEncabezado("FechaHasta")))
                        End With
                        tmpDTCierre.DefaultView.Sort = "FechaHasta DESC"
                        dr = tmpDTCierre.Select(sFilter.Compose(New AdoFilterComposer))

                        If Not IsNothing(dr) AndAlso dr.Length > 0 Then
                            ExpertisApp.GenerateMessage("No es posible contabilizar el cierre. Existen períodos posteriores contabilizados", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Me.cmbUltimoCierre.Focus()
                        Else
                            With sFilter
                                .Clear()
                                ' Collects the selected period and the ones ending before it,
                                ' under warehouse valuation only uncontabilizado ones; any match
                                ' routes through frmPrevioReg for confirmation.
                                If Me.mblnValoracionAlmacen Then .Add(New BooleanFilterItem("Contabilizado", False))
                                .Add(New DateFilterItem("FechaHasta", FilterOperator.LesserThanOrEqual, drEncabezado("FechaHasta")))
                            End With
                            dr = tmpDTCierre.Select(sFilter.Compose(New AdoFilterComposer))

                            If Not IsNothing(dr) AndAlso dr.Length > 0 Then 'muestra este mensaje si el mes que se quiere contabilizar incluye periodos anteriores no contabilizados,solo para cierre de almacen al valor medio
                                ' frmPrevioReg gets the ejercicio, every closing record of the
                                ' copy and the chosen period; only a Yes result lets the
                                ' calculation run.
                                Dim frmPrevioRegEx As New frmPrevioReg
                                ''' \post se envia el ejercicio contable seleccionado al formularo frmPrevioReg
                                frmPrevioRegEx.IDEjercicio = Me.cmbEjercicio.Value
                                ''' \post se envia el DataTable que contiene todos los cierres del ejercicio contable seleccionado
                                frmPrevioRegEx.DTCierre = tmpDTCierre
                                ''' \post se envia el periodo del cierre contable que se quiere contabilizar
                                frmPrevioRegEx.PeriodoSeleccionado = Me.cmbUltimoCierre.Value
                                Dim dgwDecision As DialogResult = frmPrevioRegEx.ShowDialog(Me)
                                ''' \post dgwDecision entra con dialogresult=yes si tenemos confirmación por parte de frmPrevioReg para realizar la contabilización del cierre que incluye periodos no cerrados/contabilizados
                                If dgwDecision = System.Windows.Forms.DialogResult.Yes Then
                                    blnContinuar = True
                                Else
                                    blnContinuar = False
                                End If
                            Else
                                blnContinuar = True
                            End If

                            If blnContinuar Then

                                Me.Cursor = Cursors.WaitCursor
                                ' DatosRegularizacion carries ejercicio and period to the
                                ' Regularizacion task; the result holds the account lines and the
                                ' two analytic tables.
                                Dim eCierre As New DatosRegularizacion(Me.cmbEjercicio.Value, Me.cmbUltimoCierre.Value)
                                Dim udtDatosRegularizacion As udtDatosRegularizacion = ExpertisApp.ExecuteTask(Of DatosRegularizacion, udtDatosRegularizacion)(AddressOf RegularizacionExistencias.Regularizacion, eCierre)
                                Me.Cursor = Cursors.Default
                                ' Only a non-empty result replaces the grid; otherwise the
                                ' previous grid and analytic tables are left as they were.
                                If Not udtDatosRegularizacion Is Nothing AndAlso Not udtDatosRegularizacion.DatosRegularizacion Is Nothing AndAlso udtDatosRegularizacion.DatosRegularizacion.Rows.Count > 0 Then
                                    ' DarAltaCuenta registers the destination accounts in the
                                    ' ejercicio first and returns the same table, which is then
                                    ' bound.
                                    Me.Grid.DataSource = DarAltaCuenta(udtDatosRegularizacion.DatosRegularizacion)
                                    ' These tables back the analytic icons and AbrirAnalitica, are
                                    ' passed to posting, and mdtAnaliticaDestino is edited later
                                    ' by RecomponerAnalitica.
                                    mdtAnaliticaOrigen = udtDatosRegularizacion.AnaliticaOrigen
                                    mdtAnaliticaDestino = udtDatosRegularizacion.AnaliticaDestino

                                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information) 'MENSAJE FIN DE PROCESO 
                                    ' After a result, posting is enabled and the selection locked
                                    ' until AccionContabilizacion finishes.
                                    Call Me.EnabledAccionContabilizar(blnEnabled:=True)
                                    Call Me.EnabledControls(blnEnabled:=False)
                                Else
                                    ExpertisApp.GenerateMessage("No hay datos a procesar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf Length(Me.cmbEjercicio.Value & String.Empty) = 0 Then
            ' Missing values are checked in order, so only the first empty selector is reported
            ' and focused.
            Call ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbEjercicio.Focus()
        ElseIf Length(Me.cmbUltimoCierre.Value & String.Empty) = 0 Then
            Call ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbUltimoCierre.Focus()
        End If
        ' Covers the branches that return without reaching the cursor reset after the task.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Al efectuar la regularización se ha de dar de alta las cuentas 
    ''' contables que no existan en el plan contable del ejercicio.
    ''' </summary>
    Private Function DarAltaCuenta(ByVal dt As DataTable) As DataTable
        Dim dr As DataRow
        Dim tbCuenta As Hashtable

        ' Collects each distinct IDCCDestino, then calls AltaCContableEnEjercicios once per
        ' account for the selected ejercicio. Example: destinations 600, 600 and 610 give two
        ' calls. The rows themselves are returned unchanged.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            tbCuenta = New Hashtable
            For Each dr In dt.Select(Nothing, "IDCCDestino")
                ' The Hashtable drops duplicates by key; key and value are the same account code.
                If Not tbCuenta.ContainsKey(dr("IDCCDestino")) Then
                    tbCuenta.Add(dr("IDCCDestino"), dr("IDCCDestino"))
                End If
            Next
            If Not IsNothing(tbCuenta) AndAlso tbCuenta.Count > 0 Then
                Dim objControl As AltaPlanContable = New AltaPlanContable
                Dim f As Filter = New Filter
                Dim key As IDictionaryEnumerator = tbCuenta.GetEnumerator
                Dim strIDCContable As String

                ' Hashtable enumeration order is not defined, so the calls do not follow the sort
                ' used in the Select above.
                key.Reset()
                Do While (key.MoveNext())
                    strIDCContable = key.Key
                    objControl.AltaCContableEnEjercicios(Me.cmbEjercicio.Value, strIDCContable, String.Empty, False, String.Empty)
                Loop
                f = Nothing
                objControl = Nothing
            End If

            tbCuenta.Clear()
        End If
        Return dt
    End Function

    ''' \brief Evento click del botón "Contabilizar"
    Private Sub AccionContabilizacion()
        Dim dtDatos As DataTable
        Dim blnContinuar As Boolean

        ' All three selectors must hold a value; otherwise the first empty one is reported and
        ' focused.
        If Length(Me.cmbEjercicio.Value) > 0 AndAlso Length(Me.cmbUltimoCierre.Value) > 0 AndAlso Length(Me.cmbTipoApunte.Value) > 0 Then
            ' Posting works on a copy of the grid table, so the row filter set below does not
            ' change what the grid shows.
            dtDatos = CType(Me.Grid.DataSource.copy, DataTable)
            If IsNothing(dtDatos) OrElse dtDatos.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Dim sFilter As New Filter

                ' Both items together select rows whose initial and final amounts are both 0;
                ' their count alone decides whether the warning appears.
                sFilter.Add(New NumberFilterItem("ExistenciasInicialesA", 0))
                sFilter.Add(New NumberFilterItem("ExistenciasFinalesA", 0))
                dtDatos.DefaultView.RowFilter = sFilter.Compose(New AdoFilterComposer)
                If dtDatos.DefaultView.Count > 0 Then
                    ' Polarity: blnContinuar becomes True when the user answers No, and the code
                    ' below runs only while it is False. So Yes continues, No stops, and with no
                    ' zero rows it stays False and posting continues.
                    blnContinuar = ExpertisApp.GenerateMessage("Los registros con Existencias Iniciales y Finales a 0 no se Contabilizarán. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No
                End If

                If Not blnContinuar Then

                    ' ComprobarCContablesDestino returns True when every destination account
                    ' exists, which leaves the flag False and lets posting go ahead; any missing
                    ' account stops here after its message.
                    blnContinuar = Not Me.ComprobarCContablesDestino(Me.cmbEjercicio.Value, dtDatos)

                    If Not blnContinuar Then

                        ' The copied table, entry type, posting date and both analytic tables go
                        ' to the Contabilizacion task; the copy's DefaultView still carries the
                        ' zero-amount row filter.
                        Dim rdata As New DataContabilizacionRegularizacion(dtDatos, Me.cmbTipoApunte.Value & String.Empty, Me.cmbFecha.Value, Me.mdtAnaliticaOrigen, Me.mdtAnaliticaDestino)
                        Dim ResultadoAdd As ResultadoADDApuntes
                        ''\post Ejecuta el proceso Contabilizacion
                        ResultadoAdd = ExpertisApp.ExecuteTask(Of DataContabilizacionRegularizacion, ResultadoADDApuntes)(AddressOf RegularizacionExistencias.Contabilizacion, rdata)
                        'Habilita los controles que se desactivaron.
                        EnabledControls(True)
                        ' Only Correcto has a branch; any other result leaves the grid and the
                        ' Contabilizar state unchanged and shows no message here.
                        Select Case ResultadoAdd
                            ' On success the period list is reloaded so the Contabilizado flags
                            ' are current, without choosing a new period (blnFindLast False), and
                            ' posting stays disabled until a new calculation.
                            Case ResultadoADDApuntes.Correcto

                                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information) 'MENSAJE FIN DE PROCESO

                                'recarga lista de cierres
                                CargarListaCierres(blnFindLast:=False)

                                'Habilita o deshabilita "Contabilizar" segun los datos que carga la grid.
                                EnabledAccionContabilizar(False)
                        End Select
                    End If
                End If
            End If
        ElseIf Length(Me.cmbEjercicio.Value) = 0 Then
            'Habilita los controles que se desactivaron
            EnabledControls(True)

            Call ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbEjercicio.Focus()
        ElseIf Length(Me.cmbUltimoCierre.Value) = 0 Then
            'Habilita los controles que se desactivaron
            EnabledControls(True)

            Call ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbUltimoCierre.Focus()
        ElseIf Length(Me.cmbTipoApunte.Value) = 0 Then
            Call ExpertisApp.GenerateMessage("El tipo apunte es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbTipoApunte.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Comprobar cuentas contables de destino
    ''' Comprobaciones:
    '''   -Que existan en el plan de cuentas
    ''' </summary>
    ''' <param name="strIDEjercicio">Ejercicio contable</param>
    ''' <param name="dt">Datos de la regularización</param>
    ''' <returns>True si todas las cuentas existen</returns>
    Private Function ComprobarCContablesDestino(ByVal strIDEjercicio As String, ByVal dt As DataTable) As Boolean
        ' Loads the ejercicio's chart of accounts once, then looks up each row's IDCCDestino in
        ' memory instead of querying per row.
        Dim f As New Filter
        Dim dtCContable As DataTable
        Dim drCContable() As DataRow
        Dim drRow As DataRow
        Dim bOK As Boolean
        Dim tbCContable As Hashtable
        Dim lstrCC As String
        Dim IDCContable As Object

        f.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
        dtCContable = New PlanContable().Filter(f)
        'Nos guardamos las cuentas existentes en el plan contable
        bOK = True
        tbCContable = New Hashtable

        For Each drRow In dt.Rows
            f.Clear()
            f.Add(New StringFilterItem("IDCContable", drRow("IDCCDestino")))
            drCContable = dtCContable.Select(f.Compose(New AdoFilterComposer))
            ' A missing account marks the result False and is recorded once, however many rows use
            ' it.
            If IsNothing(drCContable) OrElse drCContable.Length = 0 Then
                bOK = False
                If Not tbCContable.ContainsKey(drRow("IDCCDestino")) Then
                    tbCContable.Add(drRow("IDCCDestino"), drRow("IDCCDestino"))
                End If
            End If
        Next

        ''Visualizamos las cuentas contables no dadas de alta.-
        If Not bOK Then
            ' Joins the missing codes with ", ". Example: rows using 600, 610 and 600, none in the
            ' chart, give a two-code text in Hashtable order.
            For Each IDCContable In tbCContable.Keys
                If Length(lstrCC) > 0 Then
                    lstrCC = lstrCC & ", " & IDCContable
                Else
                    lstrCC = IDCContable
                End If
            Next
            ' The joined list is passed as the extra argument of the message.
            Call ExpertisApp.GenerateMessage("La Cuenta Contable | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, lstrCC)
        End If

        Return bOK
    End Function

    ''' <summary>Cargar lista de cierres</summary>
    ''' <remarks> Tablas Utilizadas:
    ''' - tbCierreInventario
    ''' </remarks>
    Private Sub cmbEjercicio_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbEjercicio.ValueChanged

        Dim dt As DataTable
        Dim sFilter As Filter

        sFilter = New Filter
        With sFilter
            .Clear()
            .Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))
        End With

        ' DigitosAuxiliar of the ejercicio is kept for Grid_UpdatingCell; if the ejercicio is not
        ' found, the previous value stays.
        With New EjercicioContable
            dt = .Filter(sFilter)
        End With

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.mintDigitosAuxiliar = dt.Rows(0)("DigitosAuxiliar")
        End If

        ' Rebuilds the period list and preselects the first period in sort order (newest first)
        ' that passes the filter; under warehouse valuation only uncontabilizado ones pass.
        Me.CargarListaCierres()
        Me.cmbUltimoCierre_Validated(sender, e) 'se ha de forzar el validate, porque este control estaba disabled, no tiene focus y no se dispara el validate

        ' Grid defaults follow the new ejercicio and period for rows added afterwards.
        Me.SettingDefaultValues()
    End Sub


    Private Sub CargarListaCierres(Optional ByVal blnFindLast As Boolean = True)
        Dim sColumns() As String

        Me.cmbUltimoCierre.DataSource = Nothing 'Para que se pueda modificar el combo por programacion

        If Length(Me.cmbEjercicio.Value & String.Empty) > 0 Then

            ' The flag decides the dropdown columns: under warehouse valuation Cerrado and
            ' Contabilizado are added as checkboxes, otherwise only id, description and end date.
            If Me.mblnValoracionAlmacen Then
                sColumns = CType(Array.CreateInstance(GetType(String), 5), String())
                sColumns(0) = "IDMesCierre"
                sColumns(1) = "DescMesCierre"
                sColumns(2) = "FechaHasta"
                sColumns(3) = "Cerrado"
                sColumns(4) = "Contabilizado"
            Else
                sColumns = CType(Array.CreateInstance(GetType(String), 3), String())
                sColumns(0) = "IDMesCierre"
                sColumns(1) = "DescMesCierre"
                sColumns(2) = "FechaHasta"
            End If

            Dim sFilter As New Filter
            With sFilter
                .Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))
            End With

            Dim oDE As New DataEngine
            ' Sorted newest first by FechaCierre, then FechaHasta; this order decides which row
            ' DefaultView(0) yields below.
            mdtCierre = oDE.Filter("vNegCierreInventario", sFilter, , "FechaCierre DESC, FechaHasta DESC")
            oDE = Nothing

            ' With no closing records the combo stays unbound and no period is selected.
            If Not IsNothing(mdtCierre) AndAlso mdtCierre.Rows.Count > 0 Then

                'Configurar combo cabecera
                Dim nCol As Integer
                Me.cmbUltimoCierre.DropDownList.Columns.Clear()
                For nCol = 0 To sColumns.Length - 1
                    Dim strColName As String = sColumns(nCol)

                    Me.cmbUltimoCierre.DropDownList.Columns.Add(strColName)
                    Me.cmbUltimoCierre.DropDownList.Columns(strColName).Bound = True
                    Me.cmbUltimoCierre.DropDownList.Columns(strColName).DataMember = strColName
                    Me.cmbUltimoCierre.DropDownList.Columns(strColName).Key = strColName
                    Select Case strColName
                        Case "Cerrado", "Contabilizado"
                            ' The flags are stored as 0/1, shown as unchecked/checked.
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).CheckBoxFalseValue = 0
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).CheckBoxTrueValue = 1
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).EditType = Janus.Windows.GridEX.EditType.CheckBox
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).Width = 75
                        Case "FechaHasta"
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).FormatString = "dd/MM/yyyy"
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).Width = 80
                        Case "IDMesCierre"
                            Me.cmbUltimoCierre.DropDownList.Columns(strColName).Width = 70
                    End Select
                Next
                'Fin Configurar combo cabecera

                Me.cmbUltimoCierre.DisplayMember = "IDMesCierre"
                Me.cmbUltimoCierre.ValueMember = "IDMesCierre"

                ' The combo gets a copy, so the RowFilter set on mdtCierre.DefaultView below does
                ' not narrow the combo's rows through that view.
                Me.cmbUltimoCierre.DataSource = mdtCierre.Copy
                ' blnFindLast False skips the automatic choice of a period. Example: if the newest
                ' record is contabilizado and the next is not, warehouse valuation selects the
                ' next one; without it the newest is selected.
                If blnFindLast Then
                    If Me.mblnValoracionAlmacen Then
                        sFilter.Add(New BooleanFilterItem("Contabilizado", False))
                    End If
                    mdtCierre.DefaultView.RowFilter = sFilter.Compose(New AdoFilterComposer)
                    Me.cmbUltimoCierre.Filter = sFilter
                    If Not IsNothing(Me.cmbUltimoCierre.DataSource) AndAlso CType(Me.cmbUltimoCierre.DataSource, DataTable).Rows.Count > 0 AndAlso mdtCierre.DefaultView.Count > 0 Then
                        ' Reads row 0 from the filtered view, so it is the first row of the sort
                        ' order above that passes the filter.
                        Me.cmbUltimoCierre.Value = mdtCierre.DefaultView(0).Item("IDMesCierre")
                    End If
                End If
            End If
            sFilter = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Validated and ValueChanged both refresh the date, so typed and picked periods both update
    ''' cmbFecha.
    ''' </summary>
    Private Sub cmbUltimoCierre_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUltimoCierre.Validated
        Me.ActualizarFecha()
    End Sub

    Private Sub cmbUltimoCierre_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUltimoCierre.ValueChanged
        Me.ActualizarFecha()

        ' Bindings are cleared first because a second Text binding on the same label would fail;
        ' the label then shows DescMesCierre of the selected row.
        Call Me.ulblUltimoCierre.DataBindings.Clear()
        If Not IsNothing(Me.cmbUltimoCierre.SelectedItem) Then
            Call Me.ulblUltimoCierre.DataBindings.Add("Text", Me.cmbUltimoCierre.SelectedItem, "DescMesCierre")
        End If

    End Sub

    Private Sub ActualizarFecha()
        ' Reads FechaHasta of the chosen period from Cierre into cmbFecha, the date later used for
        ' posting and for the analytic form; with no match the date is left as is.
        If Length(Me.cmbEjercicio.Value & String.Empty) > 0 AndAlso Length(Me.cmbUltimoCierre.Value & String.Empty) > 0 Then
            Dim sFilter As New Filter
            With sFilter
                .Clear()
                .Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))
                .Add(New NumberFilterItem("IDMesCierre", Me.cmbUltimoCierre.Value))
            End With

            Dim dt As DataTable

            With New Cierre
                dt = .Filter("FechaHasta", sFilter.Compose(New AdoFilterComposer))
            End With

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Me.cmbFecha.Value = dt.Rows(0).Item("FechaHasta")
                dt.Rows.Clear()
            End If

            sFilter = Nothing

        End If

        ' Runs even when ejercicio or period is empty, so the grid defaults then take those empty
        ' values.
        Me.SettingDefaultValues()
    End Sub
    ''' <summary>
    ''' Settings default values
    ''' </summary>
    Private Sub SettingDefaultValues()
        ' New grid rows receive the current ejercicio and period, which AbrirAnalitica reads back
        ' through IDEjercicio.
        With Me.Grid
            .Columns("IDEjercicio").DefaultValue = Me.cmbEjercicio.Value
            .Columns("IDMesCierre").DefaultValue = Me.cmbUltimoCierre.Value
        End With
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        'Comportamiento de la edición de las columnas en los distintos estados del formulario
        With Me.Grid

            ' On row position -1 both accounts, both titles and both amounts open as text; on any
            ' other row only IDCCDestino and ExistenciasFinalesA stay editable.
            If .Row = -1 Then
                Select Case e.Column.Key
                    Case "IDCCOrigen", "IDCCDestino"
                        .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Case "TituloOrigen", "TituloDestino", "ExistenciasInicialesA", "ExistenciasFinalesA"
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                End Select
            Else
                Select Case e.Column.Key
                    Case "IDCCDestino"
                        .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Case "ExistenciasFinalesA"
                        .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
                    Case "ExistenciasInicialesA"
                        ' ExistenciasInicialesA keeps its calculated value on existing rows; the
                        ' two editable fields are exactly the two changes RegEx_BusinessCalling
                        ' tracks.
                        e.Cancel = True
                    Case Else
                        e.Cancel = True
                        ' Cancelled columns also lose the ellipsis button the account columns may
                        ' have received earlier.
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End Select
            End If

        End With
    End Sub
    ''' <summary>
    ''' Se permite borrar filas solo cuando ambas existencias son 0.
    ''' </summary>
    Private Sub Grid_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.DeletingRecords
        With Me.Grid
            ' Example: amounts 0 and 0 may be deleted; 0 and 120.5 is cancelled with a message.
            If .[Value]("ExistenciasInicialesA") <> 0 OrElse .[Value]("ExistenciasFinalesA") <> 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("No se pueden borrar líneas con existencias.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End With
    End Sub


    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        With Me.Grid
            Select Case e.Key
                ' Account searches in both columns list only accounts of the selected ejercicio.
                Case "IDCCOrigen", "IDCCDestino"
                    e.Filter.Clear()
                    e.Filter.Add(New StringFilterItem("IDEjercicio", Me.cmbEjercicio.Value))
            End Select
        End With
    End Sub

    Private Sub Grid_AddingRecord_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord, Grid.UpdatingRecord
        With Me.Grid
            ' Cancels unless both account codes are non-empty; appending String.Empty turns nulls
            ' into empty text for the test.
            e.Cancel = Not (Length(.[Value]("IDCCOrigen") & String.Empty) <> 0 AndAlso Length(.[Value]("IDCCDestino") & String.Empty) <> 0)
            If e.Cancel Then
                Call ExpertisApp.GenerateMessage("Las Cuentas Contables de Origen y Destino son obligatorias", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End With
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "IDCCOrigen", "IDCCDestino"
                ' Typed account codes pass through CommonMembers.PuntoPorCero with the ejercicio's
                ' DigitosAuxiliar before being stored; a null becomes an empty string first.
                e.Value = CommonMembers.PuntoPorCero(Nz(e.Value, String.Empty), Me.mintDigitosAuxiliar, Me.cmbEjercicio.Value & String.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' Click en la grid cuando hay analitica: abre formulario de analitica
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        'Si se contabiliza analitica
        If Me.mblnContAnalitica Then
            Dim c As Janus.Windows.GridEX.GridEXColumn
            With Me.Grid
                ' Reacts only to clicks on a data cell of a real row, and then only on the two
                ' analytic columns.
                If .Row <> -1 AndAlso .HitTest = Janus.Windows.GridEX.GridArea.Cell Then
                    c = .ColumnFromPoint()
                    If Not IsNothing(c) Then
                        'Grid sin agrupar
                        Select Case c.Key
                            Case "AnaliticaOrigen", "AnaliticaDestino"
                                AbrirAnalitica(c.Index)
                        End Select
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Modifica formato de filas de analitica
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        'Estado icono de analitica: Cerrado / Abierto / Abierto revisado
        'Si se contabiliza analitica
        If Me.mblnContAnalitica Then
            ' For each side: analytic account with distribution rows gives AbiertaDesglosada,
            ' analytic without rows gives AbiertaNoDesglosada, otherwise Cerrada. Before any
            ' calculation the tables are Nothing, so analytic accounts show AbiertaNoDesglosada.
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

                'Analitica Origen
                If (CBool(e.Row.Cells("CCOrigenEsAnalitica").Value) AndAlso Not Me.FaltaAnalitica(Me.mdtAnaliticaOrigen, e.Row.Cells("ID").Value)) Then
                    e.Row.Cells("AnaliticaOrigen").ImageIndex = IconIndex.AbiertaDesglosada 'Abierta Revisado
                ElseIf (CBool(e.Row.Cells("CCOrigenEsAnalitica").Value) AndAlso Me.FaltaAnalitica(Me.mdtAnaliticaOrigen, e.Row.Cells("ID").Value)) Then
                    e.Row.Cells("AnaliticaOrigen").ImageIndex = IconIndex.AbiertaNoDesglosada 'Abierta NO Revisado
                Else
                    e.Row.Cells("AnaliticaOrigen").ImageIndex = IconIndex.Cerrada 'Cerrada (Sin Analitica)
                End If

                'Analitica Destino
                If (CBool(e.Row.Cells("CCDestinoEsAnalitica").Value) AndAlso Not Me.FaltaAnalitica(Me.mdtAnaliticaDestino, e.Row.Cells("ID").Value)) Then
                    e.Row.Cells("AnaliticaDestino").ImageIndex = IconIndex.AbiertaDesglosada 'Abierta Revisado
                ElseIf (CBool(e.Row.Cells("CCDestinoEsAnalitica").Value) AndAlso Me.FaltaAnalitica(Me.mdtAnaliticaDestino, e.Row.Cells("ID").Value)) Then
                    e.Row.Cells("AnaliticaDestino").ImageIndex = IconIndex.AbiertaNoDesglosada 'Abierta NO Revisado
                Else
                    e.Row.Cells("AnaliticaDestino").ImageIndex = IconIndex.Cerrada 'Cerrada (Sin Analitica)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Abre formulario de analitica
    ''' </summary>
    ''' <param name="ColIndex">índice de columna pulsada del grid: AnaliticaOrigen/AnaliticaDestino</param>
    Private Sub AbrirAnalitica(ByVal ColIndex As Integer)
        Dim blnContabAnalit As Boolean
        Dim strIDCContable As String
        Dim strTitulo As String
        Dim dblImporte As Double
        Dim strIDEjercicio As String
        Dim dtAnalitica As DataTable = Nothing

        With Me.Grid
            strIDEjercicio = .[Value]("IDEjercicio") & String.Empty

            ' The column index picks the side: origin uses the initial amount and
            ' mdtAnaliticaOrigen, destination the final amount and mdtAnaliticaDestino. Any other
            ' index leaves blnContabAnalit False and nothing opens.
            Select Case ColIndex
                Case .Columns("AnaliticaOrigen").Index
                    blnContabAnalit = CBool(Nz(.[Value]("CCOrigenEsAnalitica"), False))
                    strIDCContable = .[Value]("IDCCOrigen") & String.Empty
                    strTitulo = .[Value]("TituloOrigen") & String.Empty
                    dblImporte = CDbl(Nz(.[Value]("ExistenciasInicialesA"), 0))
                    dtAnalitica = Me.mdtAnaliticaOrigen
                Case .Columns("AnaliticaDestino").Index
                    blnContabAnalit = CBool(Nz(.[Value]("CCDestinoEsAnalitica"), False))
                    strIDCContable = .[Value]("IDCCDestino") & String.Empty
                    strTitulo = .[Value]("TituloDestino") & String.Empty
                    dblImporte = CDbl(Nz(.[Value]("ExistenciasFinalesA"), 0))
                    dtAnalitica = Me.mdtAnaliticaDestino
            End Select
        End With

        'abrimos diario de analitica en el caso que proceda
        If Me.mblnContAnalitica Then
            If blnContabAnalit AndAlso Length(strIDEjercicio) > 0 AndAlso Length(strIDCContable) > 0 Then
                ' The form receives the side's table, the posting date from cmbFecha and the row
                ' ID as the line key.
                CommonMembers.AbrirFormularioDiarioAnalitica(enumtaTipoAnalitica.CInventarioAnalitica, blnContabAnalit, strIDCContable, strTitulo, dblImporte, "D", dtAnalitica, "Simulación Contable Analítica", Me.cmbFecha.Value, CStr(Me.Grid.[Value]("ID")), False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calcula si falta analitica para una línea
    ''' </summary>
    ''' <param name="dt">Tabla con datos de analitica</param>
    ''' <param name="ID">identificador de la linea</param>
    ''' <returns>True si falta analitica, False si existe</returns>
    Private Function FaltaAnalitica(ByVal dt As DataTable, ByVal ID As Integer) As Boolean
        ' Looks for rows whose IDApunte equals the line ID; a missing table counts as missing
        ' analytic. DataTable.Select returns only current rows, so rows removed with Delete are
        ' not counted.
        Dim bolResult As Boolean = True
        If Not dt Is Nothing Then
            Dim drAnalitica() As DataRow = dt.Select("IDApunte=" & ID)
            If Not drAnalitica Is Nothing AndAlso drAnalitica.Length <> 0 Then
                Return False
            Else
                Return True
            End If
        End If
        Return bolResult
    End Function

    ''' <summary>Comprobar proceso de analitica</summary>
    Private Sub RegEx_BusinessCalling(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The flags set here are read and then reset by RecomponerAnalitica in the BusinessCalled
        ' handler.
        Select Case e.EntityName
            Case "RegularizacionExistencias"
                e.Data.Context.Clear()
                ' Context gives the business call the ejercicio and the grid row position.
                e.Data.Context.Add("IDEjercicio", Me.cmbEjercicio.Value)
                e.Data.Context.Add("RowPosition", Me.Grid.Row)

                ' Presence of the key in NewData marks a change; in RecomponerAnalitica an account
                ' change wins over an amount change.
                Me.mblnCambioIDCContable = e.Data.NewData.ContainsKey("IDCCDestino")
                Me.mblnCambioImpApunteA = e.Data.NewData.ContainsKey("ExistenciasFinalesA")

        End Select
    End Sub

    ''' <summary>Recomponer la analitica del registro de cierre</summary>
    Private Sub CISimulacionCont_BusinessCalled(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        Call Me.RecomponerAnalitica(e)
    End Sub

    Private Sub RecomponerAnalitica(ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs)
        Dim objParam As New ParametroAnalitica

        ' With AplicarAnalitica off nothing is rebuilt, but the flags are still reset below.
        If objParam.AplicarAnalitica Then

            ' A new destination account fetches a fresh distribution for final amounts A and B; an
            ' amount change alone passes the new amount, the destination table and the date to
            ' ActualizarAnalitica.
            If Me.mblnCambioIDCContable Then

                Dim dta As New Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta(Me.cmbEjercicio.Value, e.Data("IDCCDestino"), Nz(e.Data("ExistenciasFinalesA"), 0), Nz(e.Data("ExistenciasFinalesB"), 0))
                Dim dt As DataTable
                dt = ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta, DataTable)(AddressOf Business.Financiero.DiarioContable.ObtenerAnaliticaCuenta, dta)

                'Borrar los registros de analitica respecto del registro actualizado
                If Length(e.Data("IDApunte")) > 0 Then
                    Dim dr() As DataRow
                    dr = Me.mdtAnaliticaDestino.Select("ID=" & e.Data("ID"))
                    For nRow As Integer = 0 To dr.Length - 1
                        dr(nRow).Delete()
                    Next
                End If

                'Volcar el resultado sobre la tabla temporal de analítica
                If Not dt Is Nothing Then
                    Dim drNew As DataRow
                    Dim drCurrent As DataRow
                    For Each drCurrent In dt.Rows
                        drNew = Me.mdtAnaliticaDestino.NewRow
                        ' ItemArray copies values by position, so the fetched table must have the
                        ' same column order as mdtAnaliticaDestino.
                        drNew.ItemArray = drCurrent.ItemArray
                        drNew("ID") = e.Data("ID")

                        Me.mdtAnaliticaDestino.Rows.Add(drNew)
                    Next
                End If

            ElseIf Me.mblnCambioImpApunteA Then
                Dim dta As New Business.Financiero.DiarioContable.DataActualizarAnalitica(e.Data("ID"), e.Data("ExistenciasFinalesA"), Me.mdtAnaliticaDestino, Me.cmbFecha.Value)

                ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataActualizarAnalitica, DataTable)(AddressOf Business.Financiero.DiarioContable.ActualizarAnalitica, dta)
            End If

        End If

        ' Reset on every call so a later save without account or amount changes rebuilds nothing.
        Me.mblnCambioIDCContable = False
        Me.mblnCambioImpApunteA = False
    End Sub

#End Region

End Class
