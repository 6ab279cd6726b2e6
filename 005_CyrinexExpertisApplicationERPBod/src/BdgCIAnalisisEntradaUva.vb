' Query screen for grape-entry analysis results. Before each query it builds the filter from the
' range and equality controls. After each query it writes the Neto-weighted average of
' ValorNumerico over the loaded grid rows into txtTotalValorMedio. A grid action opens the entry
' form for the selected row's IDEntrada.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Public Class BdgCIAnalisisEntradaUva
  Inherits CIMnto

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    Me.Grid.Actions.Add("Ver Entradas uva", AddressOf AccionAbrirEntradasUva)
  End Sub

#End Region

  Private Sub BdgCIAnalisisEntradaUva_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, AdvNEntradaD.Text, FilterType.Guid)
    e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, AdvNEntradaH.Text, FilterType.Guid)

    e.Filter.Add("IdAnalisis", FilterOperator.Equal, AdvIdAnalisis.Text, FilterType.Guid)
    e.Filter.Add("IdVariable", FilterOperator.Equal, AdvIdVariable.Text, FilterType.Guid)

    e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, CldFechaD.Value, FilterType.Date)
    e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, CldFechaH.Value, FilterType.Date)


    ' The IDFinca filter is only added when the control has text, and it is passed as the
    ' control's Value rather than its Text.
    If Len(advIDFinca.Text) > 0 Then
      e.Filter.Add(New GuidFilterItem("IDFinca", Me.advIDFinca.Value))
    End If

    e.Filter.Add("IDProveedorFra", FilterOperator.Equal, Me.advIDProveedorFra.Text, FilterType.Guid)
    e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.advIDMunicipio.Text, FilterType.Guid)

    ' A zero or null bound is treated as no bound, so a limit of exactly 0 cannot be applied.
    If [Global].Nz(Me.txtValorDesde.Value, 0) <> 0 Then
      e.Filter.Add("ValorNumerico", FilterOperator.GreaterThanOrEqual, Me.txtValorDesde.Value, FilterType.Numeric)
    End If

    If [Global].Nz(Me.txtValorHasta.Value, 0) <> 0 Then
      e.Filter.Add("ValorNumerico", FilterOperator.LessThanOrEqual, Me.txtValorHasta.Value, FilterType.Numeric)
    End If
  End Sub

  Private Sub AccionAbrirEntradasUva()
    ' Rows with a null IDEntrada open nothing.
    If Not IsDBNull(Me.Grid.GetValue("IDEntrada")) Then
      UI.ExpertisApp.OpenForm("BDGENTR", New Cyrinex.Expertis.Engine.NumberFilterItem("IDEntrada", Me.Grid.GetValue("IDEntrada")), Nothing, Nothing)
    End If

  End Sub

  ''' <summary>
  ''' Weighted mean, e.g. Neto 100 at 12 and Neto 300 at 14 gives (1200+4200)/400 = 13.5.
  ''' </summary>
  Private Sub Sumar()
    Dim dt As DataTable
    Dim reg As DataRow
    Dim total As Double = 0
    Dim totalValorMedio As Double = 0
    dt = Grid.DataSource
    If Not dt Is Nothing Then
      For Each reg In dt.Rows
        total += [Global].Nz(reg("Neto"), 0)
        totalValorMedio += ([Global].Nz(reg("ValorNumerico"), 0) * [Global].Nz(reg("Neto"), 0))
      Next
    End If
    ' An empty grid, no DataSource or zero total Neto shows 0 instead of dividing by zero.
    If total <> 0 Then
      txtTotalValorMedio.Text = totalValorMedio / total
    Else
      txtTotalValorMedio.Text = 0
    End If
  End Sub

  ''' <summary>
  ''' Recomputes the total after every query so it matches the rows just loaded.
  ''' </summary>
  Private Sub BdgCIAnalisisEntradaUva_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
    Sumar()
  End Sub

End Class
