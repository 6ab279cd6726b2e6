' Lists training-action summaries filtered by training group and an inclusive year range, with the
' range defaulting to the last five years. Load fills both year combos and sets their defaults,
' and the query filter later reads those same combos. Grid rows whose year matches the upper year
' get a highlight style.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIResumenAccionesFormativas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


	Private Sub CIResumenAccionesFormativas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CommonMembers.RellenarComboAños(Me.cboAñoDesde)
            CommonMembers.RellenarComboAños(Me.cboAñoHasta)

            Dim intAño As Integer = Today.Year
            ' With a current year of Y, the range runs from Y-5 to Y, which covers six years.
            cboAñoDesde.Value = intAño - 5
            cboAñoHasta.Value = intAño
        End If
	End Sub

	Private Sub CIResumenAccionesFormativas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
		e.Filter.Add("IdGrupoFormacion", Engine.FilterOperator.Equal, Me.advIdGrupoFormacion.Text, Engine.FilterType.String)
		' Both bounds are inclusive, so choosing the same year in both combos selects exactly that
		' year.
		e.Filter.Add("Año", Engine.FilterOperator.GreaterThanOrEqual, Me.cboAñoDesde.Value, Engine.FilterType.Numeric)
		e.Filter.Add("Año", Engine.FilterOperator.LessThanOrEqual, Me.cboAñoHasta.Value, Engine.FilterType.Numeric)
	End Sub

	Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
	MyBase.OnFilterClearing(e)
	End Sub

	Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            ' The row's year is compared with the upper combo's displayed text, not its numeric
            ' value.
            If e.Row.Cells("Año").Value = Me.cboAñoHasta.Text Then
		e.Row.RowStyle=Grid.FormatStyles("FormatStyleMismoAño")
	End If
	End Sub
End Class
