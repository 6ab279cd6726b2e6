' Provides a tariff query form whose grid results are filtered by an article code range, a type
' and a family entered in advanced search fields. The same four fields feed both the grid query
' and the "LISTADOtARIFAS" report, which reads the vRptComparativaTarifas view. The family search
' depends on the chosen type, and changing the type clears the family. On load, the grid gets an
' action that opens the current row's article.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.TPV

Public Class CIConsultaTarifa
    Inherits CIMnto

    Private Sub LoadActions()
        ' Registered from the Load handler, so the action exists before the user works with the
        ' grid.
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Opens the article form only when the current row has an IDArticulo, filtered to that
        ' single article.
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")))
        End If
    End Sub

#Region "Gestión de Eventos"

    Private Sub CIConsultaTarifa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadActions()
    End Sub

    Private Sub CIConsultaTarifa_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' The warning appears only when all four fields are empty; answering No cancels the query,
        ' and Yes lets it run unfiltered.
        If Length(AdvArticuloDesde.Value) = 0 AndAlso _
        Length(Me.AdvTipo.Value) = 0 AndAlso _
        Length(Me.AdvFamilia.Value) = 0 AndAlso _
        Length(Me.AdvArticuloHasta.Value) = 0 Then
            Dim dr As DialogResult = ExpertisApp.GenerateMessage("No se ha configurado ningún filtro, la consulta podría tardar unos minutos.|¿Desea Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf)
            If dr = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If

        ' These four filters are added whether or not the fields hold values, unlike the report
        ' handler, which adds each one only when its field is filled.
        e.Filter.Add("IDArticulo", FilterOperator.GreaterThanOrEqual, AdvArticuloDesde.Value)
        e.Filter.Add("IDArticulo", FilterOperator.LessThanOrEqual, AdvArticuloHasta.Value)
        e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value)

    End Sub

    Private Sub CIConsultaTarifa_SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        ' Option Compare Text makes this comparison case-insensitive, so an alias such as
        ' "ListadoTarifas" also matches.
        If e.Alias = "LISTADOtARIFAS" Then
            Dim filtro As Filter = New Filter()
            If Length(AdvArticuloDesde.Value) > 0 Then filtro.Add("IDArticulo", FilterOperator.GreaterThanOrEqual, AdvArticuloDesde.Value)
            If Length(AdvArticuloHasta.Value) > 0 Then filtro.Add("IDArticulo", FilterOperator.LessThanOrEqual, AdvArticuloHasta.Value)
            If Length(AdvTipo.Value) > 0 Then filtro.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
            If Length(AdvFamilia.Value) > 0 Then filtro.Add("IDFamilia", FilterOperator.Equal, AdvFamilia.Value)
            e.DataSource = New DataEngine().Filter("vRptComparativaTarifas", filtro)
        End If
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' With a type chosen, the family search is limited to that type; with none, a
        ' NoRowsFilterItem is added instead.
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, AdvTipo.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub AdvTipo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipo.Validated
        ' Clearing both Value and Text stops a family from the previous type from staying
        ' selected.
        If Length(Me.AdvTipo.Value) > 0 Then
            Me.AdvFamilia.Value = Nothing
            Me.AdvFamilia.Text = String.Empty
        End If
    End Sub

#End Region

End Class
