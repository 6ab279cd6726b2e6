' A query form for analysis results. On load it adds a grid action that opens the BDGAN form for
' the selected row's IDFinca and Fecha, and it zeroes both numeric value boxes. Before each query
' the filter controls become filters on the results, and the ValorNumerico bounds are added only
' when their box is not zero. Clearing the filter empties the date boxes and then resets the value
' boxes to zero.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIResultAnalisis

#Region "Constructors"

    Sub New()
        MyBase.New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()


        ' Both value boxes start as DBNull here, and the Load handler later replaces that with 0,
        ' which the query handler reads as "no bound".
        NTxtValorDesde.Value = System.DBNull.Value

        NTxtValorHasta.Value = System.DBNull.Value

    End Sub

#End Region

#Region "Private Methods"
    Private Sub BdgCIResultAnalisisFinca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The action reads whichever grid row is current when it is invoked.
        grid.Actions.Add("Ver Análisis", New Engine.UI.ActionProcedure(AddressOf accionAbrirAnalisis))

        NTxtValorDesde.Value = 0
        NTxtValorHasta.Value = 0
    End Sub

    Private Sub accionAbrirAnalisis()
        Dim oHash As New Hashtable
        ' The row's IDFinca and Fecha are passed to the opened form through this Hashtable.
        oHash.Add("IDFinca", Grid.GetValue("IDFinca"))
        oHash.Add("Fecha", Grid.GetValue("Fecha"))

        ExpertisApp.OpenForm("BDGAN", Nothing, oHash, Nothing)

    End Sub

#End Region

#Region " CIMnto events "

#Region " QueryExecuting "

    Private Sub BdgCIResultAnalisis_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("Fecha", FilterOperator.MoreThanOrEqual, dttFechaDesde.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, dttFechaHasta.Text, FilterType.DateTime)
        e.Filter.Add("IdAnalisis", FilterOperator.Equal, AdvIdAnalisis.Text, FilterType.[String])
        e.Filter.Add("IdVariable", FilterOperator.Equal, AdvIdVariable.Text, FilterType.[String])
        ' A bound of 0 is skipped, so zero cannot serve as a real limit. For example, Desde 0 and
        ' Hasta 5 gives only ValorNumerico <= 5.
        If NTxtValorDesde.Value <> 0 Then
            e.Filter.Add("ValorNumerico", FilterOperator.MoreThanOrEqual, NTxtValorDesde.Value, FilterType.Numeric)
        End If
        If NTxtValorHasta.Value <> 0 Then
            e.Filter.Add("ValorNumerico", FilterOperator.LessThanOrEqual, NTxtValorHasta.Value, FilterType.Numeric)
        End If

        e.Filter.Add("CFinca", FilterOperator.Equal, advIDFinca.Text, FilterType.[String])
        e.Filter.Add("IDObservatorio", FilterOperator.Equal, AdvIDObservatorio.Text)
        e.Filter.Add("nfincaAnalisis", FilterOperator.Equal, advNAnalisis.Text, FilterType.[String])
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, advIDMunicipio.Text, FilterType.[String])
        e.Filter.Add("IDpropietario", FilterOperator.Equal, advIDpropietario.Text, FilterType.[String])
        e.Filter.Add("CExplotacion", FilterOperator.Equal, advIDFincaPadre.Text, FilterType.[String])
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Text, FilterType.[String])
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text, FilterType.[String])


    End Sub

    Private Sub BdgCIResultAnalisis_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        dttFechaDesde.TextBox.Clear()
        dttFechaHasta.TextBox.Clear()
    End Sub

    Protected Overrides Sub OnFilterCleared(ByVal e As System.EventArgs)

        ' Restores the 0 "no bound" state that Load sets, after the framework has cleared the
        ' filter.
        NTxtValorDesde.Value = 0

        NTxtValorHasta.Value = 0

    End Sub
#End Region


#End Region

End Class
