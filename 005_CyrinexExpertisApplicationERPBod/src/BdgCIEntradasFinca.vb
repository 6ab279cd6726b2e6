' Provides a query form over grape intake entries that can be filtered by supplier, cartillista,
' entry number, date, variety, municipality, finca, vintage and vineyard attributes. On load it
' registers the grid actions, reads the market and the latest vintage, binds enumerations and
' defaults the vintage filter. Each query turns the criteria controls into filter items. After
' results arrive, it totals net weight and a net-weighted average grade. The finca criterion
' relies on a Guid captured from the advanced-search selection rather than on the box text. Grid
' actions open related forms filtered by the current row.
#Region "Option & Imports"

Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CommonDialogs
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General

#End Region

''' <summary>
''' The FilterCleared, QueryExecuting and QueryExecuted events handled below are raised by the
''' CIMnto base form.
''' </summary>
Public Class BdgCIEntradasFinca
    Inherits CIMnto

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

#Region "Constantes constantes"

    ''' <summary>
    ''' These form keys are shared by IsFormOpen, CloseForm and OpenForm, so each action addresses
    ''' one form consistently.
    ''' </summary>
    Private Const CN_Cartillista As String = "BdgCartillista"
    Private Const CN_Finca As String = "MntoFinca"
    Private Const CN_Proveedor As String = "MPROV"

#End Region

#Region "Variables a nivel de form"

    ''' <summary>
    ''' mstrIDMercado is read once at load and limits supplier searches. mIDFinca is the Guid of the
    ''' chosen finca. mintUltimaVendimia is the default vintage restored whenever the filter is
    ''' cleared.
    ''' </summary>
    Private mstrIDMercado As String
    Private mIDFinca As Guid
    Private mintUltimaVendimia As Integer

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Writes the total net and the net-weighted mean grade into the summary fields. For rows with
    ''' Neto 100 and Grado 12, then Neto 300 and Grado 14, the first row gives 100 and 12. The
    ''' second gives (100*12 + 300*14) / 400 = 13.5 and a total of 400.
    ''' </summary>
    Private Sub Sumar()

        Dim dblNeto, dblNetoTotal, dblGrado, dblGradoTotal As Double
        Dim dtTable As DataTable = CType(Me.Grid.DataSource, DataTable)
        Dim dRow As DataRow

        ' With no data source, both fields show 0.
        If Not dtTable Is Nothing Then
            For Each dRow In dtTable.Rows
                ' Concatenating with an empty string turns DBNull into "", so rows missing either
                ' Neto or Grado are skipped and never reach the Double conversion.
                If (Length(dRow("Neto") & String.Empty) > 0 And (Length(dRow("Grado") & String.Empty) > 0)) Then
                    dblNeto = CType(dRow("Neto"), Double)
                    dblGrado = CType(dRow("Grado"), Double)
                    ' Guards against division by zero when the running net is 0. In that case the
                    ' previous average is kept.
                    If dblNetoTotal + dblNeto > 0 Then dblGradoTotal = ((dblNetoTotal * dblGradoTotal) + (dblNeto * dblGrado)) / (dblNetoTotal + dblNeto)
                    dblNetoTotal = dblNetoTotal + dblNeto
                End If
            Next
        End If

        fwiEntregado.Text = CStr(dblNetoTotal)
        fwiGradoMedio.Text = CStr(dblGradoTotal)

    End Sub

#End Region

#Region "Form Loading Methods"

    ''' <summary>
    ''' LoadERPData must run before LoadInitFilterCriteria, because the latter copies the vintage
    ''' that LoadERPData reads.
    ''' </summary>
    Private Sub BdgCIEntradasFinca_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.LoadGridActions()
        Me.LoadERPData()
        Me.LoadEnums()
        Me.LoadInitFilterCriteria()

    End Sub

    Private Sub LoadGridActions()

        Me.Grid.Actions.Add("Ver Entrada", AddressOf AccionVerEntrada)
        Me.Grid.Actions.Add("Ver Cartillista", AddressOf AccionVerCartillista)
        Me.Grid.Actions.Add("Ver Proveedor", AddressOf AccionVerProveedor)
        Me.Grid.Actions.Add("Ver Finca", AddressOf AccionVerFinca)
        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad)

    End Sub

    Private Sub LoadERPData()

        Me.mstrIDMercado = (New BdgParametro).Mercado()
        ' The task takes no real input, so a bare Object is passed as its argument.
        Me.mintUltimaVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)

    End Sub

    Private Sub LoadEnums()

        Me.fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")

        Me.cmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        ' Fills the grid column's value list so that stored TipoCartillista codes display as
        ' enumeration entries.
        EnumData.PopulateValueList("bdgTipoCartillista", Me.Grid.Columns("TipoCartillista"))

    End Sub

    Private Sub LoadInitFilterCriteria()

        Me.fwiVendimia.Value = Me.mintUltimaVendimia

    End Sub

#End Region

#Region "Query Executing handling"

    ''' <summary>
    ''' Clearing the filter would otherwise leave the vintage empty, so the latest vintage is
    ''' restored.
    ''' </summary>
    Private Sub BdgCIEntradasFinca_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        Me.LoadInitFilterCriteria()

    End Sub

    Private Sub BdgCIEntradasFinca_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, Me.advExplotadorFincas.Text, FilterType.String)

        ' Filtrado de proveedor
        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, Me.FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, Me.FwiIDProveedorH.Text, FilterType.String)

        ' Filtrado por cartillista
        e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.FwiIDCartillista.Text, FilterType.String)

        ' Filtrado por entrada
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, Me.FwiNEntradaD.Text, FilterType.Numeric)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, Me.FwiNEntradaH.Text, FilterType.Numeric)

        ' Filtrado por fecha
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.FwiFechaH.Text, FilterType.Date)

        ' Filtrado por variedad
        e.Filter.Add("IDVariedad", FilterOperator.Equal, Me.FwiIDVariedad.Text, FilterType.String)

        ' Filtrado por localidad
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.FwiIDMunicipio.Text, FilterType.String)
        ' The finca filter compares against the stored Guid, not the typed text. It is added only
        ' while the box shows a value.
        If Me.FwiIDFinca.Text <> String.Empty Then
            e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, Me.mIDFinca))
        End If

        e.Filter.Add("TipoVariedad", FilterOperator.Equal, Me.fwiTipoVariedad.Value, FilterType.Numeric)
        e.Filter.Add("Vendimia", FilterOperator.Equal, Me.fwiVendimia.Value, FilterType.Numeric)

        e.Filter.Add("IDRiesgo", FilterOperator.Equal, Me.cmbIDRiego.Value, FilterType.String)
        e.Filter.Add("IDMarco", FilterOperator.Equal, Me.cmbIDMarco.Value, FilterType.String)
        e.Filter.Add("IDSuelo", FilterOperator.Equal, Me.cmbIDSuelo.Value, FilterType.String)
        e.Filter.Add("IDTipoViñedo", FilterOperator.Equal, Me.cmbIDTipoViñedo.Value, FilterType.String)
        e.Filter.Add("PortaInjerto", FilterOperator.Equal, Me.txtPortaInjerto.Text, FilterType.String)

        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, Me.advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, Me.advExplotacionFinca.Text, FilterType.String)

        e.Filter.Add("IDTipoRecogida", FilterOperator.Equal, Me.cmbTipoRecogida.Value, FilterType.String)

        e.Filter.Add("TipoCartillista", FilterOperator.Equal, Me.cmbTipoCartillista.Value, FilterType.String)

    End Sub

    ''' <summary>
    ''' Totals are recomputed after every query so they match the rows currently shown.
    ''' </summary>
    Private Sub BdgCIEntradasFinca_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted

        Me.Sumar()

    End Sub

#End Region

#Region "Avanced Search handling"

    Private Sub FwiIDProveedorD_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter

        ' Len returns the string length, and a nonzero length converts to True. The supplier
        ' lookup is restricted to the configured market only when one is set.
        If Len(Me.mstrIDMercado) Then e.Filter.Add("IDMercado", FilterOperator.Equal, Me.mstrIDMercado, FilterType.String)

    End Sub

    Private Sub FwiIDProveedorH_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter

        If Len(Me.mstrIDMercado) Then e.Filter.Add("IDMercado", FilterOperator.Equal, Me.mstrIDMercado, FilterType.String)

    End Sub

    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged

        ' Only the first selected row is used, and an empty selection leaves the previous Guid
        ' unchanged.
        If Not ((e.Selected Is Nothing) OrElse (e.Selected.Rows.Count = 0)) Then
            Me.mIDFinca = CType(e.Selected.Rows(0).Item("IdFinca"), Guid)
        End If

    End Sub

    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated

        ' Resets the Guid when the box is emptied, so a later selection starts from a clean state.
        If Me.FwiIDFinca.Text = String.Empty Then Me.mIDFinca = Guid.Empty

    End Sub

#End Region

#Region "Grid Actions"

    ''' <summary>
    ''' A missing row or a value that cannot convert to Long raises an exception, which is reported
    ''' in a message box instead of propagating.
    ''' </summary>
    Private Sub AccionVerEntrada()

        Try

            Dim lngIdEntrada As Long = CType(Me.Grid.Value("IDEntrada"), Long)
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", FilterOperator.Equal, lngIdEntrada))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub AccionVerCartillista()

        If [Global].Length(Me.Grid.GetValue("IDCartillista")) = 0 Then
            Exit Sub
        End If

        ' An already open form is closed first, so the form reopens with the new row's filter.
        If ExpertisApp.IsFormOpen(CN_Cartillista) Then
            ExpertisApp.CloseForm(CN_Cartillista)
        End If

        ExpertisApp.OpenForm(CN_Cartillista, New StringFilterItem("IDCartillista", Me.Grid.GetValue("IDCartillista")), Nothing, Nothing)

    End Sub

    Private Sub AccionVerProveedor()

        If [Global].Length(Me.Grid.GetValue("IDProveedor")) = 0 Then
            Exit Sub
        End If

        If ExpertisApp.IsFormOpen(CN_Proveedor) Then
            ExpertisApp.CloseForm(CN_Proveedor)
        End If

        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)

    End Sub

    Private Sub AccionVerFinca()

        If [Global].Length(Me.Grid.GetValue("CFinca")) = 0 Then
            Exit Sub
        End If

        If ExpertisApp.IsFormOpen(CN_Finca) Then
            ExpertisApp.CloseForm(CN_Finca)
        End If

        ExpertisApp.OpenForm(CN_Finca, New StringFilterItem("CFinca", Me.Grid.GetValue("CFinca")), Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Unlike the other actions, this one does not check for an empty IDEntrada. The trace query
    ''' receives the value as is, together with the EntradaUva flag set to True.
    ''' </summary>
    Private Sub AccionAbrirTrazabilidad()

        Dim htParam As New Hashtable

        htParam.Add("IDEntradaUva", Me.Grid.GetValue("IDEntrada"))
        htParam.Add("EntradaUva", True)

        General.AbrirConsultaTrazabilidad(htParam)

    End Sub

#End Region

End Class
