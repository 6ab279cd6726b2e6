' Runs the screen that lists inventory-closing lines for one fiscal year and closing period, and
' drives the closing workflow on them: proposal, recalculations, confirmation, undo, deletion,
' posting and unposting. On load it registers the toolbar and grid-menu actions, reads the default
' year and the closing parameter, applies any incoming parameters and shows or hides the
' second-unit columns. Every query passes through the QueryExecuting handler, which builds the
' filter from the filter controls. Every finished query calls ActiveExecuteActions, which enables
' toolbar commands from the shared state flags. Actions hand their data to business tasks through
' ExpertisApp.ExecuteTask, then refresh those flags with SituacionCierre and re-run Execute, so
' the grid and the commands match the stored closing.
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Maintenance form built on CIMnto. It relies on the base class's Execute call and on its
''' QueryExecuting, QueryExecuted and FilterCleared events, all handled below.
''' </summary>
Public Class CICierreInventario : Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

    'ACLARACIONES:
    ' - cnVERARTICULO
    '       Ver Artículo

    ' - cnRECALCULARSTOCKFECHA
    '       Recalcular Stock a Fecha

    ' - cnRECALCULARPRECIOS
    '       Recalcular Precios

    ' - cnNUEVOCRITERIOVALORACION
    '       Nuevo Criterio de Valoración 

    ' - cnPROPUESTACIERRE
    '       Propuesta de Cierre

    ' - cnCIERREINVENTARIO
    '       Cierre de Inventario

    ' - cnDESHACERCIERRE
    '       Deshacer Cierre

    ' - cnELIMINARCIERRE
    '       Eliminar Propuesta de Cierre 

    ' - cnCONTABILIZARCIERRE
    '       Contabilizar Cierre

    ' - cnDESCONTABILIZARCIERRE
    '       Descontabilizar Cierre

    ' - cnVERDETALLESTOCKFECHA
    '       Mostrar Detalle Stock a Fecha

    ' - cnVERDETALLEFIFOFECHA
    '       Mostrar Detalle FIFO Fecha 

    ' - cnVERDETALLEFIFOMVTO
    '       Mostrar Detalle FIFO Movimiento 

    ' - cnVERDETALLEPRECIOMEDIO
    '       Mostrar Detalle Precio Medio 

    Private Const cnVERARTICULO As String = "Ver Artículo"
    ''' <summary>
    ''' Each caption is also the key under which its action is registered and later looked up in
    ''' ExecuteActions.Commands and in the grid's UiCommandManager1.Commands. Changing a text here
    ''' changes every lookup at once. Captions used by both toolbar and grid register the same
    ''' handler in both places.
    ''' </summary>
    Private Const cnRECALCULARSTOCKFECHA As String = "Recalcular Stock a Fecha"
    Private Const cnRECALCULARPRECIOS As String = "Recalcular Precios"
    Private Const cnNUEVOCRITERIOVALORACION As String = "Nuevo Criterio de Valoración"
    Private Const cnPROPUESTACIERRE As String = "Propuesta de Cierre"
    Private Const cnCIERREINVENTARIO As String = "Cierre de Inventario"
    Private Const cnDESHACERCIERRE As String = "Deshacer Cierre"
    Private Const cnELIMINARCIERRE As String = "Eliminar Propuesta de Cierre"
    Private Const cnCONTABILIZARCIERRE As String = "Contabilizar Cierre"
    Private Const cnDESCONTABILIZARCIERRE As String = "Descontabilizar Cierre"
    Private Const cnVERDETALLESTOCKFECHA As String = "Mostrar Detalle Stock a Fecha"
    Private Const cnVERDETALLEFIFOFECHA As String = "Mostrar Detalle FIFO Fecha"
    Private Const cnVERDETALLEFIFOMVTO As String = "Mostrar Detalle FIFO Movimiento"
    Private Const cnVERDETALLEPRECIOMEDIO As String = "Mostrar Detalle Precio Medio"

    ''' <summary>
    ''' Result of the GestionDobleUnidad parameter. It decides whether the columns whose names end
    ''' in 2 are visible.
    ''' </summary>
    Private mblnStkDobleUnidad As Boolean
    ''' <summary>
    ''' Result of the CierreInventario parameter. When True, AdvPeriodo_SelectionChanged rejects a
    ''' period that has no FechaHasta.
    ''' </summary>
    Private mblnCierreInv As Boolean
    ''' <summary>
    ''' PropuestaCorrecta of the stored closing, as last read by SituacionCierre. It is used only to
    ''' choose the message after a proposal that ends with FinCorrecto.
    ''' </summary>
    Private mblnPropuestaCorrecta As Boolean
    ''' <summary>
    ''' EjercicioCerrado of the selected year, set at load for the default year and again on each
    ''' year selection. When True, ValidarParametros refuses, ActiveExecuteActions enables nothing
    ''' and the grid menu hides every closing command.
    ''' </summary>
    Private mblnEjercicioCerrado As Boolean
    ''' <summary>
    ''' Cerrado of the stored closing, as last read by SituacionCierre. It is False until that first
    ''' read and whenever no closing row exists.
    ''' </summary>
    Private mblnCierreCerrado As Boolean
    ''' <summary>
    ''' Contabilizado of the stored closing, as last read by SituacionCierre. While True it blocks
    ''' recalculation, undo and deletion, and it is the only state that enables unposting.
    ''' </summary>
    Private mblnCierreContabilizado As Boolean
    ''' <summary>
    ''' Default fiscal year for today's date, read at load. LimpiarFiltros writes it back into
    ''' AdvEjercicio.
    ''' </summary>
    Private mstrEjercicioactual As String

#End Region

#Region "Métodos del formulario"
    ''' <summary>
    ''' The four numeric range boxes start as DBNull, the same value LimpiarFiltros restores, so
    ''' they begin without a value instead of holding a number.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        NtbStockFechaDesde.Value = DBNull.Value
        NtbStockFechaHasta.Value = DBNull.Value
        NtbPrecioAlmacenDesde.Value = DBNull.Value
        NtbPrecioAlmacenHasta.Value = DBNull.Value

    End Sub


    ''' <summary>
    ''' Order matters here. Actions are registered before LoadParams because LoadParams may call
    ''' Execute, whose QueryExecuted handler looks the commands up by caption. LoadERPData runs
    ''' before LoadParams, so the default year is shown first and incoming parameters can overwrite
    ''' it. SettingDobleUnidad runs last, after any first query.
    ''' </summary>
    Private Sub CICierreInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadToolbarActions()

        LoadGridActions()

        LoadERPData()

        LoadParams()

        SettingDobleUnidad()

    End Sub

    ''' <summary>
    ''' Shows each second-unit column only when the parameter is on and moves it next to its primary
    ''' column. For example, with IDUDInterna at position 4, IDUDInterna2 goes to position 5. A pair
    ''' is handled only when the second column exists, and its primary column is then expected to
    ''' exist as well.
    ''' </summary>
    Private Sub SettingDobleUnidad()

        mblnStkDobleUnidad = (New Cyrinex.Expertis.Business.General.Parametro).GestionDobleUnidad()

        If Me.Grid.Columns.Contains("IDUDInterna2") Then
            Me.Grid.Columns("IDUDInterna2").Visible = mblnStkDobleUnidad
            Me.Grid.Columns("IDUDInterna2").Position = Me.Grid.Columns("IDUDInterna").Position + 1
        End If

        If Me.Grid.Columns.Contains("StockFisico2") Then
            Me.Grid.Columns("StockFisico2").Visible = mblnStkDobleUnidad
            Me.Grid.Columns("StockFisico2").Position = Me.Grid.Columns("StockFisico").Position + 1
        End If

        If Me.Grid.Columns.Contains("StockActual2") Then
            Me.Grid.Columns("StockActual2").Visible = mblnStkDobleUnidad
            Me.Grid.Columns("StockActual2").Position = Me.Grid.Columns("StockActual").Position + 1
        End If

    End Sub

    ''' <summary>
    ''' Registers the nine closing-workflow commands on the toolbar. ActiveExecuteActions disables
    ''' and enables exactly these nine by caption.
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
    ''' Builds the grid context menu: an item to open the article, the three recalculation actions
    ''' shared with the toolbar, and four detail views. Grid_MouseUp shows or hides every item
    ''' except the article one on each right click.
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

    ''' <summary>
    ''' Reads the closing parameter and asks EjercicioContable.Predeterminado for the default fiscal
    ''' year for today. It then loads that year's EjercicioCerrado flag. If the year has no row, the
    ''' flag stays False.
    ''' </summary>
    Private Sub LoadERPData()

        mblnCierreInv = (New Cyrinex.Expertis.Business.General.Parametro).CierreInventario()

        mstrEjercicioactual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)

        Dim dtEjercicio As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioactual)
        If dtEjercicio IsNot Nothing AndAlso dtEjercicio.Rows.Count > 0 Then mblnEjercicioCerrado = CBool(dtEjercicio.Rows(0)("EjercicioCerrado"))

        Me.AdvEjercicio.Text = mstrEjercicioactual

    End Sub

    ''' <summary>
    ''' Params, when given, is a Hashtable. Its IDEjercicio and IDMesCierre keys prefill year and
    ''' period, and these are the same keys AccionContabilizarCierre sends. The query then runs at
    ''' once. If the period is missing, QueryExecuting cancels that query and shows its message.
    ''' </summary>
    Private Sub LoadParams()

        If Not Me.Params Is Nothing Then
            With CType(Me.Params, Hashtable)

                If Length(.Item("IDEjercicio")) > 0 Then Me.AdvEjercicio.Value = .Item("IDEjercicio")
                If Length(.Item("IDMesCierre")) > 0 Then Me.AdvPeriodo.Value = .Item("IDMesCierre")

                Me.Execute()

            End With
        End If


    End Sub

    ''' <summary>
    ''' Returns False through Exit Function, the default Boolean value, after showing the first rule
    ''' that fails. The checks run in this order: year present, year open, period present, closing
    ''' date present, closing not posted, closing not closed. The last two use the flags from
    ''' SituacionCierre, so a posted closing gets the posted message even when it is also closed.
    ''' </summary>
    Private Function ValidarParametros() As Boolean

        If Length(Me.AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.")
            Exit Function
        End If

        If mblnEjercicioCerrado Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable está Cerrado. No es posible lanzar el proceso.")
            Exit Function
        End If

        If Length(Me.AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio.")
            Exit Function
        End If

        If Length(Me.ULblPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha de Cierre es obligatoria.")
            Exit Function
        End If

        If mblnCierreContabilizado Then
            ExpertisApp.GenerateMessage("El Cierre de Inventario está Contabilizado. Para ejecutar de nuevo el proceso debe descontabilizar y deshacer el cierre.")
            Exit Function
        End If

        If mblnCierreCerrado Then
            ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado. Para ejecutar de nuevo el proceso debe deshacer el cierre")
            Exit Function
        End If

        Return True

    End Function

#Region " Acciones del Toolbar "

    ''' <summary>
    ''' Opens MARTICULO filtered on IDArticulo of the current grid row.
    ''' </summary>
    Private Sub AccionVerArticulo()

        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.Value("IDArticulo")))

    End Sub

    ''' <summary>
    ''' Recalculates stock at the closing date for the checked rows only. The date is parsed with
    ''' CDate from ULblPeriodo, which ValidarParametros has already checked is not empty. With no
    ''' checked rows, only the warning is shown.
    ''' </summary>
    Private Sub AccionRecalcularStockAFecha()

        Dim dtDatosCheked As DataTable = Grid.CheckedRecords

        If dtDatosCheked IsNot Nothing AndAlso dtDatosCheked.Rows.Count > 0 Then

            If ValidarParametros() Then

                Cursor = Cursors.WaitCursor

                Dim oCIDetalle As New CierreInventarioDetalle
                Dim DatosRecal As New CierreInventarioDetalle.DatosRecalcStockAFecha
                DatosRecal.DtDatos = dtDatosCheked
                DatosRecal.FechaCierre = CDate(Me.ULblPeriodo.Text)

                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosRecalcStockAFecha)(AddressOf oCIDetalle.RecalcularStockAFecha, DatosRecal)

                ExpertisApp.GenerateMessage("Proceso finalizado.")
                ' Rows are unchecked and the query re-run so the grid shows the recalculated
                ' values. Execute also refreshes the commands through QueryExecuted.
                UnCheckAllRecords()
                Execute()

                Cursor = Cursors.Default

            End If

        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


    End Sub

    ''' <summary>
    ''' Same flow as the stock recalculation, but the task receives the year and the period number
    ''' instead of a date. AdvPeriodo.Text goes through CInt, so it must be numeric.
    ''' </summary>
    Private Sub AccionRecalcularPrecios()

        Dim dtDatosCheked As DataTable = Grid.CheckedRecords

        If dtDatosCheked IsNot Nothing AndAlso dtDatosCheked.Rows.Count > 0 Then

            If ValidarParametros() Then
                Cursor = Cursors.WaitCursor

                Dim oCIDetalle As New CierreInventarioDetalle
                Dim DatosRecal As New CierreInventarioDetalle.DatosRecalcPrecio

                DatosRecal.IDEjercicio = Me.AdvEjercicio.Text
                DatosRecal.Periodo = CInt(Me.AdvPeriodo.Text)
                DatosRecal.DtDatos = dtDatosCheked

                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosRecalcPrecio)(AddressOf oCIDetalle.RecalcularPrecio, DatosRecal)

                ExpertisApp.GenerateMessage("Proceso finalizado.")
                UnCheckAllRecords()
                Execute()
                Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


    End Sub

    ''' <summary>
    ''' Unlike the two recalculations, this action does not call ValidarParametros. It needs only
    ''' checked rows and a criterion chosen in frmCriterioValoracion.
    ''' </summary>
    Private Sub AccionNuevoCriterioValoracion()

        ' Establece un nuevo criterio de valoración del stock

        Dim dtDatosCheked As DataTable = Grid.CheckedRecords

        If dtDatosCheked IsNot Nothing AndAlso dtDatosCheked.Rows.Count > 0 Then

            Dim frm As New frmCriterioValoracion, IDCriterio As enumtaValoracion = frm.AbrirCriterioValoracion

            ' A value of -1 from AbrirCriterioValoracion is treated as no choice, and nothing
            ' runs.
            If IDCriterio <> -1 Then

                Cursor = Cursors.WaitCursor

                Dim oCerrarInvDetalle As New CierreInventarioDetalle
                Dim DatosNuevoCriterio As New CierreInventarioDetalle.DatosNuevoCritVal

                DatosNuevoCriterio.DtDatos = dtDatosCheked
                DatosNuevoCriterio.NuevoCriterio = IDCriterio

                ExpertisApp.ExecuteTask(Of CierreInventarioDetalle.DatosNuevoCritVal)(AddressOf oCerrarInvDetalle.NuevoCriterioValoracion, DatosNuevoCriterio)

                ExpertisApp.GenerateMessage("Proceso finalizado.")
                UnCheckAllRecords()
                Execute()
                Cursor = Cursors.Default

            End If

        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Confirms, then runs the proposal task for year and period. When no period is entered,
    ''' Periodo is -1 and strFechaCierre stays Nothing. Both values go to the confirmation dialog,
    ''' called here with 1003, and a period of -1 makes SituacionCierre leave the state untouched.
    ''' </summary>
    Private Sub AccionPropuestaDeCierre()

        Dim strIDEjercicio As String = Me.AdvEjercicio.Text & String.Empty
        Dim Periodo As Integer
        Dim strFechaCierre As String

        If Length(Me.AdvPeriodo.Text) > 0 Then
            Periodo = CInt(Me.AdvPeriodo.Text)
            strFechaCierre = Me.ULblPeriodo.Text & String.Empty
        Else
            Periodo = -1
        End If

        Dim strTituloAccion As String = cnPROPUESTACIERRE

        Dim frm As New frmConfirmacion, Result As DialogResult = frm.AbrirConfirmacion(1003, strIDEjercicio, Periodo, strTituloAccion, strFechaCierre)

        If Result = Windows.Forms.DialogResult.OK Then

            Cursor = Cursors.WaitCursor

            Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre(strIDEjercicio, Periodo)
            ' The MostrarObsoletos choice made in the confirmation dialog travels with the data to
            ' the task.
            oCierreInv.MostrarObsoletos = frm.MostrarObsoletos

            ' The task returns an Integer that is read as enumstkResultadoCierre. Only the four
            ' cases below show a message.
            Dim EstadoCierre As enumstkResultadoCierre = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre, Integer)(AddressOf Cyrinex.Expertis.Business.Negocio.CierreInventario.PropuestaCierreInventario, oCierreInv)
            Cursor = Cursors.Default

            ' SituacionCierre runs before the Select, so the FinCorrecto branch reads the
            ' PropuestaCorrecta value the proposal has just stored.
            SituacionCierre(strIDEjercicio, Periodo)

            Select Case EstadoCierre

                Case enumstkResultadoCierre.HayError
                    ExpertisApp.GenerateMessage("Error en el proceso.")

                Case enumstkResultadoCierre.FinCorrecto
                    Dim strMensaje As String = IIf(Me.mblnPropuestaCorrecta, "La Propuesta es correcta.", "La Propuesta NO es correcta, revise los datos.")
                    ' vbCrLf and strMensaje are passed as extra arguments together with the "||"
                    ' text.
                    ExpertisApp.GenerateMessage("Proceso finalizado.||", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, strMensaje)

                Case enumstkResultadoCierre.ExistenStkNegativos
                    ExpertisApp.GenerateMessage("Proceso de cierre en curso." & _
                                                "Durante el proceso se han detectado Artículos con stock negativo." & _
                                                "Para terminar el cierre es necesario que todos los Artículos en estado Activo tengan un stock no negativo en los almacenes correspondientes.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Case enumstkResultadoCierre.ExistePrecioAlmacenCero
                    ExpertisApp.GenerateMessage("Proceso de cierre en curso. Durante el proceso de valoración del stock se han detectado Artículos en estado Activo con precio de almacén igual o menor que cero.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End Select

            ' Las siguientes tres asignaciones son necesarias para refrescar el filtro y, por tanto, el grid.
            Me.AdvEjercicio.Text = strIDEjercicio
            ' Assigning the integer to Text writes its string form, so a period of -1 appears as
            ' "-1" in the field.
            Me.AdvPeriodo.Text = Periodo
            UnCheckAllRecords()

            Execute()

        End If


    End Sub

    ''' <summary>
    ''' Confirms with 1004, then runs the confirmation task. The stored state is refreshed only when
    ''' the task reports success, so after a failure the flags keep their previous values.
    ''' </summary>
    Private Sub AccionCierreInventario()

        Dim strTituloAccion As String = cnCIERREINVENTARIO
        Dim strIDEjercicio As String = Me.AdvEjercicio.Text & String.Empty
        Dim Periodo As Integer
        Dim strFechaCierre As String

        If Length(Me.AdvPeriodo.Text) > 0 Then
            Periodo = CInt(Me.AdvPeriodo.Text)
            strFechaCierre = Me.ULblPeriodo.Text & String.Empty
        Else
            Periodo = -1
        End If

        Dim frm As New frmConfirmacion, Result As DialogResult = frm.AbrirConfirmacion(1004, strIDEjercicio, Periodo, strTituloAccion, strFechaCierre)

        If Result = Windows.Forms.DialogResult.OK Then

            Cursor = Cursors.WaitCursor

            Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre(strIDEjercicio, Periodo)
            ' The Boolean from ConfirmacionCierre alone chooses between the success and error
            ' messages.
            Dim bResultado As Boolean = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.CierreInventario.ConfirmacionCierre, oCierreInv)

            Cursor = Cursors.Default

            If bResultado Then
                ExpertisApp.GenerateMessage("El Cierre de Inventario ha finalizado.")
                SituacionCierre(strIDEjercicio, Periodo)
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.")
            End If

            ' Las siguientes dos asignaciones son necesarias para refrescar el filtro y, por tanto, el grid.
            Me.AdvEjercicio.Text = strIDEjercicio
            Me.AdvPeriodo.Text = Periodo

            Me.Execute()

        End If

    End Sub

    ''' <summary>
    ''' Returns without a message when year or period is empty or the closing is not closed. A
    ''' posted closing gets a message and is left alone. After the task, state and commands are
    ''' refreshed before the result message, and Execute refreshes the commands once more through
    ''' QueryExecuted.
    ''' </summary>
    Private Sub AccionDeshacerCierre()

        If Length(Me.AdvEjercicio.Text) = 0 OrElse Length(Me.AdvPeriodo.Text) = 0 Then Return
        If mblnCierreContabilizado Then
            ExpertisApp.GenerateMessage("El Cierre está Contabilizado")
            Return
        End If
        If Not mblnCierreCerrado Then Return

        If ExpertisApp.GenerateMessage("El estado del cierre actual pasará de Cerrado a No Cerrado. ¿Desea Continuar?", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

            Cursor = Cursors.WaitCursor

            ' Year and period are read again from the controls, and CInt requires a numeric
            ' period.
            Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text))
            Dim bResultado As Boolean = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.CierreInventario.DeshacerCierre, oCierreInv)

            SituacionCierre(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text))
            ActiveExecuteActions()

            Cursor = Cursors.Default
            If bResultado Then
                ExpertisApp.GenerateMessage("Proceso finalizado.")
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.")
            End If
            Me.Execute()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the stored closing of the selected year and period by passing the row found by
    ''' SelOnPrimaryKey to Delete. A posted closing is refused. The two branches differ only in the
    ''' confirmation wording for a closed closing and an open one.
    ''' </summary>
    Private Sub AccionEliminarCierre()

        If Length(Me.AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If mblnCierreContabilizado Then
            ExpertisApp.GenerateMessage("El Cierre está Contabilizado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not mblnCierreCerrado Then

            If ExpertisApp.GenerateMessage("Con esta acción eliminará todos los registros relacionados con el cierre de inventario actual." & _
                                        "¿Desea continuar?", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

                Cursor = Cursors.WaitCursor

                Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario

                ' Así provoca que se borren los cierres y sus detalles en cascada.
                oCierreInv.Delete(oCierreInv.SelOnPrimaryKey(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text)))

                ExpertisApp.GenerateMessage("El cierre se ha eliminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default

                ' LimpiarFiltros puts the default year back in AdvEjercicio and clears the other
                ' filters, but it leaves AdvPeriodo as it was. The status labels are then forced
                ' to NO.
                LimpiarFiltros()

                Me.ULblPropuestaCorrecta.Text = "NO"
                Me.ULblCerrado.Text = "NO"
                Me.ULblContabilizado.Text = "NO"

                Execute()
                Me.ActiveExecuteActions()

            End If

        Else

            If ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado." & _
                                    "¿Está seguro de que desea eliminar todos los registros relacionados con el cierre de inventario actual?", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

                Cursor = Cursors.WaitCursor

                Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario
                oCierreInv.Delete(oCierreInv.SelOnPrimaryKey(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text)))
                ExpertisApp.GenerateMessage("El cierre se ha eliminado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default

                LimpiarFiltros()

                Me.ULblPropuestaCorrecta.Text = "NO"
                Me.ULblCerrado.Text = "NO"
                Me.ULblContabilizado.Text = "NO"

                Execute()
                Me.ActiveExecuteActions()

            End If

        End If


    End Sub

    ''' <summary>
    ''' Confirms with 1007. On OK it opens the REGEX form and passes year and period in a Hashtable
    ''' keyed IDEjercicio and IDMesCierre, the same keys LoadParams reads.
    ''' </summary>
    Private Sub AccionContabilizarCierre()

        Dim strTituloAccion As String = cnCONTABILIZARCIERRE
        Dim strIDEjercicio As String = Me.AdvEjercicio.Text & String.Empty
        Dim Periodo As Integer
        Dim strFechaCierre As String

        If Length(Me.AdvPeriodo.Text) > 0 Then
            Periodo = CInt(Me.AdvPeriodo.Text)
            strFechaCierre = Me.ULblPeriodo.Text & String.Empty
        Else
            Periodo = -1
        End If

        Dim frm As New frmConfirmacion, Result As DialogResult = frm.AbrirConfirmacion(1007, strIDEjercicio, Periodo, strTituloAccion, strFechaCierre)

        If Result = Windows.Forms.DialogResult.OK Then

            Dim colFilter As New Hashtable
            colFilter.Add("IDEjercicio", strIDEjercicio)
            colFilter.Add("IDMesCierre", Periodo)

            ExpertisApp.OpenForm("REGEX", Nothing, colFilter, Nothing)

            ' Posting state is not read back here. The re-run query rebuilds the grid, and the
            ' commands are set from the flags as they already stood.
            Me.Execute()
        End If

    End Sub

    ''' <summary>
    ''' Returns without a message when year or period is empty or the closing is not posted, and
    ''' warns when it is not closed. State and commands are refreshed only on success, while
    ''' "Proceso finalizado." appears in both cases.
    ''' </summary>
    Private Sub AccionDescontabilizarCierre()

        If Length(Me.AdvEjercicio.Text) = 0 OrElse Length(Me.AdvPeriodo.Text) = 0 OrElse mblnCierreContabilizado = False Then Return
        If mblnCierreCerrado = False Then
            ExpertisApp.GenerateMessage("El Cierre no está cerrado")
            Return
        End If

        If ExpertisApp.GenerateMessage("Con esta acción eliminará todos los asientos del Diario Contable asociados al cierre seleccionado.¿Desea continuar?", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

            Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text))
            Dim bResultado As Boolean = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CierreInventario.DataCierre, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.CierreInventario.DescontabilizarCierre, oCierreInv)
            If bResultado = False Then
                ExpertisApp.GenerateMessage("Error en el proceso.")
            Else
                SituacionCierre(Me.AdvEjercicio.Text, CInt(Me.AdvPeriodo.Text))
                ActiveExecuteActions()
            End If

            ExpertisApp.GenerateMessage("Proceso finalizado.")
            Me.Execute()
        End If

    End Sub

    ''' <summary>
    ''' The four detail actions differ only in the enumtaValoracionDetalle value they pass to
    ''' AccionMostrarDetalle.
    ''' </summary>
    Private Sub AccionMostrarDetalleStockFecha()

        AccionMostrarDetalle(enumtaValoracionDetalle.StkFecha)

    End Sub

    Private Sub AccionMostrarDetalleFIFOFecha()

        AccionMostrarDetalle(enumtaValoracionDetalle.FIFOFecha)

    End Sub

    Private Sub AccionMostrarDetalleFIFOMvto()

        AccionMostrarDetalle(enumtaValoracionDetalle.FIFOMvto)

    End Sub

    Private Sub AccionMostrarDetallePrecioMedio()

        AccionMostrarDetalle(enumtaValoracionDetalle.PrecioMedio)

    End Sub

    ''' <summary>
    ''' Checks year and period, then opens frmDetalleMvto for the current grid row with the chosen
    ''' origin. The query is re-run only when the dialog returns OK.
    ''' </summary>
    Private Sub AccionMostrarDetalle(ByVal Origen As enumtaValoracionDetalle)

        If Length(Me.AdvEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim rw As DataRow
        Dim frmDetalle As New frmDetalleMvto

        ' The current grid row is taken from the data row bound to it.
        rw = CType(Me.Grid.GetRow.DataRow, DataRowView).Row

        If frmDetalle.AbrirDetalle(rw, Origen) = Windows.Forms.DialogResult.OK Then
            Execute()
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Disables all nine toolbar commands, then enables a set chosen from the flags. A closed year
    ''' enables nothing, and an empty grid enables only the proposal. A closing that is closed and
    ''' posted enables only unposting, and one that is closed but not posted enables posting, undo
    ''' and delete. A closing that is not closed enables the proposal, both recalculations, the new
    ''' criterion and the confirmation. For example, an open year with rows, Cerrado True and
    ''' Contabilizado False leaves exactly Contabilizar, Deshacer and Eliminar enabled.
    ''' </summary>
    Private Sub ActiveExecuteActions()

        Me.ExecuteActions.Commands(cnRECALCULARSTOCKFECHA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnRECALCULARPRECIOS).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnNUEVOCRITERIOVALORACION).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnCIERREINVENTARIO).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnDESHACERCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnELIMINARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Commands(cnDESCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.False

        If mblnEjercicioCerrado Then Exit Sub

        If IsNothing(Grid) OrElse Grid.RowCount = 0 Then
            Me.ExecuteActions.Commands(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True

        Else

            If mblnCierreCerrado Then

                If mblnCierreContabilizado Then
                    Me.ExecuteActions.Commands(cnDESCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.ExecuteActions.Commands(cnCONTABILIZARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands(cnDESHACERCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.ExecuteActions.Commands(cnELIMINARCIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If

            Else

                Me.ExecuteActions.Commands(cnPROPUESTACIERRE).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(cnRECALCULARSTOCKFECHA).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(cnRECALCULARPRECIOS).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(cnNUEVOCRITERIOVALORACION).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Commands(cnCIERREINVENTARIO).Enabled = Janus.Windows.UI.InheritableBoolean.True

            End If

        End If

    End Sub

    ''' <summary>
    ''' Cancels the query when year or period is empty and moves focus to the year. Otherwise it
    ''' adds one filter per control. Year and period are compared as strings, FechaCalculo is a
    ''' lower bound, and each stock or price range adds a lower and an upper bound on the same
    ''' column.
    ''' </summary>
    Private Sub CICierreInv_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        If Length(Me.AdvEjercicio.Text) = 0 OrElse Length(Me.AdvPeriodo.Text) = 0 Then
            ExpertisApp.GenerateMessage("Para ejecutar este acción debe seleccionar un Ejercicio y un Período", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.AdvEjercicio.Focus()
            e.Cancel = True
            Exit Sub
        End If

        e.Filter.Add("IDEjercicio", FilterOperator.Equal, Me.AdvEjercicio.Text, FilterType.String)
        e.Filter.Add("IDMesCierre", FilterOperator.Equal, Me.AdvPeriodo.Text, FilterType.String)

        e.Filter.Add("FechaCalculo", FilterOperator.GreaterOrEqualThan, Me.cbxFechaCalculo.Value, FilterType.Date)


        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)

        ' The description filter is added only when text is entered, and it matches anywhere in
        ' DescArticulo. For example, "abc" becomes "%abc%".
        If Length(Me.TxtDescArticulo.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescArticulo", String.Concat("%", Me.TxtDescArticulo.Text, "%")))
        End If

        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvAlmacen.Text, FilterType.String)

        e.Filter.Add("StockFisico", FilterOperator.GreaterOrEqualThan, Me.NtbStockFechaDesde.Value, FilterType.Numeric)
        e.Filter.Add("StockFisico", FilterOperator.LessOrEqualThan, Me.NtbStockFechaHasta.Value, FilterType.Numeric)
        e.Filter.Add("PrecioAlmacenA", FilterOperator.GreaterOrEqualThan, Me.NtbPrecioAlmacenDesde.Value, FilterType.Numeric)
        e.Filter.Add("PrecioAlmacenA", FilterOperator.LessOrEqualThan, Me.NtbPrecioAlmacenHasta.Value, FilterType.Numeric)

    End Sub

    ''' <summary>
    ''' Re-evaluates the toolbar commands after each query, because the empty-grid case depends on
    ''' Grid.RowCount.
    ''' </summary>
    Private Sub CICierreInv_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted

        ActiveExecuteActions()

    End Sub

    ''' <summary>
    ''' Resets the filters like LimpiarFiltros does and also empties the period and its date label,
    ''' which LimpiarFiltros leaves alone.
    ''' </summary>
    Private Sub CICierreInv_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        LimpiarFiltros()

        Me.AdvPeriodo.Text = String.Empty
        Me.ULblPeriodo.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Restores the default year, empties the status labels and every other filter control, and
    ''' returns focus to the year. The numeric ranges go back to DBNull as in the constructor. The
    ''' state flags are not changed here.
    ''' </summary>
    Private Sub LimpiarFiltros()

        Me.AdvEjercicio.Text = mstrEjercicioactual

        Me.ULblPropuestaCorrecta.Text = String.Empty
        Me.ULblCerrado.Text = String.Empty
        Me.ULblContabilizado.Text = String.Empty

        Me.cbxFechaCalculo.Text = String.Empty
        Me.cbxFechaCalculo.TextBox.Clear()
        Me.AdvTipo.Text = String.Empty
        Me.AdvFamilia.Text = String.Empty
        Me.cbxEstado.Value = Nothing
        Me.AdvArticulo.Text = String.Empty
        Me.TxtDescArticulo.Text = String.Empty
        Me.AdvAlmacen.Text = String.Empty

        Me.NtbStockFechaDesde.Value = DBNull.Value
        Me.NtbStockFechaHasta.Value = DBNull.Value
        Me.NtbPrecioAlmacenDesde.Value = DBNull.Value
        Me.NtbPrecioAlmacenHasta.Value = DBNull.Value

        Me.ULblDescFamilia.Text = String.Empty

        Me.AdvEjercicio.Focus()

    End Sub

    ''' <summary>
    ''' For record rows, applies the "PrecioAlmacen" style to the price column that matches the
    ''' row's CriterioValoracion, so the price used for valuation stands out. For example, a row
    ''' valued by PrecioMedio highlights PrecioMedioA. Separately, PrecioAlmacenA gets
    ''' "ArticuloNoActivo" when Activo is null or False.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            If e.Row.Cells("CriterioValoracion").Value = enumtaValoracion.StkFecha Then
                e.Row.Cells("PrecioEstandarA").FormatStyle = Me.Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells("CriterioValoracion").Value = enumtaValoracion.FIFOFecha Then
                e.Row.Cells("PrecioFIFOFechaA").FormatStyle = Me.Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells("CriterioValoracion").Value = enumtaValoracion.FIFOMvto Then
                e.Row.Cells("PrecioFIFOMvtoA").FormatStyle = Me.Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells("CriterioValoracion").Value = enumtaValoracion.PrecioMedio Then
                e.Row.Cells("PrecioMedioA").FormatStyle = Me.Grid.FormatStyles.Item("PrecioAlmacen")
            ElseIf e.Row.Cells("CriterioValoracion").Value = enumtaValoracion.UltimaCompra Then
                e.Row.Cells("PrecioUltimoA").FormatStyle = Me.Grid.FormatStyles.Item("PrecioAlmacen")
            End If

            If IsDBNull(e.Row.Cells("Activo").Value) Then 'Si Activo es nulo, lo pintamos como no activo
                e.Row.Cells("PrecioAlmacenA").FormatStyle = Me.Grid.FormatStyles.Item("ArticuloNoActivo")
            ElseIf Not e.Row.Cells("Activo").Value Then
                e.Row.Cells("PrecioAlmacenA").FormatStyle = Me.Grid.FormatStyles.Item("ArticuloNoActivo")
            End If

        End If

    End Sub

    ''' <summary>
    ''' On a right click over a grid with rows, first hides the seven commands other than the
    ''' article item, then shows some of them by state. With a closed year all seven stay hidden.
    ''' When the closing is neither closed nor posted, the stock recalculation and its detail
    ''' appear. The price recalculation, new criterion and three price detail views appear only if
    ''' no active row has negative stock. When the closing is closed or posted, only the four detail
    ''' views appear.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp

        If e.Button = MouseButtons.Right Then

            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then

                Me.Grid.UiCommandManager1.Commands(cnRECALCULARSTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Grid.UiCommandManager1.Commands(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False

                Me.Grid.UiCommandManager1.Commands(cnRECALCULARPRECIOS).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Grid.UiCommandManager1.Commands(cnNUEVOCRITERIOVALORACION).Visible = Janus.Windows.UI.InheritableBoolean.False

                Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Grid.UiCommandManager1.Commands(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.False

                If mblnEjercicioCerrado Then Exit Sub

                If Not mblnCierreContabilizado And Not mblnCierreCerrado Then

                    Dim rws As DataRow()
                    Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)

                    ' Scans the whole DataSource table, not only the checked rows. For example,
                    ' one row with StockFisico -2 and Activo 1 gives rws.Length 1, so only the
                    ' stock commands are shown until that stock is no longer negative.
                    rws = dt.Select("StockFisico<0 AND Activo=1")

                    Me.Grid.UiCommandManager1.Commands(cnRECALCULARSTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.Grid.UiCommandManager1.Commands(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True

                    If rws.Length = 0 Then

                        Me.Grid.UiCommandManager1.Commands(cnRECALCULARPRECIOS).Visible = Janus.Windows.UI.InheritableBoolean.True
                        Me.Grid.UiCommandManager1.Commands(cnNUEVOCRITERIOVALORACION).Visible = Janus.Windows.UI.InheritableBoolean.True

                        Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                        Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                        Me.Grid.UiCommandManager1.Commands(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.True

                    End If

                Else
                    Me.Grid.UiCommandManager1.Commands(cnVERDETALLESTOCKFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True

                    Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOFECHA).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.Grid.UiCommandManager1.Commands(cnVERDETALLEFIFOMVTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.Grid.UiCommandManager1.Commands(cnVERDETALLEPRECIOMEDIO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the closing row for year and period through the entity's Filter. It copies
    ''' PropuestaCorrecta, Cerrado and Contabilizado into the flags and into SI/NO labels, and with
    ''' no row all three become False and NO. When the year is empty or the period is negative,
    ''' nothing changes, so flags and labels keep their earlier values.
    ''' </summary>
    Private Sub SituacionCierre(ByVal strIDEjercicio As String, ByVal intIDMesCierre As Integer)

        If Length(strIDEjercicio) > 0 AndAlso intIDMesCierre >= 0 Then

            Dim oCierreInv As New Cyrinex.Expertis.Business.Negocio.CierreInventario
            Dim dt As DataTable

            Dim f As New Filter

            f.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
            f.Add(New NumberFilterItem("IDMesCierre", intIDMesCierre))

            dt = oCierreInv.Filter(f)

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then

                Me.mblnPropuestaCorrecta = CBool(dt.Rows(0).Item("PropuestaCorrecta"))
                Me.mblnCierreCerrado = CBool(dt.Rows(0).Item("Cerrado"))
                Me.mblnCierreContabilizado = CBool(dt.Rows(0).Item("Contabilizado"))

                Me.ULblPropuestaCorrecta.Text = CStr(IIf(CBool(dt.Rows(0).Item("PropuestaCorrecta")), "SI", "NO"))
                Me.ULblCerrado.Text = CStr(IIf(CBool(dt.Rows(0).Item("Cerrado")), "SI", "NO"))
                Me.ULblContabilizado.Text = CStr(IIf(CBool(dt.Rows(0).Item("Contabilizado")), "SI", "NO"))
            Else
                mblnPropuestaCorrecta = False
                mblnCierreCerrado = False
                mblnCierreContabilizado = False

                Me.ULblPropuestaCorrecta.Text = "NO"
                Me.ULblCerrado.Text = "NO"
                Me.ULblContabilizado.Text = "NO"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Leaving the year empty also empties the period and its date. The status labels are always
    ''' cleared, while the flags keep the values last read.
    ''' </summary>
    Private Sub AdvEjercicio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvEjercicio.Validated
        If Length(Me.AdvEjercicio.Text) = 0 Then
            Me.AdvPeriodo.Text = String.Empty
            Me.ULblPeriodo.Text = String.Empty
        End If

        Me.ULblPropuestaCorrecta.Text = String.Empty
        Me.ULblCerrado.Text = String.Empty
        Me.ULblContabilizado.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Takes EjercicioCerrado from the first selected row and expects at least one row to be
    ''' present.
    ''' </summary>
    Private Sub AdvEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvEjercicio.SelectionChanged
        mblnEjercicioCerrado = CBool(e.Selected.Rows(0).Item("EjercicioCerrado"))
    End Sub

    Private Sub AdvFamilia_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFamilia.SelectionChanged
        ' Selecting a family fills in its type from the same row.
        Me.AdvTipo.Text = CStr(e.Selected.Rows(0).Item("IDTipo"))
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' Limits the family lookup to the type already chosen, if any.
        If Length(Me.AdvTipo.Text) > 0 Then e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
    End Sub

    Private Sub AdvPeriodo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPeriodo.SetPredefinedFilter
        ' Limits the period lookup to the chosen year, if any.
        If Length(Me.AdvEjercicio.Text) > 0 Then e.Filter.Add("IDEjercicio", FilterOperator.Equal, Me.AdvEjercicio.Text, FilterType.String)
    End Sub

    ''' <summary>
    ''' Ignores an empty selection. With year and period filled, a period without FechaHasta is
    ''' rejected only when the closing parameter is on. Otherwise SituacionCierre reads the state
    ''' for the selected IDMesCierre. Commands are re-evaluated either way, so after a rejection
    ''' they follow the flags left by the previous read.
    ''' </summary>
    Private Sub AdvPeriodo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPeriodo.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count <= 0 Then Exit Sub
        If Length(Me.AdvEjercicio.Text) > 0 AndAlso Length(Me.AdvPeriodo.Text) > 0 Then
            If Length(e.Selected.Rows(0).Item("FechaHasta")) = 0 AndAlso mblnCierreInv Then
                ExpertisApp.GenerateMessage("El Período seleccionado no es válido. La Fecha de Cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.AdvPeriodo.Focus()
            Else
                SituacionCierre(Me.AdvEjercicio.Text, CInt(e.Selected.Rows(0).Item("IDMesCierre")))
            End If
        End If
        ActiveExecuteActions()
    End Sub

    ''' <summary>
    ''' Changing the type clears any family already chosen, so the family field does not keep a
    ''' value picked under another type.
    ''' </summary>
    Private Sub AdvTipo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipo.SelectionChanged
        If Length(Me.AdvFamilia.Text) = 0 Then Exit Sub
        Me.AdvFamilia.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Rewrites the label as the date alone. CStr of a Date whose time is midnight gives only the
    ''' date part, so a text that carried a time is shown without it. A non-empty text that CDate
    ''' cannot parse raises an error here.
    ''' </summary>
    Private Sub ULblPeriodo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ULblPeriodo.TextChanged
        If Me.ULblPeriodo.Text.Length > 0 Then
            Dim d As Date = CDate(Me.ULblPeriodo.Text)
            ULblPeriodo.Text = CStr(d.Date)
        End If
    End Sub

#End Region


End Class
