' Runs a query screen: on load it fills three state combos and adds two grid actions, and each
' query run turns the filter controls into conditions on IDOrden, IdArticulo, IdCentro and Estado.
' Clearing the filter puts the controls back to their start values, and the report with alias LAOF
' gets the same conditions as the grid. The two order pickers are linked: choosing a start order
' fills the end order, and an end below the start raises a warning. Option Compare Text makes text
' comparisons in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Public Class MntoCIAvanceOrden

#Region "Variables Privadas"

#End Region

#Region "Variables/Propiedades Públicas"

#End Region

#Region "Metodos Privados"
    ''' <summary>
    ''' All three combos list the same enumofEstado values. The two exclusion combos start at 4 and
    ''' 5, and LimpiarFiltros sets the same two values, so change both places together.
    ''' </summary>
    Private Sub LoadEnums()
        Me.CmbEstadoDif1.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif2.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoEq.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub
    ''' <summary>
    ''' Returns the filter controls to the state LoadEnums leaves them in. For the order and centre
    ''' pickers the typed text is cleared as well as the value. CmbEstadoEq is not touched, so its
    ''' choice stays after a clear.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvOrdenDesde.Value = Nothing
        Me.AdvOrdenDesde.TextBox.Clear()
        Me.AdvOrdenHasta.Value = Nothing
        Me.AdvOrdenHasta.TextBox.Clear()
        Me.AdvArticulo.Value = Nothing
        Me.AdvCentro.Value = Nothing
        Me.AdvCentro.TextBox.Clear()
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub
    ''' <summary>
    ''' Called on every query run. The two IDOrden conditions form an inclusive range: Desde 100 and
    ''' Hasta 200 keep orders 100 through 200. Estado must differ from both exclusion combos and
    ''' equal CmbEstadoEq.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        e.Filter.Add("IdCentro", FilterOperator.Equal, Me.AdvCentro.Value, FilterType.String)

        e.Filter.Add("Estado", FilterOperator.Different, Me.CmbEstadoDif1.Value)
        e.Filter.Add("Estado", FilterOperator.Different, Me.CmbEstadoDif2.Value)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstadoEq.Value)
    End Sub
    ''' <summary>
    ''' Each action reads its key from the grid row that is current when it runs, and opens the
    ''' linked form filtered to that key.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New Engine.UI.ActionProcedure(AddressOf AccionAbrirArticulo), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
        Me.Grid.Actions.Add("Abrir Orden Fabricación", New Engine.UI.ActionProcedure(AddressOf AccionAbrirOrden), Engine.UI.ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub
    Private Sub AccionAbrirArticulo()
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MARTICULO", New Engine.FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")))
    End Sub
    Private Sub AccionAbrirOrden()
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MORDFABR", New Engine.FilterItem("IDOrden", FilterOperator.Equal, Me.Grid.GetValue("IDOrden")))
    End Sub
#End Region
#Region "Eventos de Formularios"
    Private Sub MntoCIAvanceOrden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadEnums()
        LoadGridActions()
    End Sub
#End Region
#Region "Eventos de Filtro de Consulta"
    Private Sub MntoCIAvanceOrden_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub
    Private Sub MntoCIAvanceOrden_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub
#End Region

#Region "Eventos Impresión Informes"
    Private Sub MntoCIAvanceOrden_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            Case "LAOF"
                ' Same conditions as AplicarFiltros, so the report matches the grid; change both
                ' together. Only the "LAOF" report gets these filters, other aliases get none. As in the
                ' query, a criterion left empty does not restrict it.
                Dim f As New CIMntoFilter(e.Filter)
                f.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value)
                f.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value)
                f.Add("IdArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
                f.Add("IdCentro", FilterOperator.Equal, Me.AdvCentro.Value, FilterType.String)

                f.Add("Estado", FilterOperator.Different, Me.CmbEstadoDif1.Value)
                f.Add("Estado", FilterOperator.Different, Me.CmbEstadoDif2.Value)
                f.Add("Estado", FilterOperator.Equal, Me.CmbEstadoEq.Value)

        End Select
    End Sub
#End Region

#Region "Eventos de Búsquedas Avanzadas"
    ''' <summary>
    ''' Picking a start order copies it into the end order, so choosing 150 sets the range to
    ''' 150..150. The user can then widen the end.
    ''' </summary>
    Private Sub AdvOrdenDesde_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 Then
            Me.AdvOrdenHasta.Value = Me.AdvOrdenDesde.Value
        End If
    End Sub
    Private Sub AdvOrdenHasta_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenHasta.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 And Length(Me.AdvOrdenHasta.Value) > 0 Then
            ' CLng compares the values as numbers, not text. Desde 120 with Hasta 95 shows the
            ' warning and puts focus back on the end picker, which keeps its value.
            If CLng(AdvOrdenDesde.Value) > CLng(AdvOrdenHasta.Value) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Orden Hasta no puede ser más pequeña que la Orden Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.AdvOrdenHasta.Focus()
            End If
        End If
    End Sub
#End Region

End Class
