' Turns what the user entered in the search controls into an Engine.Filter of equality conditions,
' and blanks those same controls on request. GetFilterCriteria and ClearFilterCriteria cover the
' same seventeen controls field for field, so a control added to one belongs in the other too. The
' two SetPredefinedFilter handlers narrow the family and subfamily lookups by the type and family
' already entered, giving a type, family, subfamily chain. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class FilterCriteriaDiagrama

    Public Function GetFilterCriteria() As Engine.Filter

        ' Conditions are gathered in the UI wrapper, and only its inner Engine.Filter is handed
        ' back to the caller.
        Dim Filtro As New Engine.UI.CIMntoFilter

        Filtro.Add("IDDeposito", FilterOperator.Equal, Me.advIDDeposito.Text, FilterType.String)
        ' TipoDeposito is the one field compared as a number, taking the combo's Value rather than
        ' text.
        Filtro.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDep.Value, FilterType.Numeric)
        Filtro.Add("IDBarrica", FilterOperator.Equal, Me.advIDBarrica.Text, FilterType.String)
        Filtro.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)
        Filtro.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        Filtro.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.String)
        Filtro.Add("IDTipo", FilterOperator.Equal, Me.advIDTipo.Text, FilterType.String)
        Filtro.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Text, FilterType.String)
        Filtro.Add("IDSubfamilia", FilterOperator.Equal, Me.advIDSubfamilia.Text, FilterType.String)
        Filtro.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        If Nz(Me.cbxActivo.Value, enumBoolean.Todos) <> enumBoolean.Todos Then Filtro.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        Filtro.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        Filtro.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        Filtro.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        Filtro.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        Filtro.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        Filtro.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)

        Return (Filtro.InnerFilter)

    End Function



    Public Sub ClearFilterCriteria()

        '--------------------------------------------------------------------
        'Función que vacia todos los controles de los criterios de búsqueda
        '--------------------------------------------------------------------

        Me.advIDDeposito.TextBox.Clear()
        ' Combo and advanced-search controls here are cleared through their TextBox, while
        ' advAnada onward are cleared by calling Clear directly.
        Me.cbxTipoDep.TextBox.Clear()
        Me.advIDBarrica.TextBox.Clear()
        Me.AdvArticulo.TextBox.Clear()
        Me.txtLote.Clear()
        Me.advIDEstadoVino.TextBox.Clear()
        Me.advIDTipo.TextBox.Clear()
        Me.advIDFamilia.TextBox.Clear()
        Me.advIDSubfamilia.TextBox.Clear()
        Me.cbxEstado.TextBox.Clear()
        Me.cbxActivo.TextBox.Clear()
        Me.advAnada.Clear()
        Me.advColor.Clear()
        Me.advMarca.Clear()
        Me.advCategoria.Clear()
        Me.advFormato.Clear()
        Me.advEmpresa.Clear()
    End Sub

    ''' <summary>
    ''' Limits the family lookup to the entered type; with advIDTipo empty the lookup stays
    ''' unrestricted.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If Length(Me.advIDTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
    End Sub

    ''' <summary>
    ''' Each condition is added on its own: a family without a type filters by family only, and
    ''' neither entered leaves the subfamily lookup unrestricted.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If Length(Me.advIDTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        If Length(Me.advIDFamilia.Text) > 0 Then e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
    End Sub

End Class
