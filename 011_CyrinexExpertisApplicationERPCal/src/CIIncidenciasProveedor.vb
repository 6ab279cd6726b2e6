' Drives a search screen of incidents filtered by supplier, article, problem, closing date and
' closed state, with results shown in a grid. On load it fills the closed-state combo and
' registers two grid actions. Before each query it turns the screen's controls into filter
' conditions. When filters are cleared it resets those same controls. Each grid action opens
' another form filtered on the selected row's key. Option Compare Text makes string comparisons in
' this file text-based rather than binary.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CIIncidenciasProveedor

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' Each control adds one condition to the query's filter. The two FechaCierre conditions together
  ''' form an inclusive range from ClbFechaDesde to ClbFechaHasta.
  ''' </summary>
  Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
    e.Filter.Add("IDIncidencia", FilterOperator.Equal, Me.AdvProblema.Text, FilterType.String)
    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
    e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Text, FilterType.String)
    e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
    e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)

    ' A blank combo adds no Cerrada condition, so open and closed incidents are both returned.
    ' Only True or False narrows the results.
    If (Me.CmbCerrado.Value <> enumBoolean.BlankValue) Then
      Select Case Me.CmbCerrado.Value
        Case enumBoolean.True
          e.Filter.Add("Cerrada", FilterOperator.Equal, True)
        Case enumBoolean.False
          e.Filter.Add("Cerrada", FilterOperator.Equal, False)
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Both Text and Value are cleared on each search box so that neither one keeps a stale
  ''' selection. The labels beside the boxes are emptied too.
  ''' </summary>
  Private Sub LimpiarFiltros()
    Me.AdvProblema.Text = String.Empty
    Me.AdvProblema.Value = Nothing

    Me.AdvArticulo.Text = String.Empty
    Me.AdvArticulo.Value = Nothing

    Me.AdvProveedor.Text = String.Empty
    Me.AdvProveedor.Value = Nothing

    Me.ClbFechaDesde.Value = Nothing
    Me.ClbFechaDesde.Text = String.Empty
    Me.ClbFechaHasta.Value = Nothing
    Me.ClbFechaHasta.Text = String.Empty
    Me.ULblProblema.Text = String.Empty
    Me.ULblProveedor.Text = String.Empty
    Me.ULblArticulo.Text = String.Empty
    ' Resetting the combo to BlankValue means the next AplicarFiltros call skips the Cerrada
    ' filter.
    Me.CmbCerrado.Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.BlankValue)
  End Sub

  ''' <summary>
  ''' The combo lists the enumBoolean values and starts blank, so the first query has no
  ''' closed-state restriction.
  ''' </summary>
  Private Sub LoadDatos()
    Me.CmbCerrado.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumBoolean")
    Me.CmbCerrado.Value = enumBoolean.BlankValue
  End Sub

  ''' <summary>
  ''' Each action reads its key from the grid's current row through Grid.GetValue.
  ''' </summary>
  Private Sub LoadGridActions()
    Me.Grid.Actions.Add("Abrir Incidencia", AddressOf Me.AccionAbrirIncidencia)
    Me.Grid.Actions.Add("Abrir Proveedor", AddressOf Me.AccionAbrirProveedor)

  End Sub

  ''' <summary>
  ''' An open MCINCEXT is closed first, so it reopens filtered on the selected row's IDIncidencia
  ''' instead of keeping its earlier filter.
  ''' </summary>
  Private Sub AccionAbrirIncidencia()
    ' construimos una acción de apertura del formulario
    If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen("MCINCEXT") Then
      Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm("MCINCEXT")
    End If

    Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MCINCEXT", _
                                                     New Cyrinex.Expertis.Engine.FilterItem("IDIncidencia", FilterOperator.Equal, Me.Grid.GetValue("IDIncidencia")), _
                                                     Nothing, Nothing)
  End Sub

  ''' <summary>
  ''' Follows the same close-then-open pattern as AccionAbrirIncidencia, but for MPROV, filtered on
  ''' the row's IDProveedor.
  ''' </summary>
  Private Sub AccionAbrirProveedor()
    ' construimos una acción de apertura del formulario
    If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen("MPROV") Then
      Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm("MPROV")
    End If

    Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MPROV", _
                                                     New Cyrinex.Expertis.Engine.FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), _
                                                     Nothing, Nothing)
  End Sub

  '*************************************
  '* Eventos del formulario
  '*************************************

  Private Sub CIIncidenciasProveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadDatos()
    LoadGridActions()
  End Sub

  ''' <summary>
  ''' The filter is passed ByRef, so the conditions added here apply to the query that is about to
  ''' run.
  ''' </summary>
  Private Sub CIIncidenciasProveedor_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' aplicamos los filtros de la pantalla
    AplicarFiltros(e)
  End Sub

  Private Sub CIIncidenciasProveedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
    LimpiarFiltros()
  End Sub

End Class
