' Lists works on estates, filtered by work, estate, work type and two date windows, and lets the
' user act on the results. Load registers one toolbar action and two grid actions. QueryExecuting
' builds the filter from the search controls, and FilterClearing resets only the date controls.
' The toolbar action sends the checked rows to a bulk cost-per-kg calculation and then re-runs the
' query, while the grid actions open the work or estate of the current row.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgCIObraFinca

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub BdgCICosteVino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadToolBarActions()
        LoadGridActions()

    End Sub

    ''' <summary>
    ''' Unchecking first keeps checks from the previous result from carrying into the new one.
    ''' </summary>
    Private Sub BdgCICosteVino_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.Grid.UnCheckAllRecords()
        e.Filter.Add("IDObra", FilterOperator.Equal, Me.advIDObra.Value)
        e.Filter.Add("IDFinca", FilterOperator.Equal, Me.advIDFinca.Value, FilterType.Guid)
        e.Filter.Add("IDTipoObra", FilterOperator.Equal, Me.advIDTipoObra.Text)
        ' Start on or after FechaInicio and end on or before FechaFin keep works lying wholly
        ' inside that range.
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.clbFechaInicio.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.LessThanOrEqual, Me.clbFechaFin.Value, FilterType.DateTime)
        ' This second pair keeps works that started by FechaInicioHasta and ended on or after
        ' FechaFinDesde.
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.clbFechaInicioHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.GreaterThanOrEqual, Me.clbFechaFinDesde.Value, FilterType.DateTime)

    End Sub

    Private Sub BdgCIObraFinca_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Limpiar()
    End Sub


    Private Sub LoadToolBarActions()
        With Me.FormActions
            .Add("Calcular Coste por Kg. de Uva", AddressOf AccioncalcularCosteKg, ExpertisApp.GetIcon("xMovimStock.ico"))

        End With

    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Obra", AddressOf AccionAbrirObra, ExpertisApp.GetIcon("xConfigFormula.ico"))
        Me.Grid.Actions.Add("Abrir Finca", AddressOf AccionAbrirFinca, ExpertisApp.GetIcon("xElementosAmort.ico"))

    End Sub

    ''' <summary>
    ''' Only checked rows are processed, and nothing runs when none are checked.
    ''' </summary>
    Private Sub AccioncalcularCosteKg()
        Dim dtInputs As DataTable = Me.Grid.CheckedRecords


        If Not IsNothing(dtInputs) AndAlso dtInputs.Rows.Count > 0 Then

            Me.Cursor = Cursors.WaitCursor
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Bodega.BdgEntrada.AccioncalcularCosteKgMasivo, dtInputs)
            Me.Cursor = Cursors.Default

            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.")

            ' Re-running the query shows the recalculated costs in the grid.
            Me.Execute()

        End If



    End Sub

    ''' <summary>
    ''' Work, estate and type criteria are left as they are.
    ''' </summary>
    Private Sub Limpiar()
        Me.clbFechaInicio.Value = DBNull.Value
        Me.clbFechaFin.Value = DBNull.Value

        Me.clbFechaInicioHasta.Value = DBNull.Value
        Me.clbFechaFinDesde.Value = DBNull.Value
    End Sub

    Private Sub AccionAbrirObra()

        ' Opening is skipped when the current row has no work.
        If Not IsDBNull(Me.Grid.GetValue("IDObra")) Then

            ExpertisApp.OpenForm("MGEO", New StringFilterItem("IDObra", FilterOperator.Equal, Me.Grid.GetValue("IDObra")))

        End If

    End Sub

    Private Sub AccionAbrirFinca()

        If Not IsDBNull(Me.Grid.GetValue("IDFinca")) Then

            ExpertisApp.OpenForm("MntoFinca", New StringFilterItem("IDFinca", FilterOperator.Equal, Me.Grid.GetValue("IDFinca")))

        End If

    End Sub
End Class
