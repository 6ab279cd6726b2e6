' Filters internal incidents by date range and customer, then fetches three tables with one shared
' filter: one for the grid and two for reports. The query event builds the filter and refreshes
' all three fields, and the filter-clearing event resets the inputs. Report requests read the
' stored tables, so reports get data only after a query has run. Text comparison also makes the
' report alias match in the Select Case ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Calidad

Public Class CINumeroIncidenciasCliente

    Private DtInf As DataTable
    Private DtInfArt As DataTable
    Private DtInfArtCausas As DataTable

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' A condition is added only when its control holds a value, so an empty form yields an empty
    ''' filter for all three tasks. Both date bounds are inclusive and are sent as strings.
    ''' </summary>
    Private Sub AplicarFiltros()

        Dim oIncidencia As New IncidenciaInterna
        Dim FilInfo As New Filter

        If Length(Me.ClbFechaDesde.Value) > 0 Then
            FilInfo.Add("FechaIncidencia", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.String)
        End If
        If Length(Me.ClbFechaHasta.Value) > 0 Then
            FilInfo.Add("FechaIncidencia", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.String)
        End If
        If Length(Me.AdvCliente.Value) > 0 Then
            FilInfo.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.Numeric)
        End If

        ' All three tables come from the same filter, so the grid and the reports cover the same
        ' set of incidents.
        Me.DtInf = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf IncidenciaInterna.ObtenerDtInfo, FilInfo)
        Me.DtInfArt = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf IncidenciaInterna.ObtenerDtInfArt, FilInfo)
        Me.DtInfArtCausas = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf IncidenciaInterna.ObtenerDtInfArtCausas, FilInfo)
        Me.Grid.DataSource = DtInf
        Me.BindEditEvents(DtInf)

    End Sub

    Private Sub LimpiarFiltros()

        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
        Me.AdvCliente.Text = String.Empty
        Me.AdvCliente.Value = Nothing
        Me.ULblCliente.Text = String.Empty

    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Cliente", AddressOf Me.AccionAbrirCliente)
    End Sub

    ''' <summary>
    ''' Any open customer form is closed first, so the new one opens filtered on the IDCliente of
    ''' the selected row.
    ''' </summary>
    Private Sub AccionAbrirCliente()
        If ExpertisApp.IsFormOpen("MCLIENTE") Then ExpertisApp.CloseForm("MCLIENTE")
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    Private Sub CINumeroIncidenciasCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
    End Sub

    Private Sub CINumeroIncidenciasCliente_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros()
    End Sub

    Private Sub CINumeroIncidenciasCliente_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        LimpiarFiltros()
    End Sub

    Private Sub CINumeroIncidenciasCliente_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        ' Both article aliases share one table, and a table that is still Nothing cancels the
        ' report instead of binding no data.
        Select Case e.Alias
            Case "NumeroIncidenciasArticulo", "NumeroIncidenciasArticuloCausas"
                If Not Me.DtInfArt Is Nothing Then
                    e.DataSource = Me.DtInfArt
                Else
                    e.Cancel = True
                End If
            ' The causes subreport reads its own table, which is filled in the same query.
            Case "SubinformeCausas"
                If Not Me.DtInfArtCausas Is Nothing Then
                    e.DataSource = Me.DtInfArtCausas
                Else
                    e.Cancel = True
                End If
        End Select
    End Sub

End Class
