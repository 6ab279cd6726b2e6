' Shows asset valuation up to a chosen accounting month and year, with one grid row per
' amortizable element carrying its accumulated amounts. Load leaves the year empty, fills the
' month combo and registers the grid actions. QueryExecuting needs both month and year before it
' adds the header filters and a period and retirement filter. It then queries the view sorted by
' element and by descending period, and collapses each element's rows into one. Option Compare
' Text makes the string comparison of element codes in that loop case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CiValoracionInmovilizado
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "Métodos de Carga"

    Private Sub LoadForm()
        ' The year starts empty, so the user has to enter one before QueryExecuting will run the
        ' query.
        ntbAñoContabilizacion.Value = Nothing
        cmbMesContabilizacion.DataSource = Me.RellenarComboBoxMes()
    End Sub

    Private Sub LoadGridActions()

        ' Each action reads its ID from the grid's current row.
        Grid.Actions.Add("Abrir Elemento Amortizable", AddressOf AccionAbrirElemento, ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
        Grid.AddSeparator()
        Grid.Actions.Add("Abrir Inmovilizado", AddressOf AccionAbrirInmovilizado, ExpertisApp.GetIcon("xInmovilizado.ico", Nothing))

    End Sub

#End Region

#Region "Métodos Privados"

    Private Sub AccionAbrirElemento()

        ' Opens the form only when the current row has an element ID, filtered to that element.
        If Length(Grid.GetValue("IDElemento")) > 0 Then
            ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Grid.GetValue("IDElemento")), Nothing, Nothing)
        End If

    End Sub

    Private Sub AccionAbrirInmovilizado()

        If Length(Grid.GetValue("IDInmovilizado")) > 0 Then
            ExpertisApp.OpenForm("MINMOV", New FilterItem("IDInmovilizado", FilterOperator.Equal, Grid.GetValue("IDInmovilizado")), Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Builds a twelve-row table pairing the month numbers 1 to 12 with their names from
    ''' NumberToString.MesTexto.
    ''' </summary>
    Private Function RellenarComboBoxMes() As DataTable

        Dim dt As New DataTable("meses")

        dt.Columns.Add("NumMes", GetType(Integer))
        dt.Columns.Add("Mes", GetType(String))

        Dim dr As DataRow

        For i As Int32 = 1 To 12
            dr = dt.NewRow

            dr.Item("NumMes") = i
            dr.Item("Mes") = NumberToString.MesTexto(i)

            dt.Rows.Add(dr)
        Next

        Return dt

    End Function

#End Region

#Region "Eventos"

    Private Sub CiValoracionInmovilizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadForm()
        LoadGridActions()

    End Sub

    Private Sub CiValoracionInmovilizado_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        'Ejecutamos la consulta y rellenamos el grid a mano ya que el dataview no realiza bien
        'los valores acumulados.

        Dim FilterMes As Filter
        Dim FilterOr, filterBaja, filterMesBaja, filterAnyBaja, filterCabecera As Filter
        Dim dt, dtOrdenado As DataTable
        Dim codElemento As String
        Dim myFilter, myFilterAcumulado As DataRow
        Dim drArray() As DataRow
        Dim dr As DataRow

        ' Both month and year are required, because every period filter below compares against
        ' them.
        If Length(cmbMesContabilizacion.Value) > 0 AndAlso Length(ntbAñoContabilizacion.Value) > 0 Then

            'En primer lugar comprobamos que tengamos filtros de consulta
            'por cabecera para rellenar un DT y ordenarlo.

            e.Filter.Add("IDElemento", FilterOperator.Equal, advIDElemento.Value)
            e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, advIDGrupoAmortizacion.Value)
            e.Filter.Add("IDInmovilizado", FilterOperator.Equal, advIDInmovilizado.Value)
            e.Filter.Add("IDActivo", FilterOperator.Equal, advIDActivo.Value)
            e.Filter.Add("IDCodigoAmortizacionContable", FilterOperator.Equal, advIDCodigoAmortizacionContable.Value)

            'Se hace un filtro para ir por:
            ' MesContabilizacion <= Mes Y AñoContabilizacion = Año O AñoContabilizacion < Año
            FilterMes = New Filter()
            FilterOr = New Filter(FilterUnionOperator.Or)
            FilterMes.Add("MesContabilizacion", FilterOperator.LessThanOrEqual, cmbMesContabilizacion.Value)
            FilterMes.Add("AñoContabilizacion", FilterOperator.Equal, ntbAñoContabilizacion.Value)
            FilterOr.Add(FilterMes)
            FilterOr.Add("AñoContabilizacion", FilterOperator.LessThan, ntbAñoContabilizacion.Value)

            'Se realia la misma comprobación para las Bajas
            filterMesBaja = New Filter(FilterUnionOperator.And)
            filterAnyBaja = New Filter(FilterUnionOperator.Or)

            filterMesBaja.Add("MesBAJA", FilterOperator.GreaterThanOrEqual, cmbMesContabilizacion.Value)
            filterMesBaja.Add("AñoBAJA", FilterOperator.Equal, ntbAñoContabilizacion.Value)
            filterAnyBaja.Add(filterMesBaja)

            filterAnyBaja.Add("AñoBAJA", FilterOperator.GreaterThan, ntbAñoContabilizacion.Value)

            'Si está filtrando por año de contabilización, se coge todo siempre y cuando
            ' no estén dadas de baja para el año

            filterBaja = New Filter(FilterUnionOperator.Or)
            filterBaja.Add("baja", FilterOperator.Equal, False)
            filterAnyBaja.Add(filterBaja)

            'Se unen ambos filtros
            FilterCabecera = New Filter(FilterUnionOperator.And)
            FilterCabecera.Add(FilterOr)
            FilterCabecera.Add(filterAnyBaja)

            e.Filter.Add(FilterCabecera)

            'Se hace la consulta y se rellena el DT.
            dt = New DataEngine().Filter("vCIValoracionInmovilizado", e.Filter.InnerFilter, Nothing, "IDElemento ASC, AñoContabilizacion DESC, MesContabilizacion DESC", False, False)

            If (Not dt Is Nothing) AndAlso (dt.Rows.Count > 0) Then

                'Se recorre el datatable y se van calculando los valores acumulados

                dtOrdenado = dt.Clone
                codElemento = String.Empty

                ' The sort puts each element's rows together, newest period first, so only the
                ' first row seen per element is copied. If one element's rows were not contiguous,
                ' it would produce duplicate rows.
                For Each dr In dt.Select

                    If codElemento <> dr.Item("IDElemento") Then

                        'Es un elemento nuevo.
                        codElemento = dr.Item("IDElemento")
                        myFilter = dtOrdenado.NewRow
                        myFilter.ItemArray = dr.ItemArray
                        ' These are zeroed because the copied ItemArray already holds this row's
                        ' own amounts. drArray also includes this row, so keeping them would count
                        ' it twice.
                        myFilter("ValorAmortizadoElementoA") = 0
                        myFilter("ValorResidualA") = 0

                        ' For example, rows for 2023/12 and 2023/11 each with 100 amortized give
                        ' the kept 2023/12 row an accumulated 200.
                        drArray = dt.Select("IDElemento = '" & dr("IDElemento") & "'")

                        For Each myFilterAcumulado In drArray
                            'Se van acumulando valores
                            myFilter("ValorAmortizadoElementoA") += myFilterAcumulado.Item("ValorAmortizadoElementoA")
                            myFilter("ValorResidualA") += myFilterAcumulado.Item("ValorResidualA")
                        Next

                        ' The net value uses the newest row's revaluation total minus the
                        ' accumulated amortization, so a total of 1000 with 200 accumulated gives
                        ' 800.
                        myFilter("ValorNetoContableElementoA") = myFilter("ValorTotalRevalElementoA") - myFilter("ValorAmortizadoElementoA")

                        dtOrdenado.Rows.Add(myFilter)
                    End If

                Next

                ' The grid is bound to the collapsed table, not to the raw query result.
                Grid.DataSource = dtOrdenado

                Me.BindEditEvents(dtOrdenado)

            Else

                ' When the query returns no rows, the grid is cleared so earlier results do not
                ' stay on screen.
                Grid.DataSource = Nothing
                Grid.Refresh()

            End If

        Else

            ExpertisApp.GenerateMessage("Es necesario filtrar por año y mes de contabilización.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If


    End Sub

    Private Sub CiValoracionInmovilizado_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        ' Only the year is reset here; the month combo keeps its selection.
        ntbAñoContabilizacion.Value = Nothing

    End Sub

#End Region

End Class
