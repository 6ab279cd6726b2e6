' Drives a point-of-sale till-count form: it keeps each tab's filters in step with the header's
' management centre, machine and dates, lists the closings for the chosen machine and day, and
' works out a summary of sales and cash movements against the counted balance. Syncing runs in
' order: the user confirms, the local connection parameters are checked, a closing is picked in a
' dialog, local delivery notes are copied by a background task, and the query is run again. The
' machine Guid in MIDMaquina, set by RecuperarIDMaquina, is shared by the config and sync actions,
' and MDblSaldoInicial is the fallback initial balance. Option Compare Text makes the tab-key and
' font-name string comparisons below case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.TPV

Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

#Region "Funciones Privadas"

#Region "Funciones para mostrar la Ventana de Configuración de Conexión Local"
    ''' <summary>
    ''' Opens the local connection dialog only when both a centre and a machine are chosen, and
    ''' passes it MIDMaquina, so RecuperarIDMaquina must already have run for the current machine.
    ''' Otherwise the dialog gets the previous or default Guid.
    ''' </summary>
    Protected Overridable Sub AccionConfigConexionLocal()
        Dim fConfConLocal As New frmConfigConexionLocal

        If (Length(Me.AdvCentroGestion.Value) > 0) Then
            If (Length(Me.CmbTPV.Text) > 0) Then
                fConfConLocal.CentroGestion = CStr(Me.AdvCentroGestion.Value)
                fConfConLocal.IDTPV = MIDMaquina
                Try
                    fConfConLocal.ShowDialog()
                Catch ex As Exception
                    Dim msg As String = ex.Message
                    ExpertisApp.GenerateMessage(msg)
                    fConfConLocal.Close()
                End Try
            End If
        End If
        ' Dispose runs on every path, including when the preconditions fail and the dialog is
        ' never shown.
        fConfConLocal.Dispose()
    End Sub
#End Region

#Region "Funciones para la sincronización con el servidor"
    Protected Overridable Sub AccionSincronizaConServidor()
        Dim FilMaquinaSincParam As ParametrosConexionLocalTPV.DataFilMaquinaSinc
        Dim ParamConexion As dataConexionLocalTPV
        Dim totalAlb As Integer

        If (Length(Me.AdvCentroGestion.Value) > 0) Then
            If (Length(Me.CmbTPV.Text) > 0) Then
                ' Closing 0 is passed here only to load the machine's connection parameters; the
                ' real closing is chosen later in ProcesoCopiaAlbaranes.
                FilMaquinaSincParam = New ParametrosConexionLocalTPV.DataFilMaquinaSinc(CStr(Me.AdvCentroGestion.Value), MIDMaquina, 0)
                ParamConexion = New ParametrosConexionLocalTPV().LoadParametrosMaquinaSincTPV(FilMaquinaSincParam)
                If ExpertisApp.GenerateMessage("¿Desea sincronizar los datos con el servidor?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The copy only starts once the stored connection parameters pass validation;
                    ' if they fail, the user is told to configure them first.
                    If ValidarParametrosConexionLocal(ParamConexion) Then
                        totalAlb = ProcesoCopiaAlbaranes()
                        ' Execute reruns the current tab's query so the grids show the notes just
                        ' copied to the server.
                        Me.Execute()
                        ExpertisApp.GenerateMessage("Se han copiado | Albaranes locales en el servidor.", MessageBoxButtons.OK, MessageBoxIcon.Information, totalAlb)
                    Else
                        ExpertisApp.GenerateMessage("Sincronización cancelada.|No prodrá sincronizar hasta que se configure la conexión local.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar una máquina / caja.")
            End If
        Else
            ExpertisApp.GenerateMessage("Debe de seleccionar el Centro Gestión.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the closing-selection dialog for the closing tab's machine and date. On OK it copies
    ''' that closing's local delivery notes through ExpertisApp.ExecuteTask and returns the count
    ''' the task reports; on cancel it returns 0.
    ''' </summary>
    Protected Overridable Function ProcesoCopiaAlbaranes() As Integer
        Dim fConfSinc As New frmSelCierreSincronizacion()
        Dim FilMaquinaSincParam As ParametrosConexionLocalTPV.DataFilMaquinaSinc
        Dim TotalAlbaranes As Integer

        ' Uses the closing tab's machine and date, which PasarTPV and pasarFechaDesde keep equal
        ' to the header values that MIDMaquina and the centre come from.
        fConfSinc.IDTPV = Me.CmbTPVCierre.Text
        fConfSinc.Fecha = CDate(Me.ClbFechaCierre.Value)
        If fConfSinc.LoadForm() = DialogResult.OK Then
            FilMaquinaSincParam = New ParametrosConexionLocalTPV.DataFilMaquinaSinc(CStr(Me.AdvCentroGestion.Value), MIDMaquina, fConfSinc.IDCierre)
            ' The dialog is disposed only after its IDCierre has been read into the filter.
            fConfSinc.Dispose()
            TotalAlbaranes = ExpertisApp.ExecuteTask(Of Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc, Integer)(AddressOf SincronizacionTPV.CopiarAlbaranesLocales, FilMaquinaSincParam.ParaSincronizacion())
            Return TotalAlbaranes
        End If
        fConfSinc.Dispose()
        Return 0
    End Function
#End Region

    ''' <summary>
    ''' Fills the summary's derived fields. Sales totals come from the vFrmMntoTPVImportes view and
    ''' cash movements from the summary grid's rows. Each total then feeds the next: cash total,
    ''' other sales, final balance and, last, the difference against the counted amount.
    ''' </summary>
    Protected Overridable Sub CalcularCantidadesResumen()
        Dim dta As DataTable
        Dim dr() As DataRow
        Dim drF() As DataRow
        Dim mvDataEngine As New DataEngine
        Dim DtDiarioCajaRes As DataTable
        Dim mFilter As Cyrinex.Expertis.Engine.Filter
        Dim mvDataTableFac As DataTable
        Dim dblEfectivoCaja, dblComprasEfectivo As Double

        ' Without a start date the three sales fields are left as they were, yet the derived
        ' fields below still recompute from them.
        If Not IsNothing(Me.ClbFechaAlbDesde.Value) Then

            mFilter = GetFiltroResumen()

            'Las Ventas mediante efectivo o tarjeta de cada TPV (Facturas)
            mvDataTableFac = mvDataEngine.Filter("vFrmMntoTPVImportes", mFilter)
            If Not IsNothing(mvDataTableFac) AndAlso mvDataTableFac.Rows.Count > 0 Then
                ' Compute yields DBNull when no row matches Efectivo = 1, and the Length check
                ' turns that into 0.
                Me.NtbVtasEfectivo.Value = IIf(Length(mvDataTableFac.Compute("SUM (Importe)", "Efectivo = 1")) > 0, mvDataTableFac.Compute("SUM (Importe)", "Efectivo = 1"), 0)
            Else
                Me.NtbVtasEfectivo.Value = 0
            End If
            If Not IsNothing(mvDataTableFac) AndAlso mvDataTableFac.Rows.Count > 0 Then
                Me.NtbVtasTarjeta.Value = IIf(Length(mvDataTableFac.Compute("SUM (Importe)", "Tarjeta = 1")) > 0, mvDataTableFac.Compute("SUM (Importe)", "Tarjeta = 1"), 0)
            Else
                Me.NtbVtasTarjeta.Value = 0
            End If
            If Not IsNothing(mvDataTableFac) AndAlso mvDataTableFac.Rows.Count > 0 Then
                ' A filter of Nothing sums every row, so sales flagged neither as cash nor as card
                ' end up in Other Sales.
                Me.NtbTotalVentas.Value = IIf(Length(mvDataTableFac.Compute("SUM (Importe)", Nothing)) > 0, mvDataTableFac.Compute("SUM (Importe)", Nothing), 0)
            Else
                Me.NtbTotalVentas.Value = 0
            End If

        End If

        'El Efectivo en Movimientos de Caja
        DtDiarioCajaRes = CType(Me.GrdDiarioCajaRes.DataSource, DataTable)
        ' Reads the movements already bound to GrdDiarioCajaRes, so that grid must be loaded
        ' before this runs.
        If Not DtDiarioCajaRes Is Nothing AndAlso DtDiarioCajaRes.Rows.Count > 0 Then
            dr = DtDiarioCajaRes.Select("IDTipoMovimiento = " & TipoMovimientoCaja.Ingreso)
            ' Compute is called only after Select finds matching rows, because a sum over no rows
            ' gives DBNull, which CDbl cannot convert.
            If dr.Length > 0 Then
                dblEfectivoCaja = CDbl(DtDiarioCajaRes.Compute("SUM(ImporteA)", "IDTipoMovimiento = " & TipoMovimientoCaja.Ingreso))
            End If

            drF = DtDiarioCajaRes.Select("IDTipoMovimiento = " & TipoMovimientoCaja.Gasto)
            If drF.Length > 0 Then
                dblComprasEfectivo = CDbl(DtDiarioCajaRes.Compute("SUM(ImporteA)", "IDTipoMovimiento = " & TipoMovimientoCaja.Gasto))
            End If

            ' Example: income 200 and expenses 50 give total cash 150; with initial balance 100
            ' and cash sales 300, the final balance is 100 + 150 + 300 = 550; total sales 500 with
            ' card sales 120 leave other sales 500 - 420 = 80.
            Me.NtbSaldoEfectivoCaja.Value = dblEfectivoCaja
            Me.NtbComprasEfectivo.Value = dblComprasEfectivo
        Else
            Me.NtbSaldoEfectivoCaja.Value = 0
            Me.NtbComprasEfectivo.Value = 0
        End If

        'Actualización del Campo no Editable Total Efectivo
        Me.NtbTotalEfectivo.Value = (Me.NtbSaldoEfectivoCaja.Value - Me.NtbComprasEfectivo.Value)

        'Actualización del Campo no Editable Otras Ventas
        Me.NtbOtrasVentas.Value = (Me.NtbTotalVentas.Value - (Me.NtbVtasEfectivo.Value + Me.NtbVtasTarjeta.Value))

        'Actualización del Campo no Editable Saldo final
        Me.NtbSaldoFinalCaja.Value = (Me.NtbSaldoInicialCaja.Value + Me.NtbTotalEfectivo.Value + Me.NtbVtasEfectivo.Value)

        'Guardamos en un datatable los Cierres 
        If Not Me.CmbCierres.DataSource Is Nothing AndAlso CType(Me.CmbCierres.DataSource, DataTable).Rows.Count > 0 Then
            ' The counted amount is the SaldoFinal stored on the selected closing. Any value
            ' LoadCajaTPV put into NtbSaldoFinalCaja has already been replaced by the computed
            ' balance above.
            dta = CType(Me.CmbCierres.DataSource, DataTable)
            If Length(Me.CmbCierres.Value) > 0 Then
                ' The closing ID is concatenated straight into the Select expression, so the combo
                ' value is expected to be numeric.
                dr = dta.Select("ID = " & Me.CmbCierres.Value)
                If dr.Length > 0 Then
                    ' With a computed final balance of 550 and a stored SaldoFinal of 540, the
                    ' cash difference shown is 10.
                    Me.NtbRecuento.Value = dr(0)("SaldoFinal")
                Else
                    Me.NtbRecuento.Value = 0
                End If
            Else
                Me.NtbRecuento.Value = 0
            End If
        Else
            Me.NtbRecuento.Value = 0
        End If

        'Actualización del Campo no Editable DIFERENCIA EN CAJA
        Me.NtbDiferenciaCaja.Value = (Me.NtbSaldoFinalCaja.Value - Me.NtbRecuento.Value)
    End Sub

#Region "Función para mostrar si se ha cerrado o no la Caja TPV"
    ''' <summary>
    ''' The closed label is shown only when TPVCaja returns a row with the selected closing's ID in
    ''' the Cerrado state. With no closing selected it is hidden.
    ''' </summary>
    Protected Overridable Sub MostrarMarcaCierre()
        Dim mvDataTable As DataTable
        Dim Filtro As Filter
        Dim CierreCaja As Boolean = False
        Dim Fuente As Font

        If Length(Me.CmbCierres.Value) > 0 Then
            Filtro = New Filter
            Filtro.Add("Cerrado", FilterOperator.Equal, CierreCajaTPV.Cerrado)
            Filtro.Add("ID", Me.CmbCierres.Value)

            mvDataTable = New TPVCaja().Filter(Filtro)
            If Not mvDataTable Is Nothing AndAlso mvDataTable.Rows.Count > 0 Then
                CierreCaja = True
            End If
        End If

        ' A new Font is created only when the label's font differs from Verdana 10 bold, so
        ' repeated calls reuse the font already set.
        If Me.LblCierre.Font.Name <> "Verdana" OrElse Me.LblCierre.Font.Size <> 10 OrElse Not Me.LblCierre.Font.Bold Then
            Fuente = New Font("Verdana", 10, FontStyle.Bold)
            Me.LblCierre.Font = Fuente
        End If
        Me.LblCierre.ForeColor = Color.Green
        Me.LblCierre.Visible = CierreCaja
    End Sub
#End Region

#Region "Eventos de los controles"
    ''' <summary>
    ''' One start date feeds the start-date filters of the delivery-note, movement and invoice tabs,
    ''' and the closing tab's single date.
    ''' </summary>
    Protected Overridable Sub pasarFechaDesde(ByVal fecha As Date)
        Me.ClbFechaAlbDesde.Value = fecha
        Me.ClbFechaApunteDesde.Value = fecha
        Me.ClbFechaFacturaDesde.Value = fecha
        Me.ClbFechaCierre.Value = fecha
    End Sub

    ''' <summary>
    ''' The closing tab filters on a single date, so the end date goes only to the three range tabs.
    ''' </summary>
    Protected Overridable Sub pasarFechaHasta(ByVal fecha As Date)
        Me.ClbFechaAlbHasta.Value = fecha
        Me.ClbFechaApunteHasta.Value = fecha
        Me.ClbFechaFacturaHasta.Value = fecha
    End Sub

    ''' <summary>
    ''' Besides spreading the centre to every tab, it clears the machine on the closing, invoice and
    ''' movement tabs, so no machine chosen under the previous centre stays selected there.
    ''' </summary>
    Protected Overridable Sub pasarCentroGestion(ByVal centro As String)
        Me.AdvCentroGestion.Value = centro
        Me.AdvCentroGestMovCaja.Value = centro
        Me.AdvCentroGestVentasFact.Value = centro

        ' Both Value and Text are set on the closing centre, because other code reads the machine
        ' combos by Text.
        Me.AdvCentroGestionCierre.Value = centro
        Me.AdvCentroGestionCierre.Text = centro
        Me.CmbTPVCierre.Text = String.Empty
        Me.CmbTPVCierre.Value = Nothing
        Me.CmbTPVVentasFact.Text = String.Empty
        Me.CmbTPVVentasFact.Value = Nothing
        Me.CmbTPVMovCaja.Text = String.Empty
        Me.CmbTPVMovCaja.Value = Nothing
    End Sub

    ''' <summary>
    ''' Copies the header machine to the three tabs that have their own machine combo.
    ''' </summary>
    Protected Overridable Sub PasarTPV()
        Me.CmbTPVCierre.Value = Me.CmbTPV.Value
        Me.CmbTPVVentasFact.Value = Me.CmbTPV.Value
        Me.CmbTPVMovCaja.Value = Me.CmbTPV.Value
    End Sub
#End Region

#Region "Funciones de la Carga de datos en la Ventana"
    ''' <summary>
    ''' MIDMaquina changes only when the combo holds a Guid; any other value leaves the previous
    ''' machine in place.
    ''' </summary>
    Protected Overridable Sub RecuperarIDMaquina()

        If Length(Me.CmbTPV.Value) > 0 Then
            If TypeOf Me.CmbTPV.Value Is System.Guid Then
                MIDMaquina = CType(Me.CmbTPV.Value, System.Guid)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the stored initial and final balances of the selected closing for the header machine
    ''' and start date. If that closing is not found or the date is missing, MDblSaldoInicial is
    ''' used and the final balance is 0. With no closing selected, both are 0.
    ''' </summary>
    Protected Overridable Sub LoadCajaTPV()
        Dim mvDataTable As DataTable
        Dim Filter As Filter

        If Length(Me.CmbCierres.Value) > 0 Then
            If Nz(Me.ClbFechaAlbDesde.Value, Date.MinValue) <> Date.MinValue Then
                Filter = New Filter
                Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
                Filter.Add("Fecha", FilterOperator.Equal, Nz(Me.ClbFechaAlbDesde.Value, Today.Date))
                Filter.Add("ID", FilterOperator.Equal, Me.CmbCierres.Value)

                mvDataTable = New TPVCaja().Filter(Filter)
                If Not mvDataTable Is Nothing AndAlso mvDataTable.Rows.Count > 0 Then
                    Me.NtbSaldoInicialCaja.Value = mvDataTable.Rows(0)("SaldoInicial")
                    Me.NtbSaldoFinalCaja.Value = mvDataTable.Rows(0)("SaldoFinal")
                Else
                    Me.NtbSaldoInicialCaja.Value = MDblSaldoInicial
                    Me.NtbSaldoFinalCaja.Value = 0
                End If
            Else
                Me.NtbSaldoInicialCaja.Value = MDblSaldoInicial
                Me.NtbSaldoFinalCaja.Value = 0
            End If
        Else
            Me.NtbSaldoInicialCaja.Value = 0
            Me.NtbSaldoFinalCaja.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Reuses the inner filter that QueryExecuting has just built for the tab, so it must be called
    ''' after those filter items are added.
    ''' </summary>
    Protected Overridable Sub LoadGridNoCobrados(ByVal e As Expertis.Engine.UI.QueryExecutingEventArgs)
        Dim mvDataEngine As New DataEngine
        Me.GrdAlbNoFacturados.DataSource = mvDataEngine.Filter("vFrmTPVAlbNoFacturados", e.Filter.InnerFilter)
    End Sub

    ''' <summary>
    ''' Lists the closings for the start date and header machine. An IDCierre of -1 means none was
    ''' requested, and a single closing is then selected on its own; any other value is set as
    ''' given, even if it is not in the list.
    ''' </summary>
    Protected Overridable Sub LoadComboCierres(Optional ByVal IDCierre As Integer = -1)
        Dim mvFilter As Filter

        If (Length(Me.ClbFechaAlbDesde.Value) > 0) AndAlso _
        (Length(Me.CmbTPV.Value) > 0) Then
            mvFilter = New Filter
            mvFilter.Add("Fecha", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
            mvFilter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
            Me.CmbCierres.DataSource = (New TPVCaja).Filter(mvFilter)
            If IDCierre = -1 Then
                'Si no se le pasa un valor y solo hay uno, se selecciona
                If CType(Me.CmbCierres.DataSource, DataTable).Rows.Count = 1 Then
                    Me.CmbCierres.Value = CType(Me.CmbCierres.DataSource, DataTable).Rows(0)("ID")
                End If
            Else
                Me.CmbCierres.Value = IDCierre
            End If
        Else
            ' A missing date or machine unbinds the combo, so callers reading CmbCierres then see
            ' no selection.
            Me.CmbCierres.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the movements tab, keyed on the movement start date but on the header
    ''' machine's Text, not CmbTPVMovCaja. It has no preselect parameter, so a single closing is
    ''' always selected.
    ''' </summary>
    Protected Overridable Sub LoadComboCierresMovCaja()
        Dim mvFilter As Filter

        If (Length(Me.ClbFechaApunteDesde.Value) > 0) AndAlso (Length(Me.CmbTPV.Value) > 0) Then
            mvFilter = New Filter
            mvFilter.Add("Fecha", FilterOperator.Equal, Me.ClbFechaApunteDesde.Value)
            mvFilter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
            Me.CmbCierreMovCaja.DataSource = (New TPVCaja).Filter(mvFilter)
            If CType(Me.CmbCierreMovCaja.DataSource, DataTable).Rows.Count = 1 Then
                Me.CmbCierreMovCaja.Value = CType(Me.CmbCierreMovCaja.DataSource, DataTable).Rows(0)("ID")
            End If
        Else
            Me.CmbCierreMovCaja.DataSource = Nothing
        End If
    End Sub

#End Region

#End Region

#Region "Eventos Formulario"

    ''' <summary>
    ''' Skipped in the designer; actions, grid actions, data and settings are loaded in that order
    ''' before the delivery-note grid becomes the primary object.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadFormActions()
            Me.LoadGridActions()
            Me.LoadData()
            Me.SettingForm()

            'Básicamente, es el TPVAlb el objeto primario del formulario
            Me.CIPrimaryObject = Me.GrdAlbaranesRes
        End If
    End Sub

    ''' <summary>
    ''' Builds the query filter from the controls of the selected tab only, so each tab's own
    ''' centre, machine, date and closing fields decide what is fetched.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Sets the primary object again if it was cleared, so the query always has a target grid.
        If Me.CIPrimaryObject Is Nothing Then Me.CIPrimaryObject = Me.GrdAlbaranesRes

        Select Case Me.tbCtlArqueo.SelectedTab.Key
            Case "tbVentasFact"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestVentasFact.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPVVentasFact.Text, FilterType.DontCare)
                e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.ClbFechaFacturaDesde.Value)
                e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.ClbFechaFacturaHasta.Value)
                e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticuloVentasFact.Value)
                e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoVentasFact.Value)
                e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamiliaVentasFact.Value)

            ' These three tabs share the header centre, machine, date range and closing; each tab
            ' then adds its own extra step.
            Case "tbAlbApar", "tbArtTPV", "tbVentasAlb"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text, FilterType.DontCare)
                e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.ClbFechaAlbDesde.Value)
                e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.ClbFechaAlbHasta.Value)
                e.Filter.Add("IDCierre", FilterOperator.Equal, Me.CmbCierres.Value)
                If Me.tbCtlArqueo.SelectedTab.Key = "tbAlbApar" Then
                    LoadGridNoCobrados(e)
                End If
                If Me.tbCtlArqueo.SelectedTab.Key = "tbVentasAlb" Then
                    ' Checks are cleared before the new data is fetched, so none carry over to
                    ' rows from the previous query.
                    Me.GrdVentasAlb.UnCheckAllRecords()
                    'Filtro del grid
                    Select Case CInt(Me.CmbFacturado.Value)
                        Case 1
                            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThan, 0.0))
                        Case 0
                            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0.0))
                    End Select
                End If

            Case "tbMovCaja"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestMovCaja.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPVMovCaja.Text, FilterType.DontCare)
                e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperarioMovCaja.Value)
                e.Filter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, Me.ClbFechaApunteDesde.Value)
                e.Filter.Add("FechaApunte", FilterOperator.LessThanOrEqual, Me.ClbFechaApunteHasta.Value)
                e.Filter.Add("IDCierre", FilterOperator.Equal, Me.CmbCierreMovCaja.Value)

            ' The summary filters on the start date alone as an exact match, ignoring the end
            ' date, and reloads the summary grids during the query.
            Case "tbResumenEco"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text, FilterType.DontCare)
                e.Filter.Add("FechaAlbaran", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
                e.Filter.Add("IDCierre", FilterOperator.Equal, Me.CmbCierres.Value)
                LoadDatosGridsResumen()

            ' The closing tab filters only by its machine text and single date, with no centre.
            Case "tbCierreCaja"
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPVCierre.Text)
                e.Filter.Add("Fecha", FilterOperator.Equal, Me.ClbFechaCierre.Value)
        End Select

        'Aunque el método CheckAllRecord() en el grid puede actualizar el estado de MBlnConsultasLanzada,
        'no siempre se lanza a update en el grid
        MBlnConsultaLanzada = True
    End Sub

#End Region

End Class
