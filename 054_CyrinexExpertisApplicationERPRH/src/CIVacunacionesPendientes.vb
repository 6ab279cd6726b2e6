' Lists vaccination records for one vaccine and company whose reference year is at least ten years
' before the chosen year, optionally narrowed by the Estadistica value. On load, the form sets up
' two grid actions that open other forms for the selected row's IdOperario, fills the year combo,
' hides the ExecuteActions command, binds the boolean enum and then applies the default criteria.
' Each query rebuilds its filter from the current control values in QueryExecuting, and clearing
' the filters restores the defaults.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business

Public Class CIVacunacionesPendientes

    Private Sub CIVacunacionesPendientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGridActions()
            Application.ERP.CommonClasses.CommonMembers.RellenarComboAños(Me.cboAño, 10, False, Application.ERP.CommonClasses.CommonMembers.enumTipoGeneracionAños.Anteriores)
            LoadConfigToolbar()
            LoadEnums()
            ' Runs after LoadEnums so the DesConocido default matches an entry in the bound data
            ' source.
            InitFilterCriteria()
        End If
    End Sub

    Private Sub InitFilterCriteria()
        Me.cboAño.Value = Date.Today.Year
        ' DesConocido makes QueryExecuting add no Estadistica filter at all.
        Me.cboDiscapacitado.Value = CInt(BusinessEnum.enumBoolean.DesConocido)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver ficha médica", New UI.ActionProcedure(AddressOf AccionVerFichaTrabajador), UI.ExpertisApp.GetIcon("first_aid.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", New UI.ActionProcedure(AddressOf AbrirFichaTrabajador), UI.ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub LoadEnums()
        Me.cboDiscapacitado.DataSource = New UI.EnumData("Enumboolean")
    End Sub

    Private Sub AccionVerFichaTrabajador()
        ' Passes the selected grid row's IdOperario to the opened form.
        UI.ExpertisApp.OpenForm("RHFICHAMEDICA", New StringFilterItem("IdOperario", Me.Grid.Value("IdOperario")))
    End Sub

    Private Sub AbrirFichaTrabajador()
        UI.ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
    End Sub

    Private Sub CIVacunacionesPendientes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IdVacuna", FilterOperator.Equal, Me.advIDVacuna.Value)
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value)
        ' For a chosen year Y, only rows with AñoReferencia of Y minus 10 or earlier match.
        e.Filter.Add("AñoReferencia", FilterOperator.LessThanOrEqual, CInt(Me.cboAño.Value - 10))

        ' An empty value or DesConocido leaves the Estadistica column unfiltered.
        If IsNumeric(Me.cboDiscapacitado.Value) AndAlso Me.cboDiscapacitado.Value <> BusinessEnum.enumBoolean.DesConocido Then
            If Me.cboDiscapacitado.Value = BusinessEnum.enumBoolean.Si Then
                e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value, FilterType.Numeric)
            Else
                ' An OR group counts rows with a null Estadistica as matching the chosen value.
                Dim flt As New Filter(FilterUnionOperator.Or)
                flt.Add(New IsNullFilterItem("Estadistica", True))
                flt.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value)
                e.Filter.Add(flt)
            End If
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Sets the year and Estadistica defaults again after the base class clears the filters.
        InitFilterCriteria()
    End Sub

    Private Sub advIDVacuna_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDVacuna.SetPredefinedFilter
        ' The vaccine search only offers vaccines whose Recuerdo flag is true.
        e.Filter.Add(New Expertis.Engine.BooleanFilterItem("Recuerdo", True))
    End Sub

    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        ' Typed text that matches no list entry leaves a non-numeric value, so validation is
        ' cancelled and the combo is emptied.
        If Length(Me.cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(Me.cboDiscapacitado.Value) Then
            e.Cancel = True
            Me.cboDiscapacitado.Value = DBNull.Value
            Me.cboDiscapacitado.Text = String.Empty
        End If

    End Sub

End Class
