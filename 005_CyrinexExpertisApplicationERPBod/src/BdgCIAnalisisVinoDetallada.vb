' A search form for detailed wine analyses, with Option Compare Text making string comparisons
' case-insensitive. The constructor empties the numeric range boxes and Load fills the
' deposit-type and last-analysis combos. The lookup handlers narrow each search box by the
' selections above it: type, then family, then subfamily, and analysis, then code. QueryExecuting
' turns every criterion into filter conditions before the query runs. FilterClearing resets the
' dates and puts the last-analysis combo back to the same default of 1 that Load sets.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Public Class BdgCIAnalisisVinoDetallada

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.num420Mayor.Value = DBNull.Value
        Me.num420menor.Value = DBNull.Value

        Me.numAMMayor.Value = DBNull.Value
        Me.numAMMenor.Value = DBNull.Value

        Me.numGMayor.Value = DBNull.Value
        Me.numGMenor.Value = DBNull.Value

        Me.numIPTMayor.Value = DBNull.Value
        Me.numIPTMenor.Value = DBNull.Value

    End Sub

  
    Private Sub BdgCIAnalisiVinoDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cbxTipoDep.DataSource = New EnumData(GetType(Business.Bodega.TipoDeposito))

        cbxUltimoAna.DataSource = New EnumData("Enumboolean")
        ' Default of 1 means the last-analysis condition is added; only the value 2 makes
        ' QueryExecuting skip it.
        cbxUltimoAna.Value = 1

        ' Gives the grid's TipoDeposito column the same enum values as the combo, so the column
        ' and the filter use the same list.
        EnumData.PopulateValueList(GetType(Business.Bodega.TipoDeposito), Grid.Columns("TipoDeposito"))
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Limits the family lookup to the chosen type; with no type entered, every family is
        ' offered.
        If Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If

    End Sub

    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        ' Type and family are checked separately, so the subfamily lookup can be narrowed by
        ' either one, both or neither.
        If Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If
        If Length(Me.advIDFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
        End If
    End Sub

    Private Sub advCodigoFoss_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCodigoFoss.SetPredefinedFilter
        ' Code lookup only lists codes belonging to the wine analysis already entered.
        If Length(Me.advIDVinoAnalisis.Text) <> 0 Then
            e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, Me.advIDVinoAnalisis.Text)
        End If
    End Sub

    Private Sub BdgCIAnalisiVinoDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, Me.advIDVinoAnalisis.Text)
        e.Filter.Add("IDAnalisis", FilterOperator.Equal, Me.advIDAnalisis.Text)
        ' From and to boxes form an inclusive article range.
        e.Filter.Add("IDArticulo", FilterOperator.GreaterThanOrEqual, Me.advIDArticulo.Text)
        e.Filter.Add("IDArticulo", FilterOperator.LessThanOrEqual, Me.advIdArticuloHasta.Text)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text)
        e.Filter.Add("CodigoFoss", FilterOperator.Equal, Me.advCodigoFoss.Text)
        e.Filter.Add("IDDeposito", FilterOperator.Equal, Me.advIDDeposito.Text)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDep.Value)
        e.Filter.Add("IDDeposito", FilterOperator.Equal, Me.advIDDeposito.Text)
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.advIDNave.Text)
        e.Filter.Add("IDBarrica", FilterOperator.Equal, Me.advIDBarrica.Text)
        e.Filter.Add("IDMadera", FilterOperator.Equal, Me.advIDMadera.Text)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
        e.Filter.Add("IDSubfamilia", FilterOperator.Equal, Me.advIDSubfamilia.Text)
        ' Any value other than 2 is passed through as the value compared against
        ' EsUltimoAnalisisDepArt.
        If Me.cbxUltimoAna.Value <> 2 Then
            e.Filter.Add("EsUltimoAnalisisDepArt", FilterOperator.Equal, Me.cbxUltimoAna.Value)
        End If

        ' Dates are tested through Text, and each bound is added only when its box shows
        ' something, so either end of the range can be left open.
        If Length(Me.clbFechaAnalisis.Text) > 0 Then
            e.Filter.Add("FechaAnalisis", FilterOperator.GreaterThanOrEqual, Me.clbFechaAnalisis.Value)
        End If
        If Length(Me.clbFechaAnalisishasta.Text) > 0 Then
            e.Filter.Add("FechaAnalisis", FilterOperator.LessThanOrEqual, Me.clbFechaAnalisishasta.Value)
        End If

        If Length(Me.clbFechaVinoDesde.Text) > 0 Then
            e.Filter.Add("FechaVino", FilterOperator.GreaterThanOrEqual, Me.clbFechaVinoDesde.Value)
        End If
        If Length(Me.clbFechaVinoHasta.Text) > 0 Then
            e.Filter.Add("FechaVino", FilterOperator.LessThanOrEqual, Me.clbFechaVinoHasta.Value)
        End If

        ' The Mayor box gives the lower bound and the menor box the upper bound. For example, 5
        ' and 10 keep rows with 5 ≤ [420] ≤ 10. The name is bracketed because it is numeric.
        e.Filter.Add("[420]", FilterOperator.GreaterThanOrEqual, Me.num420Mayor.Value)
        e.Filter.Add("[420]", FilterOperator.LessThanOrEqual, Me.num420menor.Value)


        e.Filter.Add("AM", FilterOperator.GreaterThanOrEqual, Me.numAMMayor.Value)
        e.Filter.Add("AM", FilterOperator.LessThanOrEqual, Me.numAMMenor.Value)

        e.Filter.Add("IPT", FilterOperator.GreaterThanOrEqual, Me.numIPTMayor.Value)
        e.Filter.Add("IPT", FilterOperator.LessThanOrEqual, Me.numIPTMenor.Value)

        e.Filter.Add("G", FilterOperator.GreaterThanOrEqual, Me.numGMayor.Value)
        e.Filter.Add("G", FilterOperator.LessThanOrEqual, Me.numGMenor.Value)

    End Sub

    Private Sub BdgCIAnalisiVinoDetallada_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Both Value and Text are cleared because QueryExecuting decides on Text whether to add
        ' the date conditions.
        Me.clbFechaVinoHasta.Value = Nothing
        Me.clbFechaVinoHasta.Text = String.Empty
        Me.clbFechaVinoDesde.Value = Nothing
        Me.clbFechaVinoDesde.Text = String.Empty
        Me.clbFechaAnalisishasta.Value = Nothing
        Me.clbFechaAnalisishasta.Text = String.Empty
        Me.clbFechaAnalisis.Value = Nothing
        Me.clbFechaAnalisis.Text = String.Empty
        Me.cbxUltimoAna.Value = 1
    End Sub

End Class
