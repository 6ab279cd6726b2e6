' Lists analysis results in a grid, filtered by deposit and date ranges, Vino, analysis, variable,
' operation type, classification and optional numeric value bounds. The constructor blanks the
' value boxes, and Load then sets them to 0 and adds a grid action that opens the row's analysis
' operation. Before each query, the QueryExecuting handler turns the filter controls into
' conditions. Clearing the filters empties the date boxes and resets the value boxes to 0.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIResultAnalisis
  Inherits CIMnto

  Public Sub New()
    MyBase.New()
    InitializeComponent()
    Me.NTxtValorDesde.Value = System.DBNull.Value
    Me.NTxtValorHasta.Value = System.DBNull.Value
  End Sub

  Private Sub BdgCIResultAnalisis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Grid.Actions.Add("Ver Operación de Análisis", New ActionProcedure(AddressOf VerOperacion))
    Me.NTxtValorDesde.Value = 0
    Me.NTxtValorHasta.Value = 0
  End Sub

  Private Sub VerOperacion()
    ' Opens BDGOPERCN limited to the NOperacion of the current grid row.
    ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", FilterOperator.Equal, Me.Grid.Value("NOperacion")), Nothing, Nothing)
  End Sub


  Private Sub BdgCIResultAnalisis_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' Each GreaterThanOrEqual and LessThanOrEqual pair makes an inclusive range, so both the Desde
    ' and Hasta deposit are included.
    e.Filter.Add("IdDeposito", FilterOperator.GreaterThanOrEqual, Me.AdvIdDepositoD.Text, FilterType.String)
    e.Filter.Add("IdDeposito", FilterOperator.LessThanOrEqual, Me.AdvIdDepositoH.Text, FilterType.String)
    e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.dttFechaDesde.Text, FilterType.DateTime)
    e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.dttFechaHasta.Text, FilterType.DateTime)
    e.Filter.Add("Vino", FilterOperator.Equal, Me.AdvIdArticuloP.Text, FilterType.String)
    e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.AdvIdAnalisis.Text, FilterType.String)
    e.Filter.Add("IdVariable", FilterOperator.Equal, Me.AdvIdVariable.Text, FilterType.String)
    e.Filter.Add("IDTipoOperacion", FilterOperator.Equal, Me.AdvIdTipoOp.Text, FilterType.String)
    ' Unlike the conditions above, IdClasificacion is compared as Numeric.
    e.Filter.Add("IdClasificacion", FilterOperator.Equal, Me.AdvIdClasifOp.Text, FilterType.Numeric)
    ' Zero, or no value (as New leaves it until Load, and opening queries first), means no
    ' lower bound, so a range cannot start exactly at zero. Load and OnFilterCleared put 0 here.
    If Nz(Me.NTxtValorDesde.Value, 0) <> 0 Then
      e.Filter.Add("ValorNumerico", FilterOperator.GreaterThanOrEqual, Me.NTxtValorDesde.Value, FilterType.Numeric)
    End If
    If Nz(Me.NTxtValorHasta.Value, 0) <> 0 Then
      e.Filter.Add("ValorNumerico", FilterOperator.LessThanOrEqual, Me.NTxtValorHasta.Value, FilterType.Numeric)
    End If
  End Sub
  Private Sub BdgCIResultAnalisis_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
    ' Only the date boxes are emptied here, through their inner TextBox.
    Me.dttFechaDesde.TextBox.Clear()
    Me.dttFechaHasta.TextBox.Clear()
  End Sub
  Protected Overrides Sub OnFilterCleared(ByVal e As System.EventArgs)
    ' Puts back the 0 that QueryExecuting reads as no bound on ValorNumerico.
    Me.NTxtValorDesde.Value = 0
    Me.NTxtValorHasta.Value = 0
  End Sub
End Class
