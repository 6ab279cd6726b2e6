' When a query runs, this window checks that both date filters are filled in, asks a business task
' for the annual declaration rows in that range, shows them in the grid and fills three total
' fields by summing grid columns; otherwise it shows an information message.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class CIDeclaracionAnual

#Region "Constructores"

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Eventos de Controles"

    Private Sub CIDeclaracionAnual_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' Only checks that each date box has some text, not that it is a valid date.
        Dim blnHayFechaDesdeFechaHasta = Length(ClbFechaDesde.Text) > 0 AndAlso Length(ClbFechaHasta.Text) > 0

        If blnHayFechaDesdeFechaHasta Then

            Dim dtt As New Business.Negocio.Articulo.datCalcularDeclaAnualPV(ClbFechaDesde.Text, ClbFechaHasta.Text)
            Dim dttDeclaracionAnual As DataTable = ExpertisApp.ExecuteTask(Of Business.Negocio.Articulo.datCalcularDeclaAnualPV, DataTable)(AddressOf Business.Negocio.Articulo.CalcularDeclaracionAnualPuntoVerde, dtt)

            Me.BindEditEvents(dttDeclaracionAnual)

            Grid.DataSource = dttDeclaracionAnual
            ' The totals are read after the grid is rebound, so they sum the rows just loaded.
            fwiTotalCantidadAnualEnvases.Value = Grid.GetTotal(Grid.Columns("CantidadAnualEnvases"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiTotalCantidadAnualKgs.Value = Grid.GetTotal(Grid.Columns("CantidadAnualKgs"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiTotalContribucionAnual.Value = Grid.GetTotal(Grid.Columns("ContribucionAnual"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Else
            ' This branch leaves the grid and totals as they were.
            ExpertisApp.GenerateMessage("Debes seleccionar la fecha desde y hasta para el filtrado de la ventana.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub


#End Region

End Class
