' Query form for the article cost history by cost concept. On load it fills the active-flag and
' cost-concept combos and registers two grid actions. Before each query it turns the filter
' controls into conditions on the result. The calculation-date range includes both ends, and an
' end date given at midnight is widened to the last second of that day. Both grid actions take
' IDArticuloVino from the current grid row and open another form for it.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIHistoricoCosteArticuloPorConcepto

  Protected Overridable Sub BdgCIHistoricoCosteArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadEnums()
    LoadGridActions()
  End Sub
  Protected Overridable Sub LoadEnums(
  )
    cbxActivo.DataSource = New EnumData("enumBoolean")

    Dim objHistoricoCosteArticulo As New BdgHistoricoCosteArticulo
    ' The concept list comes from the business layer through ExecuteTask, with no input argument.
    cbxConceptoCoste.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgHistoricoCosteArticulo.GetBdgMaestroConceptoCoste, Nothing)

  End Sub

  Protected Overridable Sub LoadGridActions(
)
    Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))
  End Sub

  ''' <summary>
  ''' Each filter control adds one condition to the query.
  ''' </summary>
  Protected Overridable Sub BdgCIHistoricoCosteArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    e.Filter.Add("FechaCalculo", FilterOperator.GreaterOrEqual, cbxFechaCalculoDesde.Value)
    e.Filter.Add("FechaCalculo", FilterOperator.LessOrEqual, cbxFechaCalculoHasta.Value)

    e.Filter.Add("IDConceptoCoste", FilterOperator.Equal, cbxConceptoCoste.Value, FilterType.Text)

    e.Filter.Add("IDArticuloVino", FilterOperator.Equal, AdvIDArticulo.Text, FilterType.Text)
    e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.Text)
    e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.Text)
    e.Filter.Add("IdSubFamilia", FilterOperator.Equal, advSubFamilia.Text, FilterType.Text)
    e.Filter.Add("IDEstado", FilterOperator.Equal, cbxEstado.Value, FilterType.Text)

    If Nz(cbxActivo.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
      e.Filter.Add("Activo", FilterOperator.Equal, cbxActivo.Value, FilterType.Number)
    End If

    e.Filter.Add("IDAnada", FilterOperator.Equal, advAnada.Text, FilterType.Text)
    e.Filter.Add("IDColorVino", FilterOperator.Equal, advColor.Text, FilterType.Text)
    e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, advMarca.Text, FilterType.Text)
    e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, advCategoria.Text, FilterType.Text)
    e.Filter.Add("IDFormato", FilterOperator.Equal, advFormato.Text, FilterType.Text)
    e.Filter.Add("IDEmpresa", FilterOperator.Equal, advEmpresa.Text, FilterType.Text)
  End Sub
  ''' <summary>
  ''' This runs on both ValueChanged and Validated. Setting Value below raises ValueChanged again,
  ''' but the time is then 23:59:59, so the check does not repeat the change.
  ''' </summary>
  Protected Overridable Sub cbxFechaCalculoHasta_ValueChanged_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxFechaCalculoHasta.ValueChanged, cbxFechaCalculoHasta.Validated

    If Length(cbxFechaCalculoHasta.Value) > 0 Then
      Dim dFechaCierre As Date
      dFechaCierre = CDate(cbxFechaCalculoHasta.Value)

      ' Only a bare date is widened. For example, a day at 00:00:00 becomes the same day at
      ' 23:59:59, so the LessOrEqual filter includes the whole last day. A time the user typed is
      ' kept.
      If dFechaCierre.Hour = 0 AndAlso _
      dFechaCierre.Minute = 0 AndAlso _
       dFechaCierre.Second = 0 Then
        cbxFechaCalculoHasta.Value = New Date( _
         dFechaCierre.Year, dFechaCierre.Month, _
       dFechaCierre.Day, 23, 59, 59)
      End If
    End If
  End Sub
  Protected Overridable Sub AccionAbrirArticulo()
    Dim frmAbrir As String

    ' Recuperamos el IDArticulo del grid.
    frmAbrir = "MARTICULO"

    ' Any open instance is closed first, so the form opens again filtered to the current row's
    ' article.
    If ExpertisApp.IsFormOpen(frmAbrir) Then
      ExpertisApp.CloseForm(frmAbrir)
    End If

    ExpertisApp.OpenForm(frmAbrir, New StringFilterItem("IDArticulo", _
      Grid.GetValue("IDArticuloVino")), Nothing, Nothing)

  End Sub

  Protected Overridable Sub AccionAbrirTrazabilidad()
    Dim objHashParameters As Hashtable
    Dim frmAbrir As String

    With Grid
      objHashParameters = New Hashtable()
      ' Producto is passed as True together with the article from the current row. Any open
      ' instance of the traceability form is closed before it is opened with these parameters.
      objHashParameters.Add("IDArticulo", .GetValue("IDArticuloVino"))
      objHashParameters.Add("Producto", True)
      frmAbrir = "BDGCITR"

      If ExpertisApp.IsFormOpen(frmAbrir) Then
        ExpertisApp.CloseForm(frmAbrir)
      End If

      ExpertisApp.OpenForm(frmAbrir, Nothing, _
        objHashParameters, Nothing)
    End With

  End Sub
End Class
