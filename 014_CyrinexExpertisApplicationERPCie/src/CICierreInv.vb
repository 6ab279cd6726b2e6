' Drives the inventory-closing screen for one fiscal year and closing period: it lists per-article
' stock and valuation rows, and it runs the closing workflow of proposal, closing, undo, delete,
' posting and unposting, along with per-row recalculations. Each action takes the year and period
' from the AdvEjercicio and AdvPeriodo filter controls and passes them to a business task through
' ExpertisApp.ExecuteTask. It then calls SituacionCierre to reread the stored status flags and
' calls Execute to reload the grid. The mblnEjercicioCerrado, mblnCierreCerrado and
' mblnCierreContabilizado flags are shared by ValidarParametros, ActiveExecuteActions and the grid
' context menu, and they decide which actions run or are offered. Every reload raises
' QueryExecuted, which rebuilds the toolbar state, so flags must be refreshed before Execute is
' called for the buttons to match the stored closing.
#Region " Imports "
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
#End Region

''' <summary>
''' Form for the inventory closing of one year and period; all state lives in the private flags
''' below and in the filter controls.
''' </summary>
Public Class CICierreInv

#Region " Nombre de los botones del toolbar"

    ''' <summary>
    ''' Each constant is both the visible caption and the lookup key: the same string registers the
    ''' handler in FormActions or Grid.Actions and is later used to fetch the command in
    ''' ExecuteActions or UiCommandManager1, so changing one text changes the label and the key
    ''' together.
    ''' </summary>
    Private Const cnVERARTICULO As String = "Ver Artículo"
    Private Const cnRECALCULARSTOCKFECHA As String = "Recalcular Stock a Fecha"
    Private Const cnRECALCULARPRECIOS As String = "Recalcular Precios"
    Private Const cnNUEVOCRITERIOVALORACION As String = "Nuevo Criterio de Valoración"
    Private Const cnPROPUESTACIERRE As String = "Propuesta de Cierre"
    Private Const cnCIERREINVENTARIO As String = "Cierre de Inventario"
    Private Const cnDESHACERCIERRE As String = "Deshacer Cierre"
    Private Const cnELIMINARCIERRE As String = "Eliminar Propuesta de Cierre"
    Private Const cnCONTABILIZARCIERRE As String = "Contabilizar Cierre"
    Private Const cnDESCONTABILIZARCIERRE As String = "Descontabilizar Cierre"

    ''' <summary>
    ''' These four detail actions are registered on the grid only, and Grid_MouseUp shows or hides
    ''' them depending on the closing state.
    ''' </summary>
    Private Const cnVERDETALLESTOCKFECHA As String = "Mostrar Detalle Stock a Fecha"
    Private Const cnVERDETALLEFIFOFECHA As String = "Mostrar Detalle FIFO Fecha"
    Private Const cnVERDETALLEFIFOMVTO As String = "Mostrar Detalle FIFO Movimiento"
    Private Const cnVERDETALLEPRECIOMEDIO As String = "Mostrar Detalle Precio Medio"

    '' Variables
    Private mblnStkDobleUnidad As Boolean
    ''' <summary>
    ''' Company setting read once at load; its only use here is in AdvPeriodo_SelectionChanged,
    ''' where it makes a period without FechaHasta invalid.
    ''' </summary>
    Private mblnCierreInv As Boolean
    ''' <summary>
    ''' Mirrors the PropuestaCorrecta column of the current closing record; SituacionCierre sets it
    ''' and AccionEliminarCierre resets it to False.
    ''' </summary>
    Private mblnPropuestaCorrecta As Boolean
    ''' <summary>
    ''' True when the selected fiscal year is closed. It is set at load for the default year,
    ''' updated whenever a year is picked, and recomputed after a delete; while it is True,
    ''' ValidarParametros refuses to run and no toolbar or context-menu action beyond the
    ''' always-visible ones is enabled.
    ''' </summary>
    Private mblnEjercicioCerrado As Boolean
    ''' <summary>
    ''' Cerrado and Contabilizado of the current closing record, loaded by SituacionCierre; together
    ''' they select which of the three state branches ActiveExecuteActions and Grid_MouseUp use.
    ''' </summary>
    Private mblnCierreCerrado As Boolean
    Private mblnCierreContabilizado As Boolean

    ''' <summary>
    ''' Fiscal-year id that ExecuteTask returns for today's date; LimpiarFiltros puts it back into
    ''' AdvEjercicio instead of leaving the year blank.
    ''' </summary>
    Private mstrEjercicioactual As String
#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        NtbStockFechaDesde.Value = System.DBNull.Value
        ' The four numeric range boxes start as DBNull rather than zero, so no stock or price
        ' bound holds a value until the user types one; LimpiarFiltros restores this same empty
        ' state.
        NtbStockFechaHasta.Value = System.DBNull.Value
        NtbPrecioAlmacenDesde.Value = System.DBNull.Value
        NtbPrecioAlmacenHasta.Value = System.DBNull.Value
    End Sub

#End Region

#Region " Carga de la Ventana "

    ''' <summary>
    ''' The order matters: the actions must be registered before LoadParams, because LoadParams may
    ''' call Execute, and the QueryExecuted handler then looks up toolbar commands by their caption
    ''' keys.
    ''' </summary>
    Private Sub CICierreInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
        LoadERPData()
        LoadParams()
        SettingDobleUnidad()
    End Sub

    ''' <summary>
    ''' The second-unit columns are shown only when the company manages a double unit, and each one
    ''' is moved to sit right after its primary-unit column.
    ''' </summary>
    Private Sub SettingDobleUnidad()
        '' Compruebo si la empresa trabaja con unidad doble o no
        mblnStkDobleUnidad = New Parametro().GestionDobleUnidad

        If Grid.Columns.Contains("IDUDInterna2") Then
            Grid.Columns("IDUDInterna2").Visible = mblnStkDobleUnidad
            ' For example, if IDUDInterna sits at position 4, IDUDInterna2 is placed at 5; the
            ' Contains checks keep grids without these columns from failing.
            Grid.Columns("IDUDInterna2").Position = Grid.Columns("IDUDInterna").Position + 1
        End If
        If Grid.Columns.Contains("StockFisico2") Then
            Grid.Columns("StockFisico2").Visible = mblnStkDobleUnidad
            Grid.Columns("StockFisico2").Position = Grid.Columns("StockFisico").Position + 1
        End If
        If Grid.Columns.Contains("StockActual2") Then
            Grid.Columns("StockActual2").Visible = mblnStkDobleUnidad
            Grid.Columns("StockActual2").Position = Grid.Columns("StockActual").Position + 1
        End If

    End Sub

    ''' <summary>
    ''' Each entry binds a toolbar caption to its handler; whether each button is enabled is decided
    ''' later by ActiveExecuteActions, using the same keys.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add(cnRECALCULARSTOCKFECHA, AddressOf AccionRecalcularStockAFecha)
        Me.FormActions.Add(cnRECALCULARPRECIOS, AddressOf AccionRecalcularPrecios)
        Me.FormActions.Add(cnNUEVOCRITERIOVALORACION, AddressOf AccionNuevoCriterioValoracion)

        Me.FormActions.Add(cnPROPUESTACIERRE, AddressOf AccionPropuestaDeCierre)
        Me.FormActions.Add(cnCIERREINVENTARIO, AddressOf AccionCierreInventario)

        Me.FormActions.Add(cnDESHACERCIERRE, AddressOf AccionDeshacerCierre)
        Me.FormActions.Add(cnELIMINARCIERRE, AddressOf AccionEliminarCierre)

        Me.FormActions.Add(cnCONTABILIZARCIERRE, AddressOf AccionContabilizarCierre)
        Me.FormActions.Add(cnDESCONTABILIZARCIERRE, AddressOf AccionDescontabilizarCierre)

    End Sub

    ''' <summary>
    ''' Three toolbar actions are also offered on the grid's context menu, alongside the article
    ''' view and the four detail views; Grid_MouseUp changes their visibility on each right-click.
    ''' </summary>
    Private Sub LoadGridActions()
        With Grid
            .Actions.Add(cnVERARTICULO, AddressOf AccionVerArticulo)
            .Actions.Add(cnRECALCULARSTOCKFECHA, AddressOf AccionRecalcularStockAFecha)
            .Actions.Add(cnRECALCULARPRECIOS, AddressOf AccionRecalcularPrecios)
            .Actions.Add(cnNUEVOCRITERIOVALORACION, AddressOf AccionNuevoCriterioValoracion)

            .Actions.Add(cnVERDETALLESTOCKFECHA, AddressOf AccionMostrarDetalleStockFecha)
            .Actions.Add(cnVERDETALLEFIFOFECHA, AddressOf AccionMostrarDetalleFIFOFecha)
            .Actions.Add(cnVERDETALLEFIFOMVTO, AddressOf AccionMostrarDetalleFIFOMvto)
            .Actions.Add(cnVERDETALLEPRECIOMEDIO, AddressOf AccionMostrarDetallePrecioMedio)


        End With
    End Sub

    Private Sub LoadERPData()
        'Cargar palametros de empresa
        mblnCierreInv = New Parametro().CierreInventario

        ' The default-year task is called with Today, so the initial year is the fiscal year that
        ' contains the current date, and it is shown in AdvEjercicio.
        mstrEjercicioactual = ExpertisApp.ExecuteTask(Of Date, String) _
                                    (New Task(Of Date, String)(AddressOf EjercicioContable.Predeterminado), Today)

        Dim odtEjerc As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioactual)
        ' Only the first returned row is read; if the year is not found, mblnEjercicioCerrado
        ' stays at its default of False.
        If Not odtEjerc Is Nothing AndAlso odtEjerc.Rows.Count > 0 Then mblnEjercicioCerrado = odtEjerc.Rows(0)("EjercicioCerrado")
        AdvEjercicio.Text = mstrEjercicioactual
    End Sub

    ''' <summary>
    ''' When the form is opened with a Hashtable carrying IDEjercicio and/or IDMesCierre, those
    ''' values are preset and the query runs at once; without params the user must pick the values
    ''' and run the query by hand.
    ''' </summary>
    Private Sub LoadParams()
        If Not Params Is Nothing Then
            With CType(Params, Hashtable)
                If Length(.Item("IDEjercicio")) > 0 Then AdvEjercicio.Value = .Item("IDEjercicio")
                If Length(.Item("IDMesCierre")) > 0 Then AdvPeriodo.Value = .Item("IDMesCierre")
            End With
            ' Execute goes through CICierreInv_QueryExecuting, which cancels the query with a
            ' warning if either the year or the period is still empty.
            Me.Execute()
        End If

    End Sub

#End Region

#Region " Acciones del Toolbar "

    ''' <summary>
    ''' The checks run in a fixed order and only the first failure is reported: year present, year
    ''' not closed, period present, closing date present, closing not posted, closing not closed.
    ''' Each Exit Function returns the default False, and only when every check passes does the
    ''' function return True.
    ''' </summary>
    Private Function ValidarParametros() As Boolean
        If Length(AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        ElseIf mblnEjercicioCerrado Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable está Cerrado. No es posible lanzar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        ElseIf Length(AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        ElseIf Length(ULblPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha de Cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        ElseIf mblnCierreContabilizado Then
            ExpertisApp.GenerateMessage("El Cierre de Inventario está Contabilizado. Para ejecutar de nuevo el proceso debe descontabilizar y deshacer el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        ElseIf mblnCierreCerrado Then
            ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado. Para ejecutar de nuevo el proceso debe deshacer el cierre", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        Else
            Return True
        End If
    End Function

#Region " Ver Artículo "

    ''' <summary>
    ''' Opens the article maintenance form filtered to the article of the grid's current row, not of
    ''' the checked rows.
    ''' </summary>
    Private Sub AccionVerArticulo()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.Value("IDArticulo")))
    End Sub
#End Region

#Region " Recalcular Stock a Fecha "

    Private Sub AccionRecalcularStockAFecha()
        ' The batch actions work on the checked rows (CheckedRecords), not on the current row; an
        ' empty or missing selection only produces the warning.
        Dim dtDatosStock As DataTable = Grid.CheckedRecords

        If Not dtDatosStock Is Nothing AndAlso dtDatosStock.Rows.Count > 0 Then
            ' The wait cursor is set before validation, so the reset after the If runs whether or
            ' not ValidarParametros passes.
            Me.Cursor = Cursors.WaitCursor

            If ValidarParametros() Then
                Dim objCierreDetalle As New CierreInventarioDetalle
                Dim objdatos As New CierreInventarioDetalle.DatosRecalcStockAFecha
                objdatos.DtDatos = dtDatosStock
                ' The recalculation date is the closing-date text shown in ULblPeriodo, which
                ' ValidarParametros has already required to be non-empty.
                objdatos.FechaCierre = ULblPeriodo.Text

                ' The business method runs through ExecuteTask with the checked rows; its outcome
                ' is not inspected, so the success message is shown whenever the call returns.
                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosRecalcStockAFecha) _
                    (New Task(Of CierreInventarioDetalle.DatosRecalcStockAFecha)(AddressOf CierreInventarioDetalle.RecalcularStockAFecha), objdatos)

                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Unchecking before Execute means the reloaded grid starts with no selection, and
                ' the reload also recalculates the toolbar state through QueryExecuted.
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
            Me.Cursor = Cursors.Default

        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region " Recalcular Precios "

    ''' <summary>
    ''' Same flow as the stock recalculation, but the task receives the year and period ids instead
    ''' of the closing date.
    ''' </summary>
    Private Sub AccionRecalcularPrecios()
        Dim dtPrecio As DataTable = Grid.CheckedRecords

        If Not dtPrecio Is Nothing AndAlso dtPrecio.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor

            If ValidarParametros() Then
                Dim objCierreDetalle As New CierreInventarioDetalle
                Dim objdatos As New CierreInventarioDetalle.DatosRecalcPrecio
                objdatos.IDEjercicio = AdvEjercicio.Text
                objdatos.Periodo = AdvPeriodo.Text
                objdatos.DtDatos = dtPrecio

                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosRecalcPrecio) _
                    (New Task(Of CierreInventarioDetalle.DatosRecalcPrecio)(AddressOf CierreInventarioDetalle.RecalcularPrecio), objdatos)

                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
            Me.Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region " Nuevo Criterio de Valoración "

    ''' <summary>
    ''' The new criterion is chosen in a dialog, and a result of enumtaValoracion.None ends the
    ''' action without changes; this path does not call ValidarParametros.
    ''' </summary>
    Private Sub AccionNuevoCriterioValoracion()
        Dim dtCambioValoracion As DataTable = Grid.CheckedRecords

        If Not dtCambioValoracion Is Nothing AndAlso dtCambioValoracion.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor stays set while the criterion dialog is open and is reset after the
            ' If in every case.
            Dim eCriterioValoracion As enumtaValoracion
            Dim CrierioValoracion As New frmCriterioValoracion
            eCriterioValoracion = CrierioValoracion.AbrirCriterioValoracion

            If eCriterioValoracion <> enumtaValoracion.None Then
                Dim objCierreDetalle As New CierreInventarioDetalle
                Dim objdatos As New CierreInventarioDetalle.DatosNuevoCritVal
                objdatos.DtDatos = dtCambioValoracion
                objdatos.NuevoCriterio = eCriterioValoracion

                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosNuevoCritVal) _
                    (New Task(Of CierreInventarioDetalle.DatosNuevoCritVal)(AddressOf CierreInventarioDetalle.NuevoCriterioValoracion), objdatos)

                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
            Me.Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region " Propuesta de Cierre "

    ''' <summary>
    ''' The year and period are read from the filters; a missing period becomes -1, and the
    ''' confirmation dialog receives all of these along with the closing date and the caption used
    ''' as title.
    ''' </summary>
    Private Sub AccionPropuestaDeCierre()

        Dim strEjercicio As String = AdvEjercicio.Text & String.Empty
        Dim intPeriodo As Integer
        Dim strFechaCierre As String
        If Length(AdvPeriodo.Text) > 0 Then
            intPeriodo = AdvPeriodo.Text
            strFechaCierre = ULblPeriodo.Text & String.Empty

        Else
            ' -1 marks a period that was not selected; SituacionCierre ignores negative periods,
            ' so in that case the flags keep their previous values.
            intPeriodo = -1
        End If

        Dim strTitle As String = cnPROPUESTACIERRE
        Dim frmConf As New frmConfirmacion

        Dim enuResult As DialogResult = frmConf.AbrirConfirmacion(enumActionConfirmacion.ProponerCierre, _
                                                                  strEjercicio, intPeriodo, _
                                                                  strTitle, strFechaCierre)
        If enuResult = DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            ' The business task runs only after the dialog returns OK, with the year and period
            ' captured before the dialog opened.
            Dim objData As New Business.Negocio.CierreInventario.DataCierre(strEjercicio, intPeriodo)
            ' The task returns an Integer that is read as enumstkResultadoCierre; four values have
            ' messages, and any other value shows nothing.
            Dim resultado As enumstkResultadoCierre = ExpertisApp.ExecuteTask(Of Business.Negocio.CierreInventario.DataCierre, Integer) _
                                                      (New Task(Of Business.Negocio.CierreInventario.DataCierre, Integer)(AddressOf Business.Negocio.CierreInventario.PropuestaCierre), objData)

            Select Case resultado
                Case enumstkResultadoCierre.Error
                    ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case enumstkResultadoCierre.CorrectoPropuesta
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case enumstkResultadoCierre.NegStockFisico
                    ' NegStockFisico and NegPrecio leave the proposal in progress, and the user is
                    ' expected to correct stock or prices with the grid recalculation actions
                    ' before closing.
                    ExpertisApp.GenerateMessage("Proceso de cierre en curso.Durante el proceso se han detectado Artículos con stock negativo.Para terminar el cierre es necesario que todos los Artículos en estado Activo tengan un stock no negativo en los almacenes correspondientes.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case enumstkResultadoCierre.NegPrecio
                    ExpertisApp.GenerateMessage("Proceso de cierre en curso. Durante el proceso de valoración del stock se han detectado Artículos en estado Activo con precio de almacén igual o menor que cero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select

            Me.Cursor = Cursors.Default
            ' The flags are reread before Execute so that the ActiveExecuteActions call triggered
            ' by the reload sees the new proposal state.
            SituacionCierre(strEjercicio, intPeriodo)
            AdvEjercicio.Text = strEjercicio
            AdvPeriodo.Text = intPeriodo
            Grid.UnCheckAllRecords()
            Me.Execute()

        End If
    End Sub

#End Region

#Region " Cierre de Inventario "

    ''' <summary>
    ''' Same confirmation pattern as the proposal; the closing task returns a plain success Boolean.
    ''' </summary>
    Private Sub AccionCierreInventario()
        Dim blnProcesoCorrecto As Boolean
        Dim intPeriodo As Integer
        Dim strEjercicio As String = AdvEjercicio.Text & String.Empty
        Dim strFechaCierre As String
        Dim strTitle As String = cnCIERREINVENTARIO

        If Length(AdvPeriodo.Text) > 0 Then
            intPeriodo = AdvPeriodo.Text
            strFechaCierre = ULblPeriodo.Text & String.Empty

        Else
            intPeriodo = -1
        End If

        Dim frmConf As New frmConfirmacion
        Dim enuResult As DialogResult = frmConf.AbrirConfirmacion(enumActionConfirmacion.RealizarCierre, _
                                                                  strEjercicio, intPeriodo, _
                                                                  strTitle, strFechaCierre)
        If enuResult = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            Dim objDatos As New Business.Negocio.CierreInventario.DataCierre(strEjercicio, intPeriodo)
            blnProcesoCorrecto = ExpertisApp.ExecuteTask(Of Business.Negocio.CierreInventario.DataCierre, Boolean) _
                                 (New Task(Of Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Business.Negocio.CierreInventario.ConfirmacionCierre), objDatos)

            If blnProcesoCorrecto = True Then
                ExpertisApp.GenerateMessage("El Cierre de Inventario ha finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The stored status is reread only on success; after an error the flags keep the
                ' state they had before the attempt.
                SituacionCierre(strEjercicio, intPeriodo)
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Cursor = Cursors.Default
            AdvEjercicio.Text = strEjercicio
            AdvPeriodo.Text = intPeriodo
            Me.Execute()

        End If
    End Sub

#End Region

#Region " Deshacer Cierre "

    ''' <summary>
    ''' Undo runs only when both year and period are set, the closing is not posted, and it is
    ''' closed; when the closing is open, the method does nothing.
    ''' </summary>
    Private Sub AccionDeshacerCierre()
        If Length(AdvEjercicio.Text) > 0 AndAlso Length(AdvPeriodo.Text) > 0 Then
            'Si está contabilizado no permito deshacer el cierre
            If Not mblnCierreContabilizado Then
                If mblnCierreCerrado Then
                    ' With YesNoCancel, only Yes goes on; No and Cancel both leave the closing
                    ' untouched.
                    If ExpertisApp.GenerateMessage("El estado del cierre actual pasará de Cerrado a No Cerrado. ¿Desea Continuar?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) _
                            = Windows.Forms.DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor

                        Dim objCierre As New Business.Negocio.CierreInventario.DataCierre(AdvEjercicio.Text, AdvPeriodo.Text)
                        Dim blnOK As Boolean = ExpertisApp.ExecuteTask(Of Business.Negocio.CierreInventario.DataCierre, Boolean) _
                                   (New Task(Of Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Business.Negocio.CierreInventario.DeshacerCierre), objCierre)

                        'Actualizar la situación del cierre
                        SituacionCierre(AdvEjercicio.Text, AdvPeriodo.Text)
                        'Se marcan los botones activos en el toolbar
                        ActiveExecuteActions()
                        Me.Cursor = Cursors.Default

                        ' The status and toolbar are refreshed before the result is inspected, so
                        ' the screen shows what is stored even if the undo failed.
                        If blnOK Then
                            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Me.Execute()
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If
    End Sub

#End Region

#Region " Eliminar Cierre "

    ''' <summary>
    ''' Deletes the stored closing record of the selected year and period; the user must confirm,
    ''' and a posted closing is refused.
    ''' </summary>
    Private Sub AccionEliminarCierre()
        If Length(AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf Length(AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf Not mblnCierreContabilizado Then
            Dim dr As System.Windows.Forms.DialogResult
            ' A closed but unposted closing can still be deleted; the Cerrado state only changes
            ' the confirmation wording.
            If Not mblnCierreCerrado Then
                dr = ExpertisApp.GenerateMessage("Con esta acción eliminará todos los registros relacionados con el cierre de inventario actual.¿Desea continuar?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
            Else
                dr = ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado.¿Está seguro de que desea eliminar todos los registros relacionados con el cierre de inventario actual?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
            End If

            If dr = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                Dim BusinessHelper As New Business.Negocio.CierreInventario
                ' The period text is converted with CInt and the record is fetched by its key
                ' (year, period) before Delete is called on it.
                BusinessHelper.Delete(BusinessHelper.SelOnPrimaryKey(AdvEjercicio.Text, CInt(AdvPeriodo.Text)))

                ExpertisApp.GenerateMessage("El cierre se ha eliminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default

                ' LimpiarFiltros puts the year back to the current fiscal year but keeps
                ' AdvPeriodo. That is why the year-closed flag is recomputed from
                ' mstrEjercicioactual below and why Execute can still run.
                LimpiarFiltros()
                mblnPropuestaCorrecta = False
                mblnCierreCerrado = False
                mblnCierreContabilizado = False
                Dim odtEjerc As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioactual)
                ' It is reset to False first, so a year that is not found leaves the flag open
                ' rather than keeping the previous year's value.
                mblnEjercicioCerrado = False
                If Not odtEjerc Is Nothing AndAlso odtEjerc.Rows.Count > 0 Then mblnEjercicioCerrado = odtEjerc.Rows(0)("EjercicioCerrado")
                ULblPropuestaCorrecta.Text = "NO"
                ULblCerrado.Text = "NO"
                ULblContabilizado.Text = "NO"
                ' The reload runs QueryExecuted, and ActiveExecuteActions is called again
                ' explicitly so the buttons reflect the all-False flags set above.
                Me.Execute()
                'Se marcan los botones activos en el toolbar
                ActiveExecuteActions()
            End If
        Else
            ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

#End Region

#Region " Contabilizar Cierre"

    ''' <summary>
    ''' Posting is delegated to the REGEX form, which receives the year and period under the same
    ''' IDEjercicio and IDMesCierre keys that LoadParams reads.
    ''' </summary>
    Private Sub AccionContabilizarCierre()
        Dim intPeriodo As Integer
        Dim strEjercicio As String = AdvEjercicio.Text & String.Empty
        Dim strFechaCierre As String
        Dim strTitle As String = cnCONTABILIZARCIERRE

        If Length(AdvPeriodo.Text) > 0 Then
            intPeriodo = AdvPeriodo.Text
            strFechaCierre = ULblPeriodo.Text & String.Empty

        Else
            ' As in the other closing actions, -1 stands for "no period" when the dialog and the
            ' Hashtable are built.
            intPeriodo = -1
        End If

        Dim frmConf As New frmConfirmacion
        Dim enuResult As DialogResult = frmConf.AbrirConfirmacion(enumActionConfirmacion.ContabilizarCierre, _
                                                                  strEjercicio, intPeriodo, _
                                                                  strTitle, strFechaCierre)
        If enuResult = DialogResult.OK Then
            Dim hshTable As New Hashtable
            hshTable.Add("IDEjercicio", strEjercicio)
            hshTable.Add("IDMesCierre", intPeriodo)


            ' The status flags are not reread here; the following Execute reloads the grid and
            ' rebuilds the toolbar from the flags currently held.
            ExpertisApp.OpenForm("REGEX", , hshTable)

            'Actualizar la situación del cierre
            Me.Execute()
        End If

    End Sub

#End Region

#Region " Descontabilizar Cierre "

    ''' <summary>
    ''' Unposting needs both filters, a posted closing and a closed closing; if it is posted but not
    ''' closed the user is told so, and if it is not posted nothing happens.
    ''' </summary>
    Private Sub AccionDescontabilizarCierre()
        If Length(AdvEjercicio.Text) > 0 AndAlso Length(AdvPeriodo.Text) > 0 Then

            If mblnCierreContabilizado Then
                If mblnCierreCerrado Then
                    If ExpertisApp.GenerateMessage("Con esta acción eliminará todos los asientos del Diario Contable asociados al cierre seleccionado.¿Desea continuar?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) _
                            = Windows.Forms.DialogResult.Yes Then
                        Dim objCierre As New Business.Negocio.CierreInventario.DataCierre(AdvEjercicio.Text, AdvPeriodo.Text)
                        Dim objResult As Boolean
                        objResult = ExpertisApp.ExecuteTask(Of Business.Negocio.CierreInventario.DataCierre, Boolean) _
                                    (New Task(Of Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Business.Negocio.CierreInventario.DescontabilizarCierre), objCierre)

                        ' The flags and buttons are refreshed only when the task reports success;
                        ' in both cases the grid is reloaded afterwards.
                        If objResult = False Then
                            ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            'Actualizar la situación del cierre
                            SituacionCierre(AdvEjercicio.Text, AdvPeriodo.Text)
                            'Se marcan los botones activos en el toolbar
                            ActiveExecuteActions()
                        End If

                        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Execute()
                    End If
                Else
                    ExpertisApp.GenerateMessage("El Cierre no está cerrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        End If
    End Sub

#End Region

#Region " Acciones Grid "

#Region " Mostrar Detalle Stock a Fecha"

    ''' <summary>
    ''' The four detail wrappers differ only in the enumtaValoracionDetalle value they pass to
    ''' AccionMostrarDetalle.
    ''' </summary>
    Private Sub AccionMostrarDetalleStockFecha()

        AccionMostrarDetalle(enumtaValoracionDetalle.StockFecha)

    End Sub

#End Region

#Region " Mostrar Detalle FIFO Fecha"

    Private Sub AccionMostrarDetalleFIFOFecha()

        AccionMostrarDetalle(enumtaValoracionDetalle.FIFOFecha)

    End Sub

#End Region

#Region " Mostrar Detalle FIFO Movimiento"

    Private Sub AccionMostrarDetalleFIFOMvto()

        AccionMostrarDetalle(enumtaValoracionDetalle.FIFOMvto)

    End Sub

#End Region

#Region "Mostrar Detalle Precio Medio"

    Private Sub AccionMostrarDetallePrecioMedio()

        AccionMostrarDetalle(enumtaValoracionDetalle.PrecioMedio)

    End Sub

#End Region

#Region " Funcinoes Auxiliares "

    ''' <summary>
    ''' Requires year and period, then opens the detail form for the grid's current row and the
    ''' chosen origin; the checked rows are not used.
    ''' </summary>
    Private Sub AccionMostrarDetalle(ByVal Origen As enumtaValoracionDetalle)
        If Length(AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf Length(AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else

            Dim objForm As New frmDetalleMvto
            ' The data row bound to the grid's current row is passed, whatever the grid's
            ' sort or grouping.
            Dim odrGrid As DataRow = CType(Grid.GetRow.DataRow, DataRowView).Row
            objForm.AbrirDetalle(odrGrid, Origen)

        End If
    End Sub
#End Region

#End Region

#End Region

#Region " Activar Acciones Botones"

    ''' <summary>
    ''' Recomputes the toolbar from the flags: everything is disabled first, then re-enabled per
    ''' state. A closed year enables nothing; an empty grid enables only the proposal; closed and
    ''' posted enables only unposting; closed and unposted enables posting, undo and delete; an open
    ''' closing enables the proposal, closing and the three recalculations.
    ''' </summary>
    Private Sub ActiveExecuteActions()

        'Desactivar todos los botones
        Me.ExecuteActions.Commands.Item(cnRECALCULARSTOCKFECHA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnRECALCULARPRECIOS).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnNUEVOCRITERIOVALORACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnCIERREINVENTARIO).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnDESHACERCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnELIMINARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands.Item(cnDESCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False

        ' Leaving here keeps every closing button disabled for a closed fiscal year.
        If mblnEjercicioCerrado Then Exit Sub

        ' IsNothing is tested first, so RowCount is only read on an existing grid; with no rows,
        ' no closing exists on screen yet and only a proposal makes sense.
        If IsNothing(Me.Grid) OrElse Me.Grid.RowCount = 0 Then
            'Si el Grid está vacío sólo se puede hacer la propuesta de cierre
            Me.ExecuteActions.Commands.Item(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            If mblnCierreCerrado Then
                If mblnCierreContabilizado Then
                    Me.ExecuteActions.Commands.Item(cnDESCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.ExecuteActions.Commands.Item(cnCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands.Item(cnDESHACERCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands.Item(cnELIMINARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If

            Else

                Me.ExecuteActions.Commands.Item(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands.Item(cnRECALCULARSTOCKFECHA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands.Item(cnRECALCULARPRECIOS).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands.Item(cnNUEVOCRITERIOVALORACION).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands.Item(cnCIERREINVENTARIO).Enabled = Janus.Windows.UI.InheritableBoolean.True

            End If
        End If

    End Sub

#End Region

#Region " Validaciones al Ejecutar el Formulario "

    ''' <summary>
    ''' Year and period are mandatory for every query: a missing one cancels the query with a
    ''' warning and moves focus to the year box.
    ''' </summary>
    Private Sub CICierreInv_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        'todos los filtros deben tener el año y el periodo
        If Length(AdvEjercicio.Text) = 0 OrElse Length(AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("Para ejecutar este acción debe seleccionar un Ejercicio y un Período", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AdvEjercicio.Focus()
            e.Cancel = True
            Exit Sub
        End If

        ' The remaining filters are added straight from the controls, including empty ones; the
        ' year and period are compared as strings.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, AdvEjercicio.Text, FilterType.String)
        e.Filter.Add("IDMesCierre", FilterOperator.Equal, AdvPeriodo.Text, FilterType.String)
        ' Only rows calculated on or after the chosen calculation date are kept.
        e.Filter.Add("FechaCalculo", FilterOperator.GreaterThanOrEqual, cbxFechaCalculo.Value, FilterType.DateTime)
        e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, cbxEstado.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        ' The description filter is added only when text was typed, and it matches anywhere in the
        ' text, e.g. "tornillo" becomes "%tornillo%".
        If Length(TxtDescArticulo.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescArticulo", "%" & TxtDescArticulo.Text & "%"))
        End If

        e.Filter.Add("IDAlmacen", FilterOperator.Equal, AdvAlmacen.Text, FilterType.String)
        ' Each pair forms an inclusive range on the same column, e.g. desde 0 and hasta 10 keep
        ' stock values from 0 through 10.
        e.Filter.Add("StockFisico", FilterOperator.GreaterThanOrEqual, NtbStockFechaDesde.Value, FilterType.Numeric)
        e.Filter.Add("StockFisico", FilterOperator.LessThanOrEqual, NtbStockFechaHasta.Value, FilterType.Numeric)
        e.Filter.Add("PrecioAlmacenA", FilterOperator.GreaterThanOrEqual, NtbPrecioAlmacenDesde.Value, FilterType.Numeric)
        e.Filter.Add("PrecioAlmacenA", FilterOperator.LessThanOrEqual, NtbPrecioAlmacenHasta.Value, FilterType.Numeric)

    End Sub

    ''' <summary>
    ''' Every completed query, including the reloads started by the action handlers, rebuilds the
    ''' toolbar state from the current flags.
    ''' </summary>
    Private Sub CICierreInv_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        'Se marcan los botones activos en el toolbar
        ActiveExecuteActions()
    End Sub

#End Region

#Region " Limpiar Filtros "

    ''' <summary>
    ''' A full filter clear also empties the period and its date, which LimpiarFiltros leaves alone
    ''' because AccionEliminarCierre needs the period kept for its reload.
    ''' </summary>
    Private Sub CICierreInv_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        LimpiarFiltros()
        AdvPeriodo.Text = String.Empty
        ULblPeriodo.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Resets the filters and status labels but keeps a usable year by restoring the current fiscal
    ''' year; the status flags are not changed here.
    ''' </summary>
    Private Sub LimpiarFiltros()
        ''Se deja el ejercicio actual
        AdvEjercicio.Text = mstrEjercicioactual
        ULblPropuestaCorrecta.Text = String.Empty
        ULblCerrado.Text = String.Empty
        ULblContabilizado.Text = String.Empty

        cbxFechaCalculo.Text = String.Empty
        ' The date combo's text and its inner text box are both cleared so no partial date typed
        ' by the user is left behind.
        cbxFechaCalculo.TextBox.Clear()
        AdvTipo.Text = String.Empty
        AdvFamilia.Text = String.Empty
        cbxEstado.Value = Nothing
        AdvArticulo.Text = String.Empty
        TxtDescArticulo.Text = String.Empty
        AdvAlmacen.Text = String.Empty
        NtbStockFechaDesde.Value = System.DBNull.Value
        NtbStockFechaHasta.Value = System.DBNull.Value
        NtbPrecioAlmacenDesde.Value = System.DBNull.Value
        ' These return to DBNull, the same empty state the constructor sets.
        NtbPrecioAlmacenHasta.Value = System.DBNull.Value

        ULblDescFamilia.Text = String.Empty
        AdvEjercicio.Focus()

    End Sub

#End Region

#Region " Formatear Grid "

    ''' <summary>
    ''' On each record row, the price column that matches the row's valuation criterion gets the
    ''' "PrecioAlmacen" style, e.g. StockFIFO highlights PrecioFIFOFechaA; any other criterion value
    ''' highlights nothing.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            'Precio del criterio de valoración 
            If e.Row.Cells.Item("CriterioValoracion").Value = enumtaValoracion.ActualAvg Then
                e.Row.Cells.Item("PrecioEstandarA").FormatStyle = Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells.Item("CriterioValoracion").Value = enumtaValoracion.StockFIFO Then
                e.Row.Cells.Item("PrecioFIFOFechaA").FormatStyle = Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells.Item("CriterioValoracion").Value = enumtaValoracion.FIFO Then
                e.Row.Cells.Item("PrecioFIFOMvtoA").FormatStyle = Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells.Item("CriterioValoracion").Value = enumtaValoracion.PrecioMedio Then
                e.Row.Cells.Item("PrecioMedioA").FormatStyle = Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells.Item("CriterioValoracion").Value = enumtaValoracion.UltimoPrecio Then
                e.Row.Cells.Item("PrecioUltimoA").FormatStyle = Grid.FormatStyles.Item("PrecioAlmacen")
            End If

            'Ver si el artivulo está activo
            If IsDBNull(e.Row.Cells.Item("Activo").Value) Then
                e.Row.Cells.Item("PrecioAlmacenA").FormatStyle = Grid.FormatStyles.Item("ArticuloNoActivo")
            ElseIf Not e.Row.Cells.Item("Activo").Value Then
                e.Row.Cells.Item("PrecioAlmacenA").FormatStyle = Grid.FormatStyles.Item("ArticuloNoActivo")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the context menu on each right-click over a non-empty grid: the seven
    ''' state-dependent commands are hidden, then shown again according to the flags; the article
    ''' view is never hidden here.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not IsNothing(Me.Grid) AndAlso Grid.RowCount > 0 Then
            Grid.UiCommandManager1.Commands.Item(cnRECALCULARSTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False
            Grid.UiCommandManager1.Commands.Item(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False
            Grid.UiCommandManager1.Commands.Item(cnRECALCULARPRECIOS).Visible = Janus.Windows.UI.InheritableBoolean.False
            Grid.UiCommandManager1.Commands.Item(cnNUEVOCRITERIOVALORACION).Visible = Janus.Windows.UI.InheritableBoolean.False

            Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False
            Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.False
            Grid.UiCommandManager1.Commands.Item(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.False

            ' For a closed fiscal year all seven stay hidden.
            If mblnEjercicioCerrado Then Exit Sub
            ' With an open closing, the stock recalculation and stock detail are always offered,
            ' and the price-related actions only when no active article has negative stock.
            If Not mblnCierreContabilizado And Not mblnCierreCerrado Then
                Dim dtDatos As DataTable = CType(Grid.DataSource, DataTable)
                ' The scan covers the whole bound DataTable, not just the checked or visible rows;
                ' a single active row with StockFisico below zero hides the price actions.
                Dim odrResult As DataRow() = dtDatos.Select("StockFisico<0 AND Activo=1")

                Grid.UiCommandManager1.Commands.Item(cnRECALCULARSTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Grid.UiCommandManager1.Commands.Item(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True

                If odrResult.Length = 0 Then
                    Grid.UiCommandManager1.Commands.Item(cnRECALCULARPRECIOS).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Grid.UiCommandManager1.Commands.Item(cnNUEVOCRITERIOVALORACION).Visible = Janus.Windows.UI.InheritableBoolean.True

                    Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Grid.UiCommandManager1.Commands.Item(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            Else
                ' A closed or posted closing offers only the read-only detail views.
                Grid.UiCommandManager1.Commands.Item(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Grid.UiCommandManager1.Commands.Item(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                Grid.UiCommandManager1.Commands.Item(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
    End Sub

#Region " Otras Funciones "

#Region " Situación del Cierre "
    ''' <summary>
    ''' Reads the stored closing record for the year and period into the flags and the SI/NO labels;
    ''' an empty year or a negative period leaves everything as it was.
    ''' </summary>
    Private Sub SituacionCierre(ByVal strIDEjercicio As String, ByVal intIDMesCierre As Integer)
        If Length(strIDEjercicio) > 0 AndAlso intIDMesCierre >= 0 Then
            Dim BA As New Business.Negocio.CierreInventario
            Dim dtResult As DataTable
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
            objFilter.Add(New NumberFilterItem("IDMesCierre", intIDMesCierre))
            dtResult = BA.Filter(objFilter)
            ' Only the first matching row is used; when no record exists, all three flags become
            ' False and the labels read NO.
            If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 Then
                mblnPropuestaCorrecta = dtResult.Rows(0)("PropuestaCorrecta")
                mblnCierreCerrado = dtResult.Rows(0)("Cerrado")
                mblnCierreContabilizado = dtResult.Rows(0)("Contabilizado")

                ' The labels show SI or NO for each column, matching the flags set just above.
                ULblPropuestaCorrecta.Text = IIf(dtResult.Rows(0)("PropuestaCorrecta"), "SI", "NO")
                ULblCerrado.Text = IIf(dtResult.Rows(0)("Cerrado"), "SI", "NO")
                ULblContabilizado.Text = IIf(dtResult.Rows(0)("Contabilizado"), "SI", "NO")
            Else
                mblnPropuestaCorrecta = False
                mblnCierreCerrado = False
                mblnCierreContabilizado = False

                ULblPropuestaCorrecta.Text = "NO"
                ULblCerrado.Text = "NO"
                ULblContabilizado.Text = "NO"
            End If
        End If
    End Sub

#End Region

#End Region

#Region " Finalización del Ejercicio "

    ''' <summary>
    ''' Clearing the year also clears the period and its date; the status labels are blanked in
    ''' every case, while the flags keep their values until SituacionCierre runs again.
    ''' </summary>
    Private Sub AdvEjercicio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvEjercicio.Validated
        If Length(AdvEjercicio.Text) = 0 Then
            AdvPeriodo.Text = String.Empty
            ULblPeriodo.Text = String.Empty
        End If

        ULblPropuestaCorrecta.Text = String.Empty
        ULblCerrado.Text = String.Empty
        ULblContabilizado.Text = String.Empty
    End Sub

#End Region

#Region " Carga de Procesos en los Combos "

    Private Sub AdvEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvEjercicio.SelectionChanged
        ' Only the first selected row is read to set the year-closed flag that ValidarParametros
        ' and the button logic check.
        mblnEjercicioCerrado = e.Selected.Rows(0)("EjercicioCerrado")
    End Sub

    Private Sub AdvFamilia_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFamilia.SelectionChanged
        ' Picking a family fills in its article type, so the type filter matches the family.
        AdvTipo.Text = e.Selected.Rows(0)("IDTipo")
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' Once a type is set, the family search offers only families of that type.
        If Length(AdvTipo.Text) > 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
    End Sub

    Private Sub AdvPeriodo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPeriodo.SetPredefinedFilter
        ' The period search offers only periods of the chosen year.
        If Length(AdvEjercicio.Text) > 0 Then e.Filter.Add("IDEjercicio", FilterOperator.Equal, AdvEjercicio.Text, FilterType.String)
    End Sub

#End Region

#Region " Cambio de Selección de los Combos "

    Private Sub AdvPeriodo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles _
AdvPeriodo.SelectionChanged
        ' With a selection and both filters filled, a period with no FechaHasta is rejected when
        ' the company closes inventory; otherwise the status is loaded using the row's
        ' IDMesCierre. The buttons are rebuilt in every case.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then

            If Length(AdvEjercicio.Text) > 0 AndAlso Length(AdvPeriodo.Text) > 0 Then

                If Length(e.Selected.Rows(0)("FechaHasta")) = 0 AndAlso mblnCierreInv Then
                    ExpertisApp.GenerateMessage("El Período seleccionado no es válido. La Fecha de Cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' After the warning, focus returns to the period and the flags keep their
                    ' earlier values.
                    AdvPeriodo.Focus()
                Else
                    SituacionCierre(AdvEjercicio.Text, e.Selected.Rows(0)("IDMesCierre"))
                End If
            End If
            ActiveExecuteActions()
        End If
    End Sub

    ''' <summary>
    ''' A chosen family belongs to a type, so changing the type clears the family; when no family is
    ''' set there is nothing to clear.
    ''' </summary>
    Private Sub AdvTipo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipo.SelectionChanged
        'Si se cambia el tipo de artículo. La familia se borra.
        If Length(AdvFamilia.Text) = 0 Then Exit Sub
        AdvFamilia.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Normalizes the closing-date label to its date part: the text is parsed as a Date, and the
    ''' value, with any time part dropped, is written back, so a midnight time is not shown. Text
    ''' that cannot be parsed as a date raises an error here.
    ''' </summary>
    Private Sub ULblPeriodo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ULblPeriodo.TextChanged
        If ULblPeriodo.Text.Length > 0 Then
            Dim auxFecha As Date
            auxFecha = ULblPeriodo.Text
            ULblPeriodo.Text = auxFecha.Date
        End If
    End Sub
#End Region
#End Region

End Class
