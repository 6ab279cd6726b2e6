' Shows a cash-box summary for a date range, split into sales by payment method, cash purchases,
' manual cash movements and parked delivery notes. On load it fills the enum columns, reads the
' payment-method and initial-cash parameters, then defaults the filters to today and the user's
' management centre. Choosing a tab sets CIPrimaryObject, the grid the base class queries, and
' shows the filter fields that tab uses. The base class's QueryExecuting event then calls
' AplicarFiltros to build that grid's filter. The summary tab adds up totals taken from the other
' grids, and the report events send the filter values and two grouped views to the report.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Partial Public Class CIControlCaja

#Region "Atributos"
  ''' <summary>
  ''' Initial cash balance read from the parameters in LoadParams; LoadDatos copies it into
  ''' NtbSaldoInicialCaja, which CalcularTotalesCaja adds to the net total.
  ''' </summary>
  Private IntCajaIni As Integer
  ''' <summary>
  ''' Payment-method codes from the parameters; AplicarFiltros uses them to split sales into cash,
  ''' card and the rest, and to limit purchases to cash.
  ''' </summary>
  Private StrFPEfectivo As String
  Private StrFPTarjeta As String
  ''' <summary>
  ''' Management centre of the current user, captured in LoadDatos so LimpiarFiltros can restore it
  ''' instead of blanking the field.
  ''' </summary>
  Private StrCentroGest As String
  ''' <summary>
  ''' Stays False until LoadDatos has finished, so tab-change events raised earlier do not call
  ''' CambiarTab before the parameters and defaults exist.
  ''' </summary>
  Private BlnEstadoActivo As Boolean = False
#End Region

#Region "Constructores"

  Public Sub New()
    MyBase.New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call
  End Sub

#End Region

#Region "Métodos"

#Region "Privados"

  ''' <summary>
  ''' Fills each status or type column's value list from the named enum, so the grids show
  ''' descriptions instead of stored codes.
  ''' </summary>
  Private Sub LoadEnums()
    'Tabla Ventas Efectivo, Ventas Tarjeta, Otras Ventas
    EnumData.PopulateValueList("enumavcEstadoFactura", Me.GridVentasEfectivo.Columns.Item("Estado"))
    EnumData.PopulateValueList("enumavcEstadoFactura", Me.GridVentasTarjeta.Columns.Item("Estado"))
    EnumData.PopulateValueList("enumavcEstadoFactura", Me.GridOtrasVentas.Columns.Item("Estado"))
    'Tabla Compras
    EnumData.PopulateValueList("enumfccEstado", GridComprasEfectivo.Columns.Item("Estado"))
    'Tabla Movimientos Caja
    EnumData.PopulateValueList("enumTipoMovimientoCaja", Me.GridMovimientos.Columns.Item("IDTipoMovimiento"))
  End Sub

  ''' <summary>
  ''' Needs LoadParams to have run first, because it copies IntCajaIni into the initial-balance box.
  ''' </summary>
  Private Sub LoadDatos()
    'Fecha inicial
    Me.ClbFechaDesde.Value = Today.Date
    Me.ClbFechaHasta.Value = Today.Date
    'Se carga la caja inicial
    Me.NtbSaldoInicialCaja.Value = Me.IntCajaIni

    Dim oUsuarioCentro As New UsuarioCentroGestion.UsuarioCentroGestionInfo
    ' Asks the business layer for the current user's management-centre info; the new object passed
    ' in is only the task input.
    oUsuarioCentro = ExpertisApp.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oUsuarioCentro)

    Dim dtCG As DataTable
    Dim dtBcoProp As DataTable
    Me.StrCentroGest = oUsuarioCentro.IDCentroGestion
    ' The centre field is set only when the user has a centre; otherwise it keeps its default.
    If Length(Me.StrCentroGest) > 0 Then
      Me.AdvCentroGestion.Value = Me.StrCentroGest
    End If

    ' The centre lookup runs even when StrCentroGest is empty, so each result is checked for rows
    ' before a value is read.
    dtCG = New CentroGestion().SelOnPrimaryKey(Me.StrCentroGest)
    If Not dtCG Is Nothing AndAlso dtCG.Rows.Count > 0 Then
      If Length(dtCG.Rows(0).Item("IDBancoPropio")) > 0 Then
        dtBcoProp = New BancoPropio().SelOnPrimaryKey(dtCG.Rows(0).Item("IDBancoPropio"))
        If Not dtBcoProp Is Nothing AndAlso dtBcoProp.Rows.Count > 0 Then
          ' The centre's own bank becomes the default only when flagged as a cash bank, matching
          ' the Caja filter the bank search applies.
          If dtBcoProp.Rows(0).Item("Caja") = True Then
            Me.AdvBancoPropio.Value = dtCG.Rows(0).Item("IDBancoPropio")
          End If
        End If
      End If
    End If
    ' Must be set before the CambiarTab call below, or that call would do nothing and the first
    ' tab would never bind its grid.
    Me.BlnEstadoActivo = True
    'Para que cargue la pestaña en caso de que no lo tenga marcado el Seleccionado de CentroGestion
    CambiarTab()
  End Sub

  Private Sub LoadParams()
    Dim Params As New Parametro

    'Número de registro de la Caja Inicial
    Me.IntCajaIni = Params.CajaInicial()
    Me.StrFPEfectivo = Params.FormaPagoEnEfectivo()
    Me.StrFPTarjeta = Params.FormaPagoTarjeta()
  End Sub

  ''' <summary>
  ''' Income is cash sales plus movements of type 1; expenses are cash purchases plus movements of
  ''' type 0. Net cash is the initial balance plus income minus expenses. Example: sales 500, type-1
  ''' movements 50, purchases 200, type-0 movements 30 and initial 100 give income 550, expenses 230
  ''' and total 100 + 550 - 230 = 420. The sums use whatever rows the grids hold at that moment.
  ''' </summary>
  Private Sub CalcularTotalesCaja()
    Dim DblImpTotalGast1, DblImpTotalGast2, DblImpTotalIng1, DblImpTotalIng2, TotalIngresos, TotalGastos As Double
    'Se saca el CheckToal en Movimientos Caja 
    Dim cBancCond As New GridEXFilterCondition(Me.GridMovimientos.Columns.Item("IDTipoMovimiento"), ConditionOperator.Equal, 1)
    Dim cCondCaja As New GridEXFilterCondition(Me.GridMovimientos.Columns.Item("IDTipoMovimiento"), ConditionOperator.Equal, 0)
    'Se sacan los Totales
    DblImpTotalIng1 = Me.GridVentasEfectivo.GetTotal(Me.GridVentasEfectivo.Columns.Item("ImpTotal"), AggregateFunction.Sum)
    DblImpTotalIng2 = Me.GridMovimientos.GetTotal(Me.GridMovimientos.Columns.Item("ImporteA"), AggregateFunction.Sum, cBancCond)
    DblImpTotalGast1 = Me.GridComprasEfectivo.GetTotal(Me.GridComprasEfectivo.Columns.Item("ImpTotal"), AggregateFunction.Sum)
    DblImpTotalGast2 = Me.GridMovimientos.GetTotal(Me.GridMovimientos.Columns.Item("ImporteA"), AggregateFunction.Sum, cCondCaja)

    'Se rellena el recuadro de ingresos y gastos
    Me.NtbIngresosAlbaran.Value = DblImpTotalIng1
    Me.NtbIngresosCaja.Value = DblImpTotalIng2
    Me.NtbGastosFactura.Value = DblImpTotalGast1
    Me.NtbGastosCaja.Value = DblImpTotalGast2
    'Se suman las columnas
    TotalIngresos = DblImpTotalIng1 + DblImpTotalIng2
    TotalGastos = DblImpTotalGast1 + DblImpTotalGast2

    'Se rellena los totales
    Me.NtbTotalIngresos.Value = TotalIngresos
    Me.NtbTotalGastos.Value = TotalGastos
    'Se realiza la suma del Total
    Me.NtbTotalCaja.Value = TotalIngresos - TotalGastos + CDbl(Me.NtbSaldoInicialCaja.Value)
  End Sub

#Region "Gestión de Filtros"

  ''' <summary>
  ''' Chooses which filter fields to show by comparing the selected tab's index with known tab
  ''' pages. Purchases use the invoice range instead of the delivery-note range. Movements show the
  ''' operator instead of the bank. Parked delivery notes hide the operator, bank, item type and
  ''' family fields.
  ''' </summary>
  Private Sub ComprobarTab()
    With Me
      Dim posicionActual As Integer = .TabObras.SelectedTab.Index
      If posicionActual = .TbMovimientos.Index Then
        .LblFacturaDesde.Visible = False
        .LblAlbaranDesde.Visible = True
        .LblFacturaHasta.Visible = False
        .LblAlbaranHasta.Visible = True
        .AdvFacturaDesde.Visible = False
        .AdvAlbaranDesde.Visible = True
        .AdvFacturaHasta.Visible = False
        .AdvAlbaranHasta.Visible = True
        .lblOperario.Visible = True
        .lblBancoPropio.Visible = False
        .AdvOperario.Visible = True
        .AdvBancoPropio.Visible = False
        .AdvTipoArticulo.Visible = True
        .LblTipoArticulo.Visible = True
        .AdvFamiliaArticulo.Visible = True
        .LblFamiliaArticulo.Visible = True
      ElseIf posicionActual = .TbCompras.Index Then
        .LblFacturaDesde.Visible = True
        .LblAlbaranDesde.Visible = False
        .LblFacturaHasta.Visible = True
        .LblAlbaranHasta.Visible = False
        .AdvFacturaDesde.Visible = True
        .AdvAlbaranDesde.Visible = False
        .AdvFacturaHasta.Visible = True
        .AdvAlbaranHasta.Visible = False
        .lblOperario.Visible = False
        .lblBancoPropio.Visible = True
        .AdvOperario.Visible = False
        .AdvBancoPropio.Visible = True
        .AdvTipoArticulo.Visible = True
        .LblTipoArticulo.Visible = True
        .AdvFamiliaArticulo.Visible = True
        .LblFamiliaArticulo.Visible = True
      ElseIf posicionActual = .TbAlbAparcados.Index Then
        .LblFacturaDesde.Visible = False
        .LblAlbaranDesde.Visible = True
        .LblFacturaHasta.Visible = False
        .LblAlbaranHasta.Visible = True
        .AdvFacturaDesde.Visible = False
        .AdvAlbaranDesde.Visible = True
        .AdvFacturaHasta.Visible = False
        .AdvAlbaranHasta.Visible = True
        .lblOperario.Visible = False
        .lblBancoPropio.Visible = False
        .AdvOperario.Visible = False
        .AdvBancoPropio.Visible = False
        .AdvTipoArticulo.Visible = False
        .LblTipoArticulo.Visible = False
        .AdvFamiliaArticulo.Visible = False
        .LblFamiliaArticulo.Visible = False
      Else
        .LblFacturaDesde.Visible = False
        .LblAlbaranDesde.Visible = True
        .LblFacturaHasta.Visible = False
        .LblAlbaranHasta.Visible = True
        .AdvFacturaDesde.Visible = False
        .AdvAlbaranDesde.Visible = True
        .AdvFacturaHasta.Visible = False
        .AdvAlbaranHasta.Visible = True
        .lblOperario.Visible = False
        .lblBancoPropio.Visible = True
        .AdvOperario.Visible = False
        .AdvBancoPropio.Visible = True
        .AdvTipoArticulo.Visible = True
        .LblTipoArticulo.Visible = True
        .AdvFamiliaArticulo.Visible = True
        .LblFamiliaArticulo.Visible = True
      End If
    End With
  End Sub

  ''' <summary>
  ''' Adds conditions to the base class's query for whichever grid is the current primary object.
  ''' Each branch reads only the fields that grid's view filters on.
  ''' </summary>
  Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
    With Me
      If Me.CIPrimaryObject Is Me.GridMovimientos Then
        e.Filter.Add("IDOperario", FilterOperator.Equal, .AdvOperario.Value, FilterType.String)
        e.Filter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, .ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaApunte", FilterOperator.LessThanOrEqual, .ClbFechaHasta.Value, FilterType.Date)
      ElseIf Me.CIPrimaryObject Is Me.GridComprasEfectivo Then
        ' Purchases are limited to the cash payment method and filtered by invoice number, not by
        ' delivery-note number.
        e.Filter.Add("IDFormaPago", FilterOperator.Equal, Me.StrFPEfectivo, FilterType.String)
        e.Filter.Add("IDBancoPropio", FilterOperator.Equal, .AdvBancoPropio.Value, FilterType.String)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, .AdvCentroGestion.Value, FilterType.String)
        e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, .AdvFacturaDesde.Value, FilterType.String)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, .AdvFacturaHasta.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, .AdvTipoArticulo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, .AdvFamiliaArticulo.Value, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, .ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, .ClbFechaHasta.Value, FilterType.Date)
      ElseIf Me.CIPrimaryObject Is Me.GrdAlbAparcados Then
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, .AdvCentroGestion.Value, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, .AdvAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, .AdvAlbaranHasta.Value, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, .ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, .ClbFechaHasta.Value, FilterType.Date)
      Else
        If Me.CIPrimaryObject Is Me.GridVentasEfectivo Then
          e.Filter.Add("IDFormaPago", FilterOperator.Equal, Me.StrFPEfectivo, FilterType.String)
        ElseIf Me.CIPrimaryObject Is Me.GridVentasTarjeta Then
          e.Filter.Add("IDFormaPago", FilterOperator.Equal, Me.StrFPTarjeta, FilterType.String)
        ElseIf Me.CIPrimaryObject Is Me.GridOtrasVentas Then
          ' Other sales exclude both the cash and the card method, so each sale falls into exactly
          ' one of the three sales tabs.
          e.Filter.Add("IDFormaPago", FilterOperator.Different, Me.StrFPEfectivo, FilterType.String)
          e.Filter.Add("IDFormaPago", FilterOperator.Different, Me.StrFPTarjeta, FilterType.String)
        End If
        e.Filter.Add("IDBancoPropio", FilterOperator.Equal, .AdvBancoPropio.Value, FilterType.String)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, .AdvCentroGestion.Value, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, .AdvAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, .AdvAlbaranHasta.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, .AdvTipoArticulo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, .AdvFamiliaArticulo.Value, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, .ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, .ClbFechaHasta.Value, FilterType.Date)
      End If
    End With
  End Sub

  ''' <summary>
  ''' Resets every filter to its load-time default. The centre goes back to the user's centre and
  ''' both dates go back to today, so a cleared filter still covers a single day.
  ''' </summary>
  Private Sub LimpiarFiltros()
    With Me
      .AdvOperario.Text = String.Empty
      .AdvOperario.Value = Nothing
      .AdvBancoPropio.Text = String.Empty
      .AdvBancoPropio.Value = Nothing
      .AdvAlbaranDesde.Text = String.Empty
      .AdvAlbaranDesde.Value = Nothing
      .AdvAlbaranHasta.Text = String.Empty
      .AdvAlbaranHasta.Value = Nothing
      .AdvFacturaDesde.Text = String.Empty
      .AdvFacturaDesde.Value = Nothing
      .AdvFacturaHasta.Text = String.Empty
      .AdvFacturaHasta.Value = Nothing
      .AdvCentroGestion.Text = Me.StrCentroGest
      .AdvCentroGestion.Value = Me.StrCentroGest
      .AdvTipoArticulo.Text = String.Empty
      .AdvTipoArticulo.Value = Nothing
      .AdvTipoArticulo.Text = String.Empty
      .AdvTipoArticulo.Value = Nothing
      .AdvFamiliaArticulo.Text = String.Empty
      .AdvFamiliaArticulo.Value = Nothing

      ' Text and Value are both set so the box shows the date and the query reads it.
      .ClbFechaDesde.Text = Today.Date
      .ClbFechaDesde.Value = Today.Date

      .ClbFechaHasta.Text = Today.Date
      .ClbFechaHasta.Value = Today.Date

    End With
  End Sub
#End Region

#Region "Gestión de TabPages"
  ''' <summary>
  ''' Binds the grid for the selected tab and then re-runs ComprobarTab. Because of Option Compare
  ''' Text, the keys match without regard to case.
  ''' </summary>
  Private Sub CambiarTab()
    'Primero se comprueba si est activo
    If Me.BlnEstadoActivo = True Then
      With Me
        Select Case .TabObras.SelectedTab.Key
          ' The summary tab assigns every grid in turn and ends with the purchases grid as the
          ' primary object, then recalculates the totals from the grids' current rows.
          Case "tbResumenCaja"
            Me.CIPrimaryObject = Me.GridVentasEfectivo
            Me.CIPrimaryObject = Me.GridVentasTarjeta
            Me.CIPrimaryObject = Me.GridOtrasVentas
            Me.CIPrimaryObject = Me.GridMovimientos
            Me.CIPrimaryObject = Me.GridComprasEfectivo
            Me.CalcularTotalesCaja()
          Case "tbVentas"
            Me.CIPrimaryObject = Me.GridVentasEfectivo
          Case "tbVentasTarjeta"
            Me.CIPrimaryObject = Me.GridVentasTarjeta
          Case "tbOtrasVentas"
            Me.CIPrimaryObject = Me.GridOtrasVentas
          Case "tbMovimientosManuales"
            Me.CIPrimaryObject = Me.GridMovimientos
          Case "tbCompras"
            'Se carga el control
            Me.CIPrimaryObject = Me.GridComprasEfectivo
          Case "tbAlbAparcados"
            Me.CIPrimaryObject = Me.GrdAlbAparcados
        End Select
        'Se ajustan los filtros visibles a la pestaña seleccionada
        ComprobarTab()
      End With
    End If
  End Sub
#End Region

#End Region

#End Region

#Region "Handlers"
  ''' <summary>
  ''' The order matters: parameters must be loaded before LoadDatos copies the initial balance and
  ''' enables tab handling.
  ''' </summary>
  Private Sub CIControlCaja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadEnums()
    LoadParams()
    LoadDatos()
  End Sub

  ''' <summary>
  ''' Raised by the base class before it runs the query for the primary object, giving the handler a
  ''' chance to add the screen's filter conditions.
  ''' </summary>
  Private Sub CIControlCaja_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    AplicarFiltros(e)
  End Sub

  Private Sub CIControlCaja_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
    LimpiarFiltros()
  End Sub

  ''' <summary>
  ''' Sends the filter values and totals to the report as formulas. Each formula is set only when
  ''' its source has a value, so empty fields keep the report's own default text.
  ''' </summary>
  Private Sub CIControlCaja_SetReportDesignObjects(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
    With Me
      If Length(.AdvCentroGestion.Value) > 0 Then
        e.Formulas.Item("CentroGestion").Text = CStr(.AdvCentroGestion.Value)
      End If
      If Length(.ClbFechaDesde.Value) > 0 Then
        e.Formulas.Item("FechaDesde").Text = CStr(.ClbFechaDesde.Value)
      End If
      If Length(.ClbFechaHasta.Value) > 0 Then
        e.Formulas.Item("FechaHasta").Text = CStr(.ClbFechaHasta.Value)
      End If
      If Length(.AdvAlbaranDesde.Value) > 0 Then
        e.Formulas.Item("AlbaranDesde").Text = CStr(.AdvAlbaranDesde.Value)
      End If
      If Length(.AdvAlbaranHasta.Value) > 0 Then
        e.Formulas.Item("AlbaranHasta").Text = CStr(.AdvAlbaranHasta.Value)
      End If

      If Length(.NtbSaldoInicialCaja.Value) > 0 Then
        e.Formulas.Item("CajaInicial").Text = CStr(.NtbSaldoInicialCaja.Value)
      End If
      If Length(.NtbTotalCaja.Value) > 0 Then
        e.Formulas.Item("ImporteActual").Text = CStr(.NtbTotalCaja.Value)
      End If
      If Length(.NtbSaldoInicialCaja.Value) > 0 AndAlso Length(.NtbTotalCaja.Value) > 0 Then
        ' Initial balance minus current total; for example, initial 100 and total 420 give -320.
        e.Formulas.Item("DiferenciaCajas").Text = CStr(CDbl(.NtbSaldoInicialCaja.Value) - CDbl(.NtbTotalCaja.Value))
      End If
    End With
    ' Runs after the formulas so the subreports use the same dates and centre the formulas show.
    Me.CargarDatatablesenSubReports(e)
  End Sub

  ''' <summary>
  ''' Builds its own filter from the dates and centre only, adding each condition only when the
  ''' field holds a value. It then loads the grouped income and expense views into the report's two
  ''' subreports.
  ''' </summary>
  Private Sub CargarDatatablesenSubReports(ByRef e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs)
    Dim dtTableIngresos As DataTable
    Dim dtTableGastos As DataTable
    Dim flt As New Cyrinex.Expertis.Engine.Filter
    With Me
      If Length(.ClbFechaDesde.Value) > 0 Then
        flt.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, .ClbFechaDesde.Value, FilterType.Date)
      End If
      If Length(.ClbFechaHasta.Value) > 0 Then
        flt.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, .ClbFechaHasta.Value, FilterType.Date)
      End If
      If Length(.AdvCentroGestion.Value) > 0 Then
        flt.Add("IDCentroGestion", FilterOperator.Equal, .AdvCentroGestion.Value, FilterType.Numeric)
      End If

      ' Each call creates a new DataEngine and reads one view with the same filter, so both
      ' subreports cover the same range.
      dtTableIngresos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vRptGestionCajaIngresosAgrupada", flt)
      dtTableGastos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vRptGestionCajaGastosAgrupada", flt)

      e.Subreports("Ingresos").DataSource = dtTableIngresos
      e.Subreports("Gastos").DataSource = dtTableGastos
    End With
  End Sub

  Private Sub CIControlCaja_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
    ' Makes the export ask the user for its options instead of using fixed ones.
    e.Options.PromptUser = True
  End Sub

  ''' <summary>
  ''' When only the start date is filled, the end date copies it, so the range becomes that single
  ''' day instead of being open-ended.
  ''' </summary>
  Private Sub ClbFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaDesde.Validating
    If Length(Me.ClbFechaDesde.Text) > 0 AndAlso Length(Me.ClbFechaHasta.Text) = 0 Then
      Me.ClbFechaHasta.Text = Me.ClbFechaDesde.Text
    End If
  End Sub

  ''' <summary>
  ''' Mirrors the start-date handler: when only the end date is given, the start date copies it.
  ''' </summary>
  Private Sub ClbFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaHasta.Validating
    If Length(Me.ClbFechaHasta.Text) > 0 AndAlso Length(Me.ClbFechaDesde.Text) = 0 Then
      Me.ClbFechaDesde.Text = Me.ClbFechaHasta.Text
    End If
  End Sub

  Private Sub TabObras_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabObras.SelectedTabChanged
    CambiarTab()
  End Sub

  ''' <summary>
  ''' The bank search offers only banks flagged as cash, the same check LoadDatos uses for the
  ''' default bank.
  ''' </summary>
  Private Sub AdvBancoPropio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvBancoPropio.SetPredefinedFilter
    e.Filter.Add("Caja", FilterOperator.Equal, True, FilterType.Boolean)
  End Sub

  ''' <summary>
  ''' On the summary tab, running the query calls CambiarTab again so the totals are recalculated;
  ''' on other tabs this handler does nothing more.
  ''' </summary>
  Private Sub ExecuteQuery_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteQuery.Click
    If TabObras.SelectedTab.Key = Me.TbResumenCaja.Key Then
      CambiarTab()
    End If
  End Sub
#End Region

End Class
