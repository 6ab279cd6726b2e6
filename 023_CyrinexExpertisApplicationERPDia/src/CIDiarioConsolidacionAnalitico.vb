' Drives a query form for the consolidated analytic accounting journal, built on CIDiarioContBase.
' On load, an optional Params hashtable restores filter controls, and LoadEnums fills two
' yes/no/all combos. Before each query, the QueryExecuting handler adds filters for consolidation
' company and year, work, cost and management centre ranges and the two combos. FilterClearing
' puts those controls back to their empty or default state. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.FilterOperator

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIDiarioConsolidacionAnalitico
    Inherits CIDiarioContBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    Protected Overrides Sub EstablecerTipoDiario()
        ' Tags the form with the consolidated-analytic journal type through TipoDiario.
        Me.TipoDiario = Business.BusinessEnum.enumdTipoDiario.TypeConsolidacionAnalitico
    End Sub

    ''' <summary>
    ''' Calls only LoadEnums, and does not call MyBase.LoadFormSettings, so whatever the base
    ''' version does is not run for this form.
    ''' </summary>
    Protected Overrides Sub LoadFormSettings()
        LoadEnums()

    End Sub

    Protected Overrides Sub LoadEnums()
        MyBase.LoadEnums()

        ' Both combos use the same enumboolean data and start at enmAll, which makes
        ' QueryExecuting add no filter for them until the user picks yes or no.
        Me.cboCuentaAnalitica.DataSource = New UI.EnumData("enumboolean")
        Me.cboCuentaAnalitica.Value = Business.BusinessEnum.enumBoolean.enmAll
        Me.cboApunteAnalitico.DataSource = New UI.EnumData("enumboolean")
        Me.cboApunteAnalitico.Value = Business.BusinessEnum.enumBoolean.enmAll
    End Sub

    Private Sub CIDiarioConsolidacionAnalitico_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' With limit-results checked, the query may run only if ComprobarFiltros reports criteria
        ' or at least one local field is filled; otherwise it is cancelled.
        If Me.ChkLimitarResul.Checked Then
            If ComprobarFiltros() OrElse Length(Me.cboEmpresaConsolidacion.Value) > 0 OrElse Length(cboEjercicioConsolidacion.Value) > 0 OrElse Length(Me.advIDObra.Value) > 0 OrElse _
                    Length(Me.advCentroDesde.Text) > 0 OrElse Length(Me.advCentroHasta.Text) > 0 OrElse Length(Me.advCentroGDesde.Text) > 0 OrElse Length(Me.advCentroGHasta.Text) > 0 Then

                ' Or-group: a row matches when IDBBDDConsolidacion equals the selected Guid, or
                ' when IDBBDDConsolidacion is null and IDEmpresaConsolidacion equals the combo's
                ' display text. For Guid G shown as "E1" this reads (IDBBDDConsolidacion = G) OR
                ' (IDBBDDConsolidacion IS NULL AND IDEmpresaConsolidacion = 'E1').
                Dim vFilterGrupoEmpresaConsolidacion As New Filter(FilterUnionOperator.Or)
                ' A DBNull or Guid.Empty value skips the company group entirely; any other value
                ' must be a Guid or the CType cast fails.
                If Not IsDBNull(Me.cboEmpresaConsolidacion.Value) _
                        AndAlso Not CType(Me.cboEmpresaConsolidacion.Value, Guid).Equals(Guid.Empty) Then
                vFilterGrupoEmpresaConsolidacion.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, Me.cboEmpresaConsolidacion.Value))
                Dim vFilterEmpresaConsolidacion As New Filter
                vFilterEmpresaConsolidacion.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                vFilterEmpresaConsolidacion.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, Me.cboEmpresaConsolidacion.Text))
                vFilterGrupoEmpresaConsolidacion.Add(vFilterEmpresaConsolidacion)
                e.Filter.Add(vFilterGrupoEmpresaConsolidacion)
                End If
                e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, Me.cboEjercicioConsolidacion.Value, FilterType.String)
                e.Filter.Add("IDObra", FilterOperator.Equal, Me.advIDObra.Value, FilterType.Numeric)
                ' Centre bounds are inclusive and compared as strings, so with Desde "100" and
                ' Hasta "200" a centre "1000" is also kept, because it sorts between them.
                e.Filter.Add("IDCentroCoste", FilterOperator.GreaterThanOrEqual, Me.advCentroDesde.Text, FilterType.String)
                e.Filter.Add("IDCentroCoste", FilterOperator.LessThanOrEqual, Me.advCentroHasta.Text, FilterType.String)
                e.Filter.Add("IDCentroGestion", FilterOperator.GreaterThanOrEqual, Me.advCentroGDesde.Text, FilterType.String)
                e.Filter.Add("IDCentroGestion", FilterOperator.LessThanOrEqual, Me.advCentroGHasta.Text, FilterType.String)
                ' The Analitica filter is added only when the user chose yes or no.
                If Me.cboCuentaAnalitica.Value <> Business.BusinessEnum.enumBoolean.enmAll Then
                    e.Filter.Add(New NumberFilterItem("Analitica", Me.cboCuentaAnalitica.Value))
                End If
                ' Yes and No add IsNullFilterItem on IDCentroCoste with opposite flags; enmAll has
                ' no case and adds nothing.
                Select Case Me.cboApunteAnalitico.Value
                    Case Business.BusinessEnum.enumBoolean.enmYes
                        e.Filter.Add(New IsNullFilterItem("IDCentroCoste", False))
                    Case Business.BusinessEnum.enumBoolean.enmNo
                        e.Filter.Add(New IsNullFilterItem("IDCentroCoste", True))
                End Select
            Else
                ' The message is shown and e.Cancel set, so no query runs until a criterion is
                ' entered or the check box is cleared.
                UI.ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Else

            ' Without limit-results, the same filters are built with no criteria check; this
            ' branch repeats the one above, so a change to either must be copied to the other.
            Dim vFilterGrupoEmpresaConsolidacion As New Filter(FilterUnionOperator.Or)
            If Not IsDBNull(Me.cboEmpresaConsolidacion.Value) _
       AndAlso Not CType(Me.cboEmpresaConsolidacion.Value, Guid).Equals(Guid.Empty) Then

                vFilterGrupoEmpresaConsolidacion.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, Me.cboEmpresaConsolidacion.Value))
                Dim vFilterEmpresaConsolidacion As New Filter
                vFilterEmpresaConsolidacion.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                vFilterEmpresaConsolidacion.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, Me.cboEmpresaConsolidacion.Text))
                vFilterGrupoEmpresaConsolidacion.Add(vFilterEmpresaConsolidacion)
                e.Filter.Add(vFilterGrupoEmpresaConsolidacion)
            End If
            e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, Me.cboEjercicioConsolidacion.Value, FilterType.String)
            e.Filter.Add("IDObra", FilterOperator.Equal, Me.advIDObra.Value, FilterType.Numeric)
            e.Filter.Add("IDCentroCoste", FilterOperator.GreaterThanOrEqual, Me.advCentroDesde.Text, FilterType.String)
            e.Filter.Add("IDCentroCoste", FilterOperator.LessThanOrEqual, Me.advCentroHasta.Text, FilterType.String)
            e.Filter.Add("IDCentroGestion", FilterOperator.GreaterThanOrEqual, Me.advCentroGDesde.Text, FilterType.String)
            e.Filter.Add("IDCentroGestion", FilterOperator.LessThanOrEqual, Me.advCentroGHasta.Text, FilterType.String)
            If Me.cboCuentaAnalitica.Value <> Business.BusinessEnum.enumBoolean.enmAll Then
                e.Filter.Add(New NumberFilterItem("Analitica", Me.cboCuentaAnalitica.Value))
            End If
            Select Case Me.cboApunteAnalitico.Value
                Case Business.BusinessEnum.enumBoolean.enmYes
                    e.Filter.Add(New IsNullFilterItem("IDCentroCoste", False))
                Case Business.BusinessEnum.enumBoolean.enmNo
                    e.Filter.Add(New IsNullFilterItem("IDCentroCoste", True))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Combos return to enmAll, matching the defaults set in LoadEnums, so a cleared form adds no
    ''' analytic filters.
    ''' </summary>
    Private Sub CIDiarioConsolidacionAnalitico_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.cboEmpresaConsolidacion.Value = DBNull.Value
        Me.cboEjercicioConsolidacion.Value = DBNull.Value
        Me.txtDescApunte.Text = String.Empty
        Me.advCentroDesde.Text = String.Empty
        Me.advCentroHasta.Text = String.Empty
        Me.advCentroGDesde.Text = String.Empty
        Me.advCentroGHasta.Text = String.Empty
        Me.cboApunteAnalitico.Value = Business.BusinessEnum.enumBoolean.enmAll
        Me.cboCuentaAnalitica.Value = Business.BusinessEnum.enumBoolean.enmAll
        Me.advIDObra.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Params is Nothing when the form is opened without arguments, and then the controls keep
    ''' their defaults.
    ''' </summary>
    Private Sub CIDiarioAnalitico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'cargar filtros
        If Not Me.Params Is Nothing Then CargarFiltros(Me.Params)
    End Sub

    ''' <summary>
    ''' Every key is optional; a missing key leaves its control unchanged. Hashtable keys are
    ''' compared case-sensitively, unaffected by Option Compare Text, so callers must match the
    ''' spelling exactly.
    ''' </summary>
    Private Sub CargarFiltros(ByVal has As Hashtable)

        ' "Checked" sets ChkLimitarResul, which decides whether QueryExecuting demands at least
        ' one criterion; CBool throws if the stored value cannot convert.
        If has.Contains("Checked") Then ChkLimitarResul.Checked = CBool(has.Item("Checked"))
        If has.Contains("CuentaDesde") Then fwiCuentaDesde.Value = has.Item("CuentaDesde")
        If has.Contains("CuentaHasta") Then fwiCuentaHasta.Value = has.Item("CuentaHasta")
        If has.Contains("FechaDesde") Then fwiFechaDesde.Value = has.Item("FechaDesde")
        If has.Contains("FechaHasta") Then fwiFechaHasta.Value = has.Item("FechaHasta")
        ' Asiento bounds and the description are assigned as text through CStr, while the other
        ' keys go to Value unconverted.
        If has.Contains("AsientoDesde") Then fwiAsientoDesde.Text = CStr(has.Item("AsientoDesde"))
        If has.Contains("AsientoHasta") Then fwiAsientoHasta.Text = CStr(has.Item("AsientoHasta"))
        If has.Contains("ImpDesde") Then fwiImpApunteDesde.Value = has.Item("ImpDesde")
        If has.Contains("ImpHasta") Then fwiImpApunteHasta.Value = has.Item("ImpHasta")
        If has.Contains("Desc") Then fwiDescApunte.Text = CStr(has.Item("Desc"))
        If has.Contains("Tipo") Then fwiIDTipoApunte.Value = has.Item("Tipo")
        If has.Contains("Moneda") Then fwiMoneda.Value = has.Item("Moneda")
        If has.Contains("TipoGeneracion") Then fwiTipoGeneracion.Value = has.Item("TipoGeneracion")
    End Sub

End Class
End Namespace
