' Records a production report (parte) against a manufacturing order: good, rejected and doubtful
' quantities, date, operator and movement type, plus a materials grid holding the quantity to
' consume for each component. Load wires the form actions, hides the record buttons, reads
' parameters and lookups, and applies the second-unit setting. Each navigation then runs a fixed
' reset sequence that zeroes the grid quantities and clears lot, serial and rejection state, so
' nothing carries over from the previous order. Changes to the good, rejected or doubtful
' quantities can open the finished-product lot or serial dialog and recompute QDescontar for every
' component through ActualizarQDescontar. Component lot breakdowns live in the shared
' mLotesComponente collection, keyed by IDOrdenEstructura.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.DAConfig
Imports Cyrinex.Expertis.Engine.TransactionalAttribute
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.SimpleMnto
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.Functions
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Expertis.Business.Bodega


''' <summary>
''' Maintenance form over one order row (CurrentRow); the materials grid grxMateriales holds that
''' order's structure lines.
''' </summary>
Public Class MntCtlProdOFCompleta
    Inherits SimpleMnto
    ''' <summary>
    ''' DataView of the enumofEstado values, sorted by Value so that DataView.Find in
    ''' CargarValoresDinamicos can look up a state code by its sort key.
    ''' </summary>
    Private mEstados As DataView

    ''' <summary>
    ''' Lot breakdown of the finished product. LoteArticulo creates it lazily, and it survives
    ''' repeated dialog openings until InicializarDatos clears it on navigation.
    ''' </summary>
    Private mLoteArticulo As Lote
    ''' <summary>
    ''' Serial-number breakdown of the finished product, rebuilt from scratch on every LoteArticulo
    ''' call for serial-managed articles.
    ''' </summary>
    Private mSerieArticulo As NSerie
    'Atributos frmOFCompleta en mnto
    Private WithEvents mLotesComponente As LoteStockableUserDialog

    ''' <summary>
    ''' Declared WithEvents so mSerieComponente_ShowLotesDialog can stamp the chosen movement type
    ''' when the dialog opens.
    ''' </summary>
    Private WithEvents mSerieComponente As NSerieStockableUserDialog

    ''' <summary>
    ''' A single lot dialog and a single serial dialog serve every component row; entries are told
    ''' apart by the IDOrdenEstructura key passed to ShowDialog.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        mLotesComponente = New LoteStockableUserDialog
        mLotesComponente.MostrarDesglosePrecintas = True
        ' DataSchema maps the dialog's fields to grid column names, so renaming IDComponente,
        ' QDescontar or QDescontar2 in the grid breaks the lot dialog.
        mLotesComponente.DataSchema.IDArticulo = "IDComponente"
        mLotesComponente.DataSchema.Cantidad = "QDescontar"
        mLotesComponente.DataSchema.Cantidad2 = "QDescontar2"
        mLotesComponente.DataSource = Me.grxMateriales
        mLotesComponente.ClaseMovimiento = ClaseMovimiento.Salida

        ' These defaults match the non-negative branch of grxMateriales_ColumnButtonClick, which
        ' sets them again on each click because its negative branch changes them.
        mSerieComponente = New NSerieStockableUserDialog
        mSerieComponente.ClaseMovimiento = ClaseMovimiento.Salida
        mSerieComponente.DataSource = Me.grxMateriales
        mSerieComponente.DataSchema.IDArticulo = "IDComponente"
        mSerieComponente.DataSchema.Cantidad = "QDescontar"
        mSerieComponente.UsarColumnaSeleccion = True
        mSerieComponente.ValorPorDefectoSeleccionEstado = "4"
        mSerieComponente.Filtro.Add(New BooleanFilterItem("Disponible", True))
        mSerieComponente.ModoRecuentoSalidas = ModoRecuentoSalidas.PrecintasDisponibles
    End Sub

    'Fin Atributos frmOFCompleta en mnto

    Private mRechazadas As DataTable
    ''' <summary>
    ''' Rejected and doubtful rows come back from their dialogs and are handed back in on the next
    ''' opening so earlier entries can be edited. Their sums feed ntbRechazadas and ntbDudosas.
    ''' </summary>
    Private mDudosas As DataTable

    ''' <summary>
    ''' Only the first row is used, for the operator code and description. It starts as the
    ''' operators linked to the logged-in user and is replaced by any selection in AdvOperario.
    ''' </summary>
    Private mOperario As DataTable
    ''' <summary>
    ''' Global second-unit parameter read in LoadERPData.
    ''' </summary>
    Protected mblnStkDobleUnidad As Boolean
    ''' <summary>
    ''' Read in LoadData and consulted only by EsArticuloVino.
    ''' </summary>
    Protected mGestionBodega As Boolean

#Region " Botonera "
    ''' <summary>
    ''' Only existing orders are edited here, so adding, duplicating and deleting records are
    ''' hidden.
    ''' </summary>
    Private Sub LoadButtons()
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
#End Region

#Region " Operaciones "
    ''' <summary>
    ''' Each caption maps to a procedure of this form run from the actions menu.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Actualizar OF. completa", New UI.ActionProcedure(AddressOf ActualizarOFCompleta))
        Me.FormActions.Add("Actualizar cantidad a descontar", New UI.ActionProcedure(AddressOf ActualizarQDescontar))
        Me.FormActions.Add("Reimprimir etiquetas", New UI.ActionProcedure(AddressOf ImprimirEtiquetas))
        Me.FormActions.Add("Ver Movimientos de Stocks Asociados a la Orden", New UI.ActionProcedure(AddressOf AccionVerMovimientosAsociados))
    End Sub

    ''' <summary>
    ''' Does nothing when there is no order number. An open instance of the target form is closed
    ''' first so it reopens filtered by the current NOrden.
    ''' </summary>
    Private Sub AccionVerMovimientosAsociados()
        If Length(Me.TxtNOrden.Text) > 0 Then
            Dim ParameterValues As New Hashtable
            ParameterValues("NOrden") = Me.TxtNOrden.Text
            Dim cForm As String = "CIOFCTRLE"
            If ExpertisApp.IsFormOpen(cForm) Then
                ExpertisApp.CloseForm(cForm)
            End If
            ExpertisApp.OpenForm(cForm, Nothing, ParameterValues, Nothing)
        End If
    End Sub
#End Region

#Region " Carga de datos "
    ''' <summary>
    ''' Loads parameters and lookup data once per form load; per-record values are set later in
    ''' CargarValoresDinamicos.
    ''' </summary>
    Private Sub LoadData()
        Dim dtStockTipoMov As DataTable
        Dim tm As New Business.Negocio.TipoMovimiento

        Dim p As New Parametro()
        mGestionBodega = p.GestionBodegas()
        mEstados = EnumData.EnumView("enumofEstado")
        mEstados.Sort = "Value"
        ' The movement-type combo offers only the types flagged as Consumo.
        dtStockTipoMov = tm.Filter(New BooleanFilterItem("Consumo", True))
        Me.cboTipoMovimiento.DataSource = dtStockTipoMov
        ' When the user has no linked operator the table is empty, and ActualizarOperario leaves
        ' the operator controls as they are.
        Me.mOperario = New Operario().Filter(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))

        Me.LoadGridDefaultValues()
    End Sub

    ''' <summary>
    ''' Rows added in the grid start with numeric quantities and NoDescontar False, so the
    ''' ActualizarQDescontar formula and the NoDescontar checks have values to work with.
    ''' </summary>
    Private Sub LoadGridDefaultValues()
        Me.grxMateriales.Columns("Cantidad").DefaultValue = 0
        Me.grxMateriales.Columns("Merma").DefaultValue = 0
        Me.grxMateriales.Columns("QDescontar").DefaultValue = 0
        Me.grxMateriales.Columns("QDescontar2").DefaultValue = 0
        Me.grxMateriales.Columns("NoDescontar").DefaultValue = False
    End Sub
#End Region

#Region " Metodos del formulario "
    ''' <summary>
    ''' Resets the report inputs for the newly navigated order; none of the values entered for the
    ''' previous order are kept.
    ''' </summary>
    Private Sub CargarValoresDinamicos()
        Dim pos As Integer
        ' Find returns -1 when the state code is not in the enum view, and the state text is then
        ' left unchanged.
        pos = Me.mEstados.Find(Me.CurrentRow("Estado"))
        If pos >= 0 Then
            Me.txtEstado.Text = mEstados.Item(pos).Row!Text
        End If
        ' The movement type falls back to consumption on every navigation, whatever was chosen
        ' before.
        Me.cboTipoMovimiento.Value = CInt(enumTipoMovimiento.Consumo_LoteFabricacion)
        Me.ClbFechaProd.Value = Today.Date
        Me.ntbBuenas.Value = 0
        ' The second-unit field is hidden first and shown only when AplicarSegundaUnidad returns
        ' True for this article, so the per-article result overrides the global setting applied by
        ' SettingDobleUnidad.
        Me.lblBuenas2Ud.Visible = False
        Me.ntbBuenas2UD.Visible = False
        If Length(Me.CurrentRow("IDArticulo")) > 0 Then
            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ProcesoComunes.AplicarSegundaUnidad, CType(Me.CurrentRow("IDArticulo"), String)) Then
                Me.ntbBuenas2UD.Value = 0
                Me.lblBuenas2Ud.Visible = True
                Me.ntbBuenas2UD.Visible = True
            End If

        End If

        Me.ntbRechazadas.Value = 0
        Me.ntbDudosas.Value = 0
        Me.NtbPiezasCaja.Value = 0

        Me.ChkGenerarEtiquetas.Checked = False
        ' Lot management wins when an article has both flags. Image 0 marks lots and image 3
        ' serials, the same icons grxMateriales_EditingCell uses.
        If CBool(Nz(Me.CurrentRow("GestionStockPorLotes"), False)) Then
            Me.cmdLoteSerieArticulo.Visible = True
            Me.cmdLoteSerieArticulo.ImageIndex = 0
        ElseIf CBool(Nz(Me.CurrentRow("NSerieObligatorio"), False)) Then
            Me.cmdLoteSerieArticulo.Visible = True
            Me.cmdLoteSerieArticulo.ImageIndex = 3
        Else
            Me.cmdLoteSerieArticulo.Visible = False
        End If

        ' Material rows added by the user inherit the current order's IDOrden and NOrden.
        Me.grxMateriales.Columns("IDOrden").DefaultValue = Me.CurrentRow("IDOrden")
        Me.grxMateriales.Columns("NOrden").DefaultValue = Me.CurrentRow("NOrden")

        Dim dt As DataTable
        ' Pieces per box come from the first packaging row for this order; with no row the field
        ' stays at the 0 set above.
        dt = (New DataEngine).Filter(viewName:="vRptCantidadEtiquetasEmpaquetado", dataFilter:=New FilterItem("IDOrden", FilterOperator.Equal, Me.CurrentRow("IDOrden")))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Me.NtbPiezasCaja.Value = dt.Rows(0).Item("QEmbalaje")
        End If
    End Sub

    ''' <summary>
    ''' Pending quantity is to-manufacture minus manufactured, clamped at zero. For example, 100 and
    ''' 40 give 60, shown in red; 100 and 120 give 0, shown in the normal text colour.
    ''' </summary>
    Private Function CantidadPendiente() As Double
        If Me.ntbQFabricar.Value - Me.ntbQFabricada.Value >= 0 Then
            Me.ntbQPendiente.Value = Me.ntbQFabricar.Value - Me.ntbQFabricada.Value
        Else
            Me.ntbQPendiente.Value = 0
        End If
        If Me.ntbQPendiente.Value <> 0 Then
            Me.ntbQPendiente.ForeColor = Color.Red
        Else
            Me.ntbQPendiente.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        Return (CDbl(Me.ntbQPendiente.Value))
    End Function

    ''' <summary>
    ''' Orders that are Cerrada or OFFabricada have their report inputs locked, and the lot,
    ''' rejection and doubtful buttons disabled.
    ''' </summary>
    Private Sub EstadoControles()
        Dim isTerminada As Boolean
        isTerminada = (Me.CurrentRow("Estado") = enumofEstado.Cerrada Or Me.CurrentRow("Estado") = enumofEstado.OFFabricada)
        Me.ntbBuenas.ReadOnly = isTerminada
        Me.ntbBuenas2UD.ReadOnly = isTerminada
        Me.ClbFechaProd.ReadOnly = isTerminada
        Me.AdvOperario.ReadOnly = isTerminada
        Me.cboTipoMovimiento.ReadOnly = isTerminada
        Me.ChkGenerarEtiquetas.Enabled = Not isTerminada
        Me.NtbPiezasCaja.ReadOnly = isTerminada
        Me.cmdLoteSerieArticulo.Enabled = Not isTerminada
        Me.cmdRechazadas.Enabled = Not isTerminada
        Me.cmdDudosas.Enabled = Not isTerminada

    End Sub

    ''' <summary>
    ''' Drops every per-order breakdown so lots, serials and rejections of the previous order are
    ''' never posted against this one.
    ''' </summary>
    Private Sub InicializarDatos()
        Me.mLoteArticulo = Nothing
        Me.mRechazadas = Nothing
        Me.mDudosas = Nothing
        Me.mLotesComponente.LoteCollection.Clear()
        Me.mSerieComponente.SerieCollection.Clear()

        ' Runs last in Navigated. Setting ntbBuenas to 0 in CargarValoresDinamicos can raise
        ' ValueChanged, which sets Modified; clearing it here keeps ntbBuenas_Validating from
        ' treating navigation as a user edit.
        Me.ntbBuenas.Modified = False
    End Sub
#End Region

    ''' <summary>
    ''' Recomputes QDescontar for every row as Cantidad times (good + rejected + doubtful) times (1
    ''' + Merma/100). For example, Cantidad 2, 10 good, 1 rejected, 1 doubtful and Merma 5 gives 2 ×
    ''' 12 × 1.05 = 25.2.
    ''' </summary>
    Private Sub ActualizarQDescontar()
        If Me.grxMateriales.RecordCount > 0 Then
            ' The whole component lot collection is emptied first, so only rows that
            ' ActualizarLotesMaterialQDescontar re-adds keep a breakdown. Serial selections are
            ' not touched, and QDescontar2 is not recomputed.
            Me.mLotesComponente.LoteCollection.Clear()

            Dim dt As DataTable

            dt = CType(Me.grxMateriales.DataSource, DataTable)
            For Each dr As DataRow In dt.Rows
                dr("QDescontar") = dr("Cantidad") * (Me.ntbBuenas.Value + Me.ntbRechazadas.Value + Me.ntbDudosas.Value) * (1 + dr("Merma") / 100)
                Me.ActualizarLotesMaterialQDescontar(dr)
            Next

            ' Pushes the recomputed grid values through the base form's update.
            Me.UpdateData()
        End If
    End Sub

    ''' <summary>
    ''' Acts only for lot-managed rows with both Lote and Ubicacion filled in. It replaces that
    ''' row's entry, keyed by IDOrdenEstructura, with a fresh Lote for the whole QDescontar.
    ''' </summary>
    Protected Overridable Sub ActualizarLotesMaterialQDescontar(ByVal material As DataRow)
        If CBool(material("GestionStockPorLotes")) AndAlso Length(material("Lote")) > 0 AndAlso Length(material("Ubicacion")) > 0 Then
            Me.mLotesComponente.LoteCollection.RemoveAt(material("IDOrdenEstructura"))
            Dim mLote As New Lote(material("IDComponente"), material("IDAlmacen"))
            mLote.Cantidad = CDbl(material("QDescontar"))
            mLote.TipoMovimiento = enumTipoMovimiento.Consumo_LoteFabricacion

            ' The lot and location values are quoted to build the DataTable.Select expression.
            ' When no row matches, the Lote is added carrying only its total Cantidad.
            Dim drLote() As DataRow = mLote.DataTable.Select("Lote = " & Quoted(CStr(material("Lote"))) & " AND Ubicacion = " & Quoted(CStr(material("Ubicacion"))))
            If drLote.Length > 0 Then
                drLote(0)!Cantidad = material("QDescontar")
            End If
            Me.mLotesComponente.LoteCollection.Add(mLote, material("IDOrdenEstructura"))
        End If
    End Sub

    ''' <summary>
    ''' Zeroes both quantities to consume on every row during navigation, so the previous order's
    ''' values are never reused, and saves through UpdateData.
    ''' </summary>
    Private Function InicializarQDescontar() As Long
        If Me.grxMateriales.RecordCount > 0 Then
            Dim dt As DataTable

            dt = CType(Me.grxMateriales.DataSource, DataTable)
            For Each dr As DataRow In dt.Rows
                dr("QDescontar") = 0
                dr("QDescontar2") = 0
            Next
            Me.UpdateData()
        End If
    End Function

    ''' <summary>
    ''' Opens the finished-product entry dialog matching the article: lots when GestionStockPorLotes
    ''' is set, serial numbers when NSerieObligatorio is set, nothing otherwise.
    ''' </summary>
    Private Sub LoteArticulo()
        If Not Me.CurrentRow Is Nothing Then
            If CBool(Me.CurrentRow("GestionStockPorLotes")) Then
                ' An existing breakdown is reused, and only its quantities are refreshed from the
                ' good-pieces fields.
                If mLoteArticulo Is Nothing Then
                    mLoteArticulo = New Lote(Me.CurrentRow("IDArticulo"), Me.CurrentRow("IDAlmacen"))
                    mLoteArticulo.TipoMovimiento = enumTipoMovimiento.Entrada_Produccion
                    mLoteArticulo.IDDocumento = Me.CurrentRow("IDOrden")
                    mLoteArticulo.Documento = Me.CurrentRow("NOrden")
                End If
                mLoteArticulo.Cantidad = CType(Me.ntbBuenas.Value, Double)
                If Me.ntbBuenas2UD.Visible Then mLoteArticulo.Cantidad2 = Me.ntbBuenas2UD.Value

                Dim mLoteUserDialog As New LoteStockableUserDialog
                mLoteUserDialog.MostrarDesglosePrecintas = True
                mLoteUserDialog.ClaseMovimiento = ClaseMovimiento.Entrada
                ' The default lot is the row's Lote column when present and non-empty; otherwise
                ' it is the order number. The location default applies only when IDUbicacion is
                ' present and non-empty.
                If Me.CurrentRow.Table.Columns.Contains("Lote") AndAlso Length(Me.CurrentRow("Lote")) > 0 Then
                    mLoteUserDialog.ValorPorDefectoLote = CStr(Me.CurrentRow("Lote"))
                Else
                    mLoteUserDialog.ValorPorDefectoLote = CStr(Me.CurrentRow("NOrden"))
                End If
                If Me.CurrentRow.Table.Columns.Contains("IDUbicacion") AndAlso Length(Me.CurrentRow("IDUbicacion")) > 0 Then
                    mLoteUserDialog.ValorPorDefectoUbicacion = CStr(Me.CurrentRow("IDUbicacion"))
                End If
                mLoteUserDialog.ValorPorDefectoCantidad = CType(Me.ntbBuenas.Value, Double)
                If Me.ntbBuenas2UD.Visible Then mLoteUserDialog.ValorPorDefectoCantidad2 = CType(Me.ntbBuenas2UD.Value, Double)
                mLoteUserDialog.Text = "Entrada de producto terminado"
                mLoteUserDialog.ShowDialog(mLoteArticulo)
            ElseIf CBool(Me.CurrentRow("NSerieObligatorio")) Then
                ' Damos de alta un Número de Serie
                Dim filtro As New Filter
                filtro.Add(New BooleanFilterItem("Disponible", True))
                ' Serial candidates are limited to those flagged Disponible.
                Me.mSerieArticulo = New NSerie(Me.CurrentRow("IDArticulo"), Me.CurrentRow("IDAlmacen"), filtro, True)
                Me.mSerieArticulo.IDDocumento = Me.CurrentRow("IDOrden")
                Me.mSerieArticulo.Documento = Me.CurrentRow("NOrden")
                Me.mSerieArticulo.Cantidad = CType(Me.ntbBuenas.Value, Double)

                Dim mNSerieUserDialog As New NSerieStockableUserDialogIN
                ' The sign of the good quantity decides the direction. Zero or more posts a
                ' production entry; a negative value becomes a consumption exit with the selection
                ' column on, so existing serials are picked for removal.
                If Me.mSerieArticulo.Cantidad >= 0 Then
                    Me.mSerieArticulo.TipoMovimiento = enumTipoMovimiento.Entrada_Produccion
                    mNSerieUserDialog.ClaseMovimiento = ClaseMovimiento.Entrada
                    mNSerieUserDialog.ValorPorDefectoSeleccionEstado = "0"
                    mNSerieUserDialog.UsarColumnaSeleccion = False
                Else
                    Me.mSerieArticulo.TipoMovimiento = enumTipoMovimiento.Consumo_LoteFabricacion
                    mNSerieUserDialog.ClaseMovimiento = ClaseMovimiento.Salida
                    mNSerieUserDialog.ValorPorDefectoSeleccionEstado = "5"
                    mNSerieUserDialog.UsarColumnaSeleccion = True
                End If
                mNSerieUserDialog.Text = "Entrada de producto terminado"
                ' The operator is passed to the serial dialog only when one has been chosen.
                If Length(AdvOperario.Value) > 0 Then
                    mNSerieUserDialog.IDOperario = AdvOperario.Value
                End If
                mNSerieUserDialog.ShowDialog(Me.mSerieArticulo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Displays the first operator row. A row with an empty code blanks both fields, and a missing
    ''' or empty table leaves them untouched.
    ''' </summary>
    Private Sub ActualizarOperario()
        If Not Me.mOperario Is Nothing AndAlso Me.mOperario.Rows.Count > 0 Then
            If Length(Me.mOperario.Rows(0)("IDOperario")) > 0 Then
                Me.AdvOperario.Text = Me.mOperario.Rows(0)("IDOperario")
                Me.ulDescOperario.Text = Me.mOperario.Rows(0)("DescOperario")
            Else
                Me.AdvOperario.Text = String.Empty
                Me.ulDescOperario.Text = String.Empty
            End If
        End If
    End Sub


    ''' <summary>
    ''' The selection dialog starts with the current pieces per box. On OK the possibly edited value
    ''' is written back before printing, so each selected control row prints with it.
    ''' </summary>
    Private Sub ImprimirEtiquetas()
        Dim frmOFC As New frmSeleccionOFControl
        Dim oRows() As Janus.Windows.GridEX.GridEXRow

        frmOFC.PiezasPorCaja = CInt(Me.NtbPiezasCaja.Value)

        If frmOFC.ShowDialog(Me.CurrentRow) = Windows.Forms.DialogResult.OK Then
            oRows = frmOFC.SelectedRows
            Me.NtbPiezasCaja.Value = frmOFC.PiezasPorCaja

            For Each oRow As Janus.Windows.GridEX.GridEXRow In oRows
                ImprimirEtiquetas(CType(oRow.DataRow, DataRowView).Row)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Prints labels for one control row, using its QBuena count and the current pieces-per-box
    ''' value with the ETIEMP label.
    ''' </summary>
    Private Sub ImprimirEtiquetas(ByVal OFControl As DataRow)
        Dim mImpresora As New Impresora(OFControl("IDOFControl"))

        'Mostramos el Numero de Piezas buenas que se de debería imprimir
        'y la cantidad por caja
        mImpresora.PiezasBuenas = CInt(OFControl("QBuena"))
        'Suponemos el máximo de piezas por caja (que se ha introducido)
        mImpresora.PiezasCaja = CInt(Me.NtbPiezasCaja.Value)

        mImpresora.ImprimirEtiquetas("ETIEMP")
    End Sub

    ''' <summary>
    ''' Rejects a report date earlier than the order's FechaInicio. A date earlier than the
    ''' article/warehouse's last inventory only needs confirmation, because movements before it do
    ''' not affect stock. Either refusal resets the date to today and returns False.
    ''' </summary>
    Private Function ComprobarFechaProduccion() As Boolean
        Dim [of] As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion

        Dim dt, dt2 As DataTable
        Dim filtro As Filter

        dt = [of].SelOnPrimaryKey(Me.CurrentRow("IDOrden"))

        ' The Validated handler discards the return value; resetting the date is the effect that
        ' lasts.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If Me.ClbFechaProd.Value < dt.Rows(0).Item("FechaInicio") Then
                ExpertisApp.GenerateMessage("La fecha del Parte no puede ser menor que la fecha de inicio de la orden de fabricación.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                Me.ClbFechaProd.Value = Today.Date
                Return False
            Else
                filtro = New Filter
                filtro.Add("IDArticulo", FilterOperator.Equal, Me.CurrentRow("IDArticulo"))
                filtro.Add("IDAlmacen", FilterOperator.Equal, Me.CurrentRow("IDAlmacen"))
                dt2 = New ArticuloAlmacen().Filter(filtro)
                If Not dt2 Is Nothing AndAlso dt2.Rows.Count > 0 Then
                    If Length(dt2.Rows(0).Item("FechaUltimoInventario")) > 0 Then
                        If Me.ClbFechaProd.Value < dt2.Rows(0).Item("FechaUltimoInventario") Then
                            If ExpertisApp.GenerateMessage("La fecha introducida es inferior a la fecha del último inventario en el artículo/almacén de esta orden por lo que los movimientos que se generen no afectarán al stock.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = Windows.Forms.DialogResult.No Then
                                Me.ClbFechaProd.Value = Today.Date
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True and warns only when bodega management is on, the BODEGA symbol is compiled in
    ''' and BdgVino reports the article as a wine; otherwise the function's default False is
    ''' returned.
    ''' </summary>
    Private Function EsArticuloVino() As Boolean
        If mGestionBodega Then
            If Length(Me.CurrentRow("IDArticulo")) > 0 Then
#If BODEGA Then
                If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.EsArticuloVino, CType(Me.CurrentRow("IDArticulo"), String)) Then
                    EsArticuloVino = True
                    ExpertisApp.GenerateMessage("El Artículo {0} es de Bodega.{1} Realice su entrada mediante Operaciones de Bodega.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Me.CurrentRow("IDArticulo"), vbNewLine)
                End If
#End If
            End If
        End If
    End Function

    ''' <summary>
    ''' After the base refresh reloads the data, the operator fields are repainted from mOperario.
    ''' </summary>
    Protected Overrides Sub RefreshData(Optional ByVal Action As DataProviderActions = DataProviderActions.All, Optional ByVal EnableEditEvents As Boolean = True)
        MyBase.RefreshData(Action, EnableEditEvents)
        Me.ActualizarOperario()
    End Sub

    Private Sub MntCtlProdOFCompleta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Designer-time loads skip the data access. Actions and buttons are set up before LoadData
        ' and LoadERPData read parameters.
        If (Not Me.DesignMode) Then
            Me.LoadFormActions()
            Me.LoadButtons()
            Me.LoadData()
            Me.LoadERPData()
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the grid quantities are zeroed, the inputs reset, pending quantity and
    ''' lock state computed from the new row, and per-order state with the Modified flag cleared
    ''' last.
    ''' </summary>
    Private Sub MntCtlProdOFCompleta_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.InicializarQDescontar()
        Me.CargarValoresDinamicos()
        Me.CantidadPendiente()
        Me.EstadoControles()
        Me.InicializarDatos()
    End Sub

    ''' <summary>
    ''' The order search hides orders that are already fabricated or closed.
    ''' </summary>
    Private Sub MntCtlProdOFCompleta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        Dim f As New Filter(FilterUnionOperator.And)

        f.Add("Estado", FilterOperator.NotEqual, enumofEstado.OFFabricada)
        f.Add("Estado", FilterOperator.NotEqual, enumofEstado.Cerrada)
        e.Filter.Add(f)
    End Sub

#Region " eventos de la rejilla "

    ''' <summary>
    ''' For lot-managed rows the edited QDescontar and QDescontar2 are copied into the DataRow
    ''' before the lot entry is rebuilt, so the breakdown follows manual edits. Serial rows are left
    ''' as they are.
    ''' </summary>
    Private Sub grxMateriales_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxMateriales.CellUpdated
        Dim dr As DataRow
        Select Case e.Column.Key
            Case "QDescontar", "QDescontar2"
                If Not Me.grxMateriales.Row = -1 Then
                    dr = CType(Me.grxMateriales.GetRow.DataRow.row, DataRow)
                    If CBool(Nz(dr("GestionStockPorLotes"), False)) Then
                        dr("QDescontar") = Me.grxMateriales.GetValue("QDescontar")
                        dr("QDescontar2") = Me.grxMateriales.GetValue("QDescontar2")

                        Me.ActualizarLotesMaterialQDescontar(dr)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' QDescontar shows a browse button only for lot or serial components not marked NoDescontar.
    ''' Editing QDescontar2 is cancelled when the component has no second internal unit.
    ''' </summary>
    Private Sub grxMateriales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxMateriales.EditingCell
        Select Case e.Column.Key
            Case "QDescontar"
                If Not Me.grxMateriales.GetValue("NoDescontar") AndAlso (Me.grxMateriales.GetValue("GestionStockPorLotes") OrElse Me.grxMateriales.GetValue("NSerieObligatorio")) Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.BrowseButton
                    If Me.grxMateriales.GetValue("GestionStockPorLotes") Then _
                        e.Column.ButtonImage = Me.iconos.Images(0)

                    If Me.grxMateriales.GetValue("NSerieObligatorio") Then _
                        e.Column.ButtonImage = Me.iconos.Images(3)
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Case "QDescontar2"
                If Me.grxMateriales.GetValue("IDUdInterna2") Is System.DBNull.Value Then e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Lot components open the shared lot dialog keyed by IDOrdenEstructura. Serial components have
    ''' the shared serial dialog reconfigured by the sign of QDescontar on each click.
    ''' </summary>
    Private Sub grxMateriales_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxMateriales.ColumnButtonClick
        Select Case e.Column.Key
            Case "QDescontar"
                If Me.grxMateriales.Value("GestionStockPorLotes") Then
                    mLotesComponente.Text = "Descuento de materiales - " & Me.cboTipoMovimiento.Text
                    Me.mLotesComponente.ShowDialog(Me.grxMateriales.Value("IDOrdenEstructura"))
                ElseIf Me.grxMateriales.Value("NSerieObligatorio") Then
                    mSerieComponente.Text = "Descuento de materiales - " & Me.cboTipoMovimiento.Text
                    ' Zero or more is an exit chosen from Disponible serials in the warehouse. A
                    ' negative value is an entry chosen from serials flagged Baja in any
                    ' warehouse.
                    If Me.grxMateriales.Value("QDescontar") >= 0 Then
                        Me.mSerieComponente.ClaseMovimiento = ClaseMovimiento.Salida
                        Me.mSerieComponente.ValorPorDefectoSeleccionEstado = "4"
                        Me.mSerieComponente.Filtro.Clear()
                        Me.mSerieComponente.Filtro.Add(New BooleanFilterItem("Disponible", True))
                        Me.mSerieComponente.ModoRecuentoSalidas = ModoRecuentoSalidas.PrecintasDisponibles
                        Me.mSerieComponente.FiltroPorAlmacen = True
                        Me.mSerieComponente.UsarColumnaSeleccion = True
                    Else
                        Me.mSerieComponente.ClaseMovimiento = ClaseMovimiento.Entrada
                        Me.mSerieComponente.ValorPorDefectoSeleccionEstado = "0"
                        Me.mSerieComponente.Filtro.Clear()
                        Me.mSerieComponente.Filtro.Add(New BooleanFilterItem("Baja", True))
                        Me.mSerieComponente.ModoRecuentoSalidas = ModoRecuentoSalidas.PrecintasTotales
                        Me.mSerieComponente.FiltroPorAlmacen = False
                        Me.mSerieComponente.UsarColumnaSeleccion = True
                    End If
                    Me.mSerieComponente.ShowDialog(Me.grxMateriales.Value("IDOrdenEstructura"))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rows marked NoDescontar get the NoDescontar format style.
    ''' </summary>
    Private Sub grxMateriales_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxMateriales.FormattingRow
        If CBool(e.Row.Cells("NoDescontar").Value) Then _
                e.Row.RowStyle = Me.grxMateriales.FormatStyles("NoDescontar")
    End Sub

    ''' <summary>
    ''' Reads the second-unit parameter before applying it to the grid and header.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim p As New Parametro
        Me.mblnStkDobleUnidad = p.GestionDobleUnidad
        Me.SettingDobleUnidad()
    End Sub

    ''' <summary>
    ''' Applies only when the grid has a QDescontar2 column; CargarValoresDinamicos later decides
    ''' the header field per article.
    ''' </summary>
    Protected Overridable Sub SettingDobleUnidad()
        If Me.grxMateriales.Columns.Contains("QDescontar2") Then ' QDescontar2.Visible es un parametro de instanciacion ...
            Me.grxMateriales.Columns("QDescontar2").Visible = Me.mblnStkDobleUnidad
            Me.ntbBuenas2UD.Visible = Me.mblnStkDobleUnidad
            Me.lblBuenas2Ud.Visible = Me.mblnStkDobleUnidad
        End If
    End Sub

    ''' <summary>
    ''' Phantom articles are excluded from the component search.
    ''' </summary>
    Private Sub grxMateriales_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grxMateriales.AdvSearchSetPredefinedFilter
        If e.Key = "IDComponente" Then
            e.Filter.Add(New BooleanFilterItem("Fantasma", False))
        End If

    End Sub

#End Region

#Region "Eventos"
    ''' <summary>
    ''' A selection from the operator search replaces mOperario and is displayed at once; clearing
    ''' the selection keeps the previous operator.
    ''' </summary>
    Private Sub AdvOperario_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperario.SelectionChanged
        If Not e.Selected Is Nothing Then
            Me.mOperario = e.Selected
            Me.ActualizarOperario()
        End If
    End Sub
    ''' <summary>
    ''' Flags user edits so that Validating prompts only after a real change.
    ''' </summary>
    Private Sub ntbBuenas_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntbBuenas.ValueChanged
        Me.ntbBuenas.Modified = True
    End Sub

    ''' <summary>
    ''' A negative quantity asks for confirmation. Yes opens the finished-product dialog and
    ''' recomputes the components; No resets the value to 0 and cancels, keeping focus in the field.
    ''' </summary>
    Private Sub ntbBuenas_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ntbBuenas.Validating
        If Me.ntbBuenas.Modified Then
            If Me.ntbBuenas.Value < 0 Then
                If ExpertisApp.GenerateMessage("La cantidad es negativa. ¿Desea Actualizar los componentes?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    Me.LoteArticulo()
                    If Me.grxMateriales.RecordCount > 0 Then
                        Me.ActualizarQDescontar()
                        Me.RetrieveData(DataProviderActions.All)
                    End If
                Else
                    Me.ntbBuenas.Value = 0
                    Me.ntbBuenas.Modified = False
                    e.Cancel = True
                End If
            End If
            ' Skipped after a cancel or a confirmed negative value. A value of zero or more opens
            ' the lot/serial dialog and offers to recompute the components.
            If Not e.Cancel AndAlso Me.ntbBuenas.Value >= 0 Then
                Me.LoteArticulo()
                If Me.grxMateriales.RecordCount > 0 Then
                    If ExpertisApp.GenerateMessage("¿Actualizar la lista de componentes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Me.Text) = Windows.Forms.DialogResult.Yes Then
                        Me.ActualizarQDescontar()
                        Me.RetrieveData(DataProviderActions.All)
                    End If
                End If
            End If
            ' The Modified flag is cleared only when validation succeeds, so a cancelled edit
            ' prompts again on the next exit.
            If Not e.Cancel Then
                Me.ntbBuenas.Modified = False
            End If
        End If
    End Sub

    Private Sub cmdLoteSerieArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoteSerieArticulo.Click
        Me.LoteArticulo()
    End Sub

    ''' <summary>
    ''' Sums QRechazada over the returned rows (0 when the dialog returns Nothing) and offers to
    ''' recompute the component quantities with the new total.
    ''' </summary>
    Private Sub cmdRechazadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRechazadas.Click
        Dim frmR As New FrmRechazosUnbound
        Dim drRechazo As DataRow
        Dim NumRechazadas As Double
        If frmR.ShowDialog(Me.mRechazadas, Me.CurrentRow("IDOrden")) = Windows.Forms.DialogResult.OK Then
            Me.mRechazadas = frmR.Data
            If Not Me.mRechazadas Is Nothing Then
                For Each drRechazo In Me.mRechazadas.Rows
                    NumRechazadas = NumRechazadas + drRechazo!QRechazada
                Next
            End If
            Me.ntbRechazadas.Value = NumRechazadas
            If Me.grxMateriales.RecordCount > 0 Then
                If ExpertisApp.GenerateMessage("¿Actualizar la lista de componentes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Me.Text) = Windows.Forms.DialogResult.Yes Then
                    Me.ActualizarQDescontar()
                    Me.RetrieveData(DataProviderActions.All)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the rejections button, summing QDudosa into the doubtful total.
    ''' </summary>
    Private Sub cmdDudosas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDudosas.Click
        Dim frmD As New frmDudosasUnbound
        Dim drDudosa As DataRow
        Dim NumDudosas As Double
        If frmD.ShowDialog(Me.mDudosas, Me.CurrentRow("IDOrden")) = Windows.Forms.DialogResult.OK Then
            Me.mDudosas = frmD.Data
            If Not Me.mDudosas Is Nothing Then
                For Each drDudosa In Me.mDudosas.Rows
                    NumDudosas = NumDudosas + drDudosa!QDudosa
                Next
            End If
            Me.ntbDudosas.Value = NumDudosas
            If Me.grxMateriales.RecordCount > 0 Then
                If ExpertisApp.GenerateMessage("¿Actualizar la lista de componentes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Me.Text) = Windows.Forms.DialogResult.Yes Then
                    Me.ActualizarQDescontar()
                    Me.RetrieveData(DataProviderActions.All)
                End If
            End If
        End If
    End Sub

    '''''''frmOFCompleta en mnto
    Private Sub ClbFechaProd_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaProd.Validated
        ' Date checks run after the date control is validated.
        Me.ComprobarFechaProduccion()
    End Sub


    ''' <summary>
    ''' Each component lot breakdown takes the movement type selected in the combo when its dialog
    ''' opens.
    ''' </summary>
    Private Sub mLotesComponente_ShowLotesDialog(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ShowDialogEventArgs) Handles mLotesComponente.ShowLotesDialog
        e.Desglose.TipoMovimiento = Me.cboTipoMovimiento.Value
    End Sub

    ''' <summary>
    ''' Serial breakdowns take the selected movement type in the same way.
    ''' </summary>
    Private Sub mSerieComponente_ShowLotesDialog(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ShowDialogEventArgs) Handles mSerieComponente.ShowLotesDialog
        e.Desglose.TipoMovimiento = Me.cboTipoMovimiento.Value
    End Sub

    ''' <summary>
    ''' Only operators flagged BonosProduccion can be picked.
    ''' </summary>
    Private Sub AdvOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvOperario.SetPredefinedFilter
        e.Filter.Add("BonosProduccion", FilterOperator.Equal, True)
    End Sub

#End Region
End Class
