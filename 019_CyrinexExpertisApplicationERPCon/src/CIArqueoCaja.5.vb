' Runs a cash-count form for point-of-sale machines. The QueryExecuting handler adds search
' conditions that depend on the selected tab, and QueryExecuted then fills the economic summary
' tab with the stored balances, grid totals and the close and difference marks. Small helper subs
' copy the header choice of centre, dates and machine into each tab's own controls. A sync action
' copies locally stored delivery notes to the server on a worker thread behind a progress form.
' Option Compare Text makes every string comparison here case-insensitive, including the Select
' Case on tab keys.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Threading
Imports Microsoft.PointOfService
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.ControlCajaTickets
Imports System.Data.OleDb

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CIVistaImprimirMasivaGestDocManager


Partial Public Class CIArqueoCaja
    Inherits CIMntoBase

#Region " Windows Forms Designer generated code "
#End Region

#Region "Vista Cierre"

    ''' <summary>
    ''' Checks the management centre first, then the machine, and warns about the first one that is
    ''' missing. Only then does it load the local connection parameters and ask for confirmation.
    ''' Answering No ends the action without any further message.
    ''' </summary>
    Private Sub AccionSincronizaConServidor()
        If Length(Me.AdvCentroGestion.Value) > 0 Then

            If Length(Me.CmbTPV.Text) > 0 Then

                Dim oParamFiltro As ParametrosConexionLocalTPV.DataFilMaquinaSinc
                ' MIDMaquina is not set here. It holds whatever RecuperarIDMaquina last copied
                ' from CmbTPV.Value, so that call must have run for the filter to name the machine
                ' shown in the combo.
                oParamFiltro = New ParametrosConexionLocalTPV.DataFilMaquinaSinc(Me.AdvCentroGestion.Value, Me.MIDMaquina, 0)

                Dim oParamConexionLocal As dataConexionLocalTPV
                Dim oParamNegocio As New ParametrosConexionLocalTPV
                oParamConexionLocal = oParamNegocio.LoadParametrosMaquinaSincTPV(oParamFiltro)

                Dim msg As DialogResult = ExpertisApp.GenerateMessage("¿Desea sincronizar los datos con el servidor?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If msg = Windows.Forms.DialogResult.Yes Then

                    ' The connection parameters are checked only after the user confirms, so a
                    ' missing local configuration is reported only when the user asks to sync.
                    If Not General.ValidarParametrosConexionLocal(oParamConexionLocal) Then
                        ExpertisApp.GenerateMessage("Sincronización cancelada.|No prodrá sincronizar hasta que se configure la conexión local.", MessageBoxButtons.OK, MessageBoxIcon.Information, ControlChars.NewLine)
                        Exit Sub
                    End If

                    Dim strHandleTitle As String = "Proceso de Migración de los Albaranes generados en base de datos local"
                    Dim strInfoProgress As String = "Copiando Albaranes de la base de datos local al servidor." & ControlChars.NewLine & " El proceso puede tardar unos minutos."
                    Dim oFrmProgreso As New FrmProgresoProceso

                    'Lanzamos el hilo de proceso
                    oFrmProgreso.Start(New ThreadStart(AddressOf ProcesoCopiaAlbaranes), Nothing, strInfoProgress, strHandleTitle)

                    ExpertisApp.GenerateMessage("Se han copiado los Albaranes locales en el servidor.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar una máquina / caja.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        Else
            ExpertisApp.GenerateMessage("Debe de seleccionar el Centro Gestión.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Runs as the worker-thread body. It rebuilds the machine filter from the current centre and
    ''' MIDMaquina instead of reusing the one built in AccionSincronizaConServidor. It passes the
    ''' filter's ParaSincronizacion() form to CopiarAlbaranesLocales through ExecuteTask and returns
    ''' that call's Integer result.
    ''' </summary>
    Private Function ProcesoCopiaAlbaranes() As Integer
        Dim strCentroGestion As String = Me.AdvCentroGestion.Value
        Dim oParamFiltro As ParametrosConexionLocalTPV.DataFilMaquinaSinc
        oParamFiltro = New ParametrosConexionLocalTPV.DataFilMaquinaSinc(strCentroGestion, Me.MIDMaquina, 0)

        'Lanzamos el proceso
        Dim oSincTpv As New SincronizacionTPV
        Return ExpertisApp.ExecuteTask(Of Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc, Integer)(AddressOf SincronizacionTPV.CopiarAlbaranesLocales, oParamFiltro.ParaSincronizacion())
    End Function

    ''' <summary>
    ''' Muestra la marca de cierre.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MostrarMarcaCierre()
        Dim blnHayCierre As Boolean = False
        Dim blnHayDiferencia As Boolean = False
        Dim oExiste As DataTable

        ' The close mark depends on delivery-note headers with Arqueo = 1 for this TPV and centre.
        ' It compares only the start date, with an exact match, and ignores the end of the range.
        Dim oFiterHiddenMostrarMarcaCierre As New Filter
        oFiterHiddenMostrarMarcaCierre.Add("IDTPV", FilterOperator.Equal, CmbTPV.Text)
        oFiterHiddenMostrarMarcaCierre.Add("IDCentroGestion", FilterOperator.Equal, AdvCentroGestion.Value)
        oFiterHiddenMostrarMarcaCierre.Add("FechaAlbaran", FilterOperator.Equal, ClbFechaAlbDesde.Value)
        oFiterHiddenMostrarMarcaCierre.Add("Arqueo", FilterOperator.Equal, 1)
        oExiste = New AlbaranVentaCabecera().Filter(oFiterHiddenMostrarMarcaCierre)

        ' Any matching header, even one, is enough to show the close label.
        If Not oExiste Is Nothing AndAlso oExiste.Rows.Count > 0 Then
            blnHayCierre = True
        End If

        Dim dblSumCierre As Double = 0
        ' The totals come from the rows loaded in the summary grids, so they reflect the last
        ' query on that tab.
        dblSumCierre = GrdAlbaranesRes.GetTotal(GrdAlbaranesRes.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum)
        dblSumCierre = dblSumCierre + GrdFacturasRes.GetTotal(GrdFacturasRes.Columns("ImpTotal"), Janus.Windows.GridEX.AggregateFunction.Sum)

        ' A difference is flagged whenever delivery note Importe plus invoice ImpTotal, rounded
        ' to cents, is not equal to NtbTotalVentas. For example, 120.50 + 30.00 against 150.50 shows no
        ' mark.
        If Math.Round(dblSumCierre, 2) <> Math.Round(CDbl(NtbTotalVentas.Value), 2) Then
            blnHayDiferencia = True
        End If

        ' Both labels share one bold font. Each is hidden first and then shown only when its flag
        ' is set.
        Dim Font As New Font("Verdana", 10, FontStyle.Bold)
        Me.LblCierre.Font = Font
        Me.LblCierre.Visible = False
        Me.LblCierre.ForeColor = Color.Green
        Me.LblCierre.Visible = blnHayCierre

        Me.LblDiferencia.Font = Font
        Me.LblDiferencia.Visible = False
        Me.LblDiferencia.ForeColor = Color.Red
        Me.LblDiferencia.Visible = blnHayDiferencia
    End Sub

    ''' <summary>
    ''' Pasa los interfaces la fecha cuando se pulsa el botón correspondiente.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub pasarFechaDesde(ByVal fecha As Date)
        ' Copies one start date into the delivery-note, cash-entry and invoice tabs so that their
        ' queries begin on the same day.
        Me.ClbFechaAlbDesde.Value = fecha
        Me.ClbFechaApunteDesde.Value = fecha
        Me.ClbFechaFacturaDesde.Value = fecha
    End Sub

    ''' <summary>
    ''' Pasa los interfaces la fecha cuando se pulsa el botón correspondiente.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub pasarFechaHasta(ByVal fecha As Date)
        ' Copies one end date into the same three tabs as pasarFechaDesde.
        Me.ClbFechaAlbHasta.Value = fecha
        Me.ClbFechaApunteHasta.Value = fecha
        Me.ClbFechaFacturaHasta.Value = fecha
    End Sub

    ''' <summary>
    ''' Copies the centre into the header, cash-movement and invoiced-sales centre fields, which
    ''' QueryExecuting reads for their tabs.
    ''' </summary>
    Private Sub pasarCentroGestion(ByVal centro As String)
        Me.AdvCentroGestion.Value = centro
        Me.AdvCentroGestMovCaja.Value = centro
        Me.AdvCentroGestVentasFact.Value = centro

    End Sub

    ''' <summary>
    ''' Only the closing and invoiced-sales combos get a copy. The cash-movement tab filters
    ''' directly on CmbTPV.Text.
    ''' </summary>
    Private Sub PasarTPV()
        Me.CmbTPVCierre.Value = Me.CmbTPV.Value
        Me.CmbTPVVentasFact.Value = Me.CmbTPV.Value
    End Sub


    Private Sub RecuperarIDMaquina()
        ' Stores the selected machine for the two sync routines above.
        Me.MIDMaquina = CmbTPV.Value
    End Sub


#End Region

#Region "Vista Ventas Albaranes"
    ''' <summary>
    ''' Carga el Saldo de la máquina seleccionada al cambiar la caja.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadCajaTPV()
        Dim dt As DataTable

        ' Stored balances are read only when the range is a single day. The lookup filters on
        ' the selected day, so the row used is that day's TPVCaja row.
        If DateTime.Compare(Me.ClbFechaAlbDesde.Value, Me.ClbFechaAlbHasta.Value) = 0 Then
            Dim f As New Filter
            f.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
            f.Add("Fecha", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)

            dt = New TPVCaja().Filter(f)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' If several TPVCaja rows match, only the first supplies the opening and closing
                ' balances.
                NtbSaldoInicialCaja.Value = dt.Rows(0)("SaldoInicial")
                NtbSaldoFinalCaja.Value = dt.Rows(0)("SaldoFinal")
            Else
                ' With no stored row, the opening balance falls back to MDblSaldoInicial and the
                ' closing balance shows 0.
                NtbSaldoInicialCaja.Value = MDblSaldoInicial
                NtbSaldoFinalCaja.Value = 0
            End If

        Else
            NtbSaldoInicialCaja.Value = MDblSaldoInicial
            NtbSaldoFinalCaja.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Carga el grid de albaranes no cobrados.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGridNoCobrados(ByVal e As QueryExecutingEventArgs)

        ' Uses the inner filter while QueryExecuting is still building it. The unpaid grid
        ' therefore sees only the conditions added before the call, such as centre, TPV and date
        ' range.
        GrdAlbNoFacturados.DataSource = New DataEngine().Filter("vFrmTPVAlbNoFacturados", e.Filter.InnerFilter)
    End Sub

#End Region

    ''' <summary>
    ''' The actions and data are loaded before GrdAlbaranesRes becomes the primary object.
    ''' </summary>
    Private Sub CIArqueoCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormActions()
        LoadGridActions()
        LoadData()
        Me.CIPrimaryObject = GrdAlbaranesRes

    End Sub

    Private Sub CIArqueoCaja_QueryExecuting(sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Puts back the summary grid as the primary object if it has been cleared, before any
        ' tab-specific filter is built.
        If Me.CIPrimaryObject Is Nothing Then
            Me.CIPrimaryObject = GrdAlbaranesRes
        End If

        ' A tab key not listed here adds no conditions, but the query still goes ahead and
        ' MBlnConsultaLanzada is still set.
        Select Case tbCtlArqueo.SelectedTab.Key
            Case "tbVentasFact"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestVentasFact.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPVVentasFact.Text, FilterType.String)
                e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.ClbFechaFacturaDesde.Value)
                e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.ClbFechaFacturaHasta.Value)
                e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticuloVentasFact.Value)
                e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoVentasFact.Value)
                e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamiliaVentasFact.Value)

            Case "tbAlbApar", "tbArtTPV", "tbVentasAlb"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text, FilterType.String)
                e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.ClbFechaAlbDesde.Value)
                e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.ClbFechaAlbHasta.Value)

                If tbCtlArqueo.SelectedTab.Key = "tbAlbApar" Then
                    LoadGridNoCobrados(e)
                End If

                If tbCtlArqueo.SelectedTab.Key = "tbVentasAlb" Then
                    ' Clears the checked rows before the grid is requeried, so no checks carry
                    ' over to the new result set.
                    GrdVentasAlb.UnCheckAllRecords()
                End If

                If tbCtlArqueo.SelectedTab.Key = "tbVentasAlb" Then
                    ' A CmbFacturado value of 1 keeps rows whose Estado is nonzero, and 0 keeps
                    ' rows whose Estado is 0. Any other value adds no Estado condition and shows
                    ' both.
                    Select Case CInt(CmbFacturado.Value)
                        Case 1
                            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.NotEqual, 0))
                        Case 0
                            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
                    End Select
                End If

            Case "tbMovCaja"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestMovCaja.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text, FilterType.String)
                e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperarioMovCaja.Value)
                e.Filter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, ClbFechaApunteDesde.Value)
                e.Filter.Add("FechaApunte", FilterOperator.LessThanOrEqual, ClbFechaApunteHasta.Value)

            Case "tbResumenEco"
                e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text, FilterType.String)
                ' The summary covers a single day, the start date, and LoadDatosGridsResumen runs
                ' while the query is still being prepared.
                e.Filter.Add("FechaAlbaran", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
                LoadDatosGridsResumen()

            Case "tbCierreCaja"
                ' The closing tab uses its own TPV combo and closing date rather than the header
                ' fields.
                e.Filter.Add("IDTPV", FilterOperator.Equal, Me.CmbTPVCierre.Text)
                e.Filter.Add("Fecha", FilterOperator.Equal, ClbFechaCierre.Value)

        End Select

        MBlnConsultaLanzada = True

    End Sub

    Private Sub CIArqueoCaja_QueryExecuted(sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
        Select Case tbCtlArqueo.SelectedTab.Key

            ' Runs in order: first the stored balances, then the summary amounts, then
            ' MostrarMarcaCierre, which compares the grid totals with NtbTotalVentas. The groups
            ' are collapsed last.
            Case "tbResumenEco"
                LoadCajaTPV()
                CalcularCantidadesResumen()
                MostrarMarcaCierre()
                GrdAlbaranesRes.CollapseGroups()
        End Select

    End Sub

    Private Sub CIArqueoCaja_FilterCleared(sender As Object, e As EventArgs) Handles Me.FilterCleared

        ' Restores the default centre. When that centre is not blank the field is locked; a blank
        ' default leaves the button style and ReadOnly state as they were.
        Me.AdvCentroGestion.Value = Me.MStrCentroGest
        Me.AdvCentroGestion.Text = Me.MStrCentroGest

        If Len(Me.MStrCentroGest) > 0 Then
            Me.AdvCentroGestion.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            Me.AdvCentroGestion.ReadOnly = True
        End If

        Me.ClbFechaAlbDesde.Value = Today.Date
        Me.ClbFechaAlbHasta.Value = Today.Date
        Me.CmbTPV.Value = Nothing
        Me.CmbTPV.Text = String.Empty
        ' Empties the rows of the combo's DataTable instead of replacing the source. The cast
        ' requires that source to be a DataTable.
        If Not Me.CmbTPV.DataSource Is Nothing Then
            CType(Me.CmbTPV.DataSource, DataTable).Rows.Clear()
        End If

        Me.ClbFechaApunteDesde.Value = Today.Date
        Me.ClbFechaApunteHasta.Value = Today.Date
        Me.AdvOperarioMovCaja.Value = Nothing
        Me.AdvOperarioMovCaja.Text = String.Empty

        ' The cash-movement centre gets the same default and the same locking rule as the header
        ' centre.
        Me.AdvCentroGestMovCaja.Value = Me.MStrCentroGest
        Me.AdvCentroGestMovCaja.Text = Me.MStrCentroGest

        If Len(Me.MStrCentroGest) > 0 Then
            Me.AdvCentroGestMovCaja.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            Me.AdvCentroGestMovCaja.ReadOnly = True
        End If

        Me.ClbFechaFacturaDesde.Value = Today.Date
        Me.ClbFechaFacturaHasta.Value = Today.Date
        ' The invoiced-sales centre gets the same default and the same locking rule as the header
        ' centre.
        Me.AdvCentroGestVentasFact.Value = Me.MStrCentroGest
        Me.AdvCentroGestVentasFact.Text = Me.MStrCentroGest


        If Len(Me.MStrCentroGest) > 0 Then
            Me.AdvCentroGestVentasFact.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            Me.AdvCentroGestVentasFact.ReadOnly = True
        End If
        Me.CmbTPVVentasFact.Value = Nothing
        Me.CmbTPVVentasFact.Text = String.Empty
        Me.AdvArticuloVentasFact.Value = Nothing
        Me.AdvArticuloVentasFact.Text = String.Empty
        Me.AdvTipoVentasFact.Value = Nothing
        Me.AdvTipoVentasFact.Text = String.Empty
        Me.AdvFamiliaVentasFact.Value = Nothing
        Me.AdvFamiliaVentasFact.Text = String.Empty
        ' Empties the invoiced-sales combo's DataTable rows the same way as CmbTPV, with the same
        ' DataTable requirement.
        If Not Me.CmbTPVVentasFact.DataSource Is Nothing Then
            CType(Me.CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
        End If


        ' Resetting to 0 means the next Ventas Albaranes query keeps only rows with Estado = 0.
        Me.CmbFacturado.Value = 0

    End Sub

End Class
