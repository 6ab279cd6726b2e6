' Query form for supplier rejections: on load it fills two yes/no combos and adds a grid action,
' and each time the query runs it turns the search controls into filter items on the event's
' filter. Clearing the filter resets the controls that AplicarFiltros reads, so both methods must
' be updated together when a control is added. The grid action opens the incident form for the
' chosen row's incident.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class CIRechazosProveedor

#Region "Campos"

#End Region

#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

#End Region

#Region "Propiedades"

#End Region

#Region "Métodos privados"

    Private Sub AccionAbrirIncidenciaProv()

        ' Opens the MCINCEXT form restricted to the IDIncidencia the grid returns, compared as a
        ' string, with both trailing arguments left empty.
        ExpertisApp.OpenForm("MCINCEXT", New FilterItem("IDIncidencia", FilterOperator.Equal, Grid.GetValue("IDIncidencia"), FilterType.String), Nothing, Nothing)

    End Sub

    Private Sub LoadDatos()

        ' Fijamos el origen de datos del combo IncluirDocumentacion
        CmbIncluir8D.DataSource = EnumData.EnumView("enumBoolean")
        ' Starting value 2 matches what LimpiarFiltros restores, so a fresh form and a cleared
        ' form filter the same way.
        CmbIncluir8D.Value = 2

        ' Fijamos el origen de datos del combo recepcionado
        CmbRecepcionado.DataSource = EnumData.EnumView("enumBoolean")
        CmbRecepcionado.Value = 2

        'Añadimos la accion de abrir incidencia de proveedor
        Grid.Actions.Add("Abrir Incidencias Proveedor", AddressOf AccionAbrirIncidenciaProv)
    End Sub

    ' Aplica los filtros seleccionados por el usuario
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        ' These items are added on every query; two items on one date field, such as
        ' FechaEntregaDocumentacion from ClbFechaDesde to ClbFechaHasta, form an inclusive range.
        e.Filter.Add("IDIncidencia", FilterOperator.Equal, AdvProblema.Value, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value, FilterType.String)

        e.Filter.Add("FechaEntregaDocumentacion", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaEntregaDocumentacion", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.Date)
        e.Filter.Add("FechaRealDocumentacion", FilterOperator.GreaterThanOrEqual, ClbFechaRecepDesde.Value, FilterType.Date)
        e.Filter.Add("FechaRealDocumentacion", FilterOperator.LessThanOrEqual, ClbFechaRecepHasta.Value, FilterType.Date)


        ' Only Si or No add a condition; any other value leaves IncluirDocumentacion unfiltered.
        If CmbIncluir8D.Value <> enumBoolean.Indistinto Then
            Select Case CmbIncluir8D.Value
                Case enumBoolean.Si
                    e.Filter.Add("IncluirDocumentacion", FilterOperator.Equal, True, FilterType.Bool)
                Case enumBoolean.No
                    e.Filter.Add("IncluirDocumentacion", FilterOperator.Equal, False, FilterType.Bool)
            End Select
        End If

        ' Nz turns a null selection into Indistinto, so it adds nothing. Si and No add null checks
        ' on FechaRealDocumentacion with opposite flags, selecting rows by whether that date is
        ' filled in.
        If Nz(CmbRecepcionado.Value, enumBoolean.Indistinto) <> enumBoolean.Indistinto Then
            Select Case CmbRecepcionado.Value
                Case enumBoolean.Si
                    e.Filter.Add(New IsNullFilterItem("FechaRealDocumentacion", False))
                Case enumBoolean.No
                    e.Filter.Add(New IsNullFilterItem("FechaRealDocumentacion", True))
            End Select
        End If

    End Sub

    ' Limpia los filtros seleccionados
    Private Sub LimpiarFiltros()

        ' Both Text and Value are cleared, so the control shows nothing and AplicarFiltros reads
        ' no stale value.
        AdvProblema.Text = String.Empty
        AdvProblema.Value = Nothing

        AdvProveedor.Text = String.Empty
        AdvProveedor.Value = Nothing

        AdvArticulo.Text = String.Empty
        AdvArticulo.Value = Nothing

        ClbFechaDesde.Value = Nothing
        ClbFechaDesde.Text = String.Empty
        ClbFechaHasta.Value = Nothing
        ClbFechaHasta.Text = String.Empty

        ClbFechaRecepDesde.Value = Nothing
        ClbFechaRecepDesde.Text = String.Empty

        ClbFechaRecepHasta.Value = Nothing
        ClbFechaRecepHasta.Text = String.Empty

        CmbIncluir8D.Value = 2

        CmbRecepcionado.Value = 2
    End Sub

#End Region

#Region "Métodos protegidos"

#End Region

#Region "Métodos públicos"

#End Region

#Region "Métodos de eventos"

    Private Sub CIRechazosProveedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub CIRechazosProveedor_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' e is passed by reference, so the filter items added there reach the query being run.
        AplicarFiltros(e)
    End Sub

    Private Sub CIRechazosProveedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

#End Region

End Class
